Imports DorraLor

''' <summary>
''' Choosing records of a master from other screens: the selection list (one or several records),
''' the touch selector, combos filled with the records, the search by text and the links panel of
''' a record. Field lists take {Codigo}, {Nombre} and {Id} for the master's own fields, and
''' conditions and orders the markers of ReemplazaVariablesSql ({OmitirAnulados}, {CampoCodigo}...).
''' </summary>
Partial Public Class __Maestro

    ''' <summary>SELECT of the records to choose from, with the code fields first (the ones returned).</summary>
    Private Function SqlSeleccion(campos As String, condicion As String, orden As String) As String
        If String.IsNullOrWhiteSpace(campos) Then campos = "{Codigo},{Nombre}"
        campos = campos.Replace("{Codigo}", String.Join(",", CamposCodigo)).Replace("{Nombre}", CampoNombre).Replace("{Id}", CampoId)
        Dim lista As New List(Of String)
        For Each c As String In campos.Split(","c)
            c = ReemplazaVariablesSql(c.Trim)
            If c <> "" AndAlso Not lista.Contains(c, StringComparer.OrdinalIgnoreCase) Then lista.Add(c)
        Next
        condicion = ReemplazaVariablesSql(If(condicion, ""))
        orden = ReemplazaVariablesSql(If(orden, ""))
        _ReemplazarCamposMaestro(condicion, orden)
        Dim sql As String = "SELECT " & String.Join(",", lista) & " FROM " & Tabla
        If condicion <> "" Then sql &= " WHERE " & condicion
        If orden <> "" Then sql &= " ORDER BY " & orden
        Return sql
    End Function

    ''' <summary>The value of campoCodigo ({CampoCodigo}: the code, fields joined by commas) in a chosen row.</summary>
    Private Function ValorDeFila(r As DataRow, campoCodigo As String) As String
        If r Is Nothing Then Return ""
        Dim campos() As String = If(String.IsNullOrEmpty(campoCodigo) OrElse campoCodigo = "{CampoCodigo}", CamposCodigo, _ReemplazaCamposMaestro(campoCodigo).Split(","c))
        If campos.Length = 0 AndAlso CampoId <> "" Then campos = {CampoId}
        Return String.Join(",", campos.Select(Function(c) If(r.Table.Columns.Contains(c.Trim), r(c.Trim).ToString, "")))
    End Function

    ''' <summary>
    ''' The selection list of the master: the records meeting Where, with the fields of Evdebex.
    ''' Returns the CampoCodigo of the chosen record (of each chosen one, separated by ";" when
    ''' Multiseleccion), "" when cancelled; Seleccion gets the chosen rows.
    ''' </summary>
    Public Overridable Function WinPantallaSeleccionarCodigo(Optional Evdebex As String = "{Codigo},{Nombre}", Optional Titulo As String = "", Optional Multiseleccion As Boolean = False,
                                                           Optional Where As String = "{OmitirAnulados}", Optional CampoCodigo As String = "{CampoCodigo}", Optional PermitirEdicion As Boolean = False,
                                                           Optional ByRef Seleccion As DataTable = Nothing, Optional Orden As String = "") As String
        If Not TienePermiso(Acciones.Ver, True) Then Return ""
        If Orden = "" Then Orden = If(CamposCodigo.Length > 0, String.Join(",", CamposCodigo), CampoId)
        Dim dt As DataTable = XtraGridManager.MostrarGrid_Seleccion(If(Titulo = "", DescripcionMaestro, Titulo), Database, SqlSeleccion(Evdebex, Where, Orden), "", Multiseleccion,
                                                                    "S_" & NombreMaestro, "", PermitirEdicion)
        Seleccion = dt
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
        Return String.Join(";", dt.Rows.Cast(Of DataRow).Select(Function(r) ValorDeFila(r, CampoCodigo)))
    End Function

    Public Overridable Function WinPantallaSeleccionar(Optional Evdebex As String = "{Codigo},{Nombre}", Optional Titulo As String = "", Optional Multiseleccion As Boolean = False,
                                                     Optional Where As String = "{OmitirAnulados}", Optional CampoCodigo As String = "{CampoCodigo}", Optional PermitirEdicion As Boolean = False,
                                                     Optional Orden As String = "") As String
        Return WinPantallaSeleccionarCodigo(Evdebex, Titulo, Multiseleccion, Where, CampoCodigo, PermitirEdicion, Nothing, Orden)
    End Function

    ''' <summary>The selection list, writing the choice in CasillaTexto (its text starts the list's search). OK when something was chosen.</summary>
    Public Overridable Function WinPantallaSeleccionar(CasillaTexto As Control, Optional Evdebex As String = "{Codigo},{Nombre}", Optional Titulo As String = "",
                                                     Optional Multiseleccion As Boolean = False, Optional Where As String = "{OmitirAnulados}", Optional CampoCodigo As String = "{CampoCodigo}",
                                                     Optional PermitirEdicion As Boolean = False, Optional ByRef Seleccion As DataTable = Nothing, Optional Orden As String = "") As DialogResult
        Dim r As String = WinPantallaSeleccionarCodigo(Evdebex, Titulo, Multiseleccion, Where, CampoCodigo, PermitirEdicion, Seleccion, Orden)
        If r = "" Then Return DialogResult.Cancel
        If CasillaTexto IsNot Nothing Then CasillaTexto.Text = r
        Return DialogResult.OK
    End Function

    ''' <summary>
    ''' The touch selector: a large button for each record meeting Where, in Orden, showing Campos
    ''' (code and name by default). Returns the code of the one pressed ("" when closed), puts it in
    ''' Casilla and its text in Texto.
    ''' </summary>
    Public Overridable Function WinPantallaSeleccionarTactil(Optional Casilla As Control = Nothing, Optional Where As String = "{OmitirAnulados}", Optional ByRef Texto As String = "",
                                                           Optional Orden As String = "{CampoCodigo}", Optional Campos As String = "", Optional Titulo As String = "") As String
        If Not TienePermiso(Acciones.Ver, True) Then Return ""
        If String.IsNullOrEmpty(Where) Then Where = "{OmitirAnulados}"
        If String.IsNullOrEmpty(Orden) Then Orden = "{CampoCodigo}"
        If String.IsNullOrEmpty(Campos) Then Campos = "{Codigo},{Nombre}"
        Dim dt As DataTable = CalculaDT(SqlSeleccion("{Codigo}," & Campos, Where, Orden))
        Dim elegido As DataRow = Nothing
        Using f As New Form With {.Text = If(Titulo = "", DescripcionMaestro, Titulo), .StartPosition = FormStartPosition.CenterScreen, .Size = New Drawing.Size(640, 480),
                                  .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
            Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
            f.Controls.Add(panel)
            Dim mostrar() As String = SqlSeleccion(Campos, "", "").Substring(7).Split(New String() {" FROM "}, StringSplitOptions.None)(0).Split(","c)
            For Each r As DataRow In dt.Rows
                Dim fila As DataRow = r
                Dim b As New Button With {.Size = New Drawing.Size(190, 70), .Font = New Drawing.Font(f.Font.FontFamily, 11),
                                          .Text = String.Join(vbCrLf, mostrar.Where(Function(c) dt.Columns.Contains(c)).Select(Function(c) fila(c).ToString))}
                AddHandler b.Click, Sub()
                                        elegido = fila
                                        f.DialogResult = DialogResult.OK
                                    End Sub
                panel.Controls.Add(b)
            Next
            If f.ShowDialog() <> DialogResult.OK OrElse elegido Is Nothing Then Return ""
        End Using
        Dim codigo As String = ValorDeFila(elegido, "{CampoCodigo}")
        Texto = If(CampoNombre <> "" AndAlso dt.Columns.Contains(CampoNombre), elegido(CampoNombre).ToString, codigo)
        If Casilla IsNot Nothing Then Casilla.Text = codigo
        Return codigo
    End Function

    ''' <summary>
    ''' Fills a combo with the records meeting Condicion, showing the code and then CampoMostrar
    ''' ("code - text" when MostrarCodigo) and keeping the code as the value; a blank line first when
    ''' LineaEnBlanco. ValorDefecto is selected when given.
    ''' </summary>
    Public Overridable Function WinRellenaCombo(Combo As ComboBox, Optional LineaEnBlanco As Boolean = False, Optional Condicion As String = "{OmitirAnulados}",
                                              Optional CampoMostrar As String = "{CampoNombre}", Optional MostrarCodigo As Boolean = False, Optional Editable As Boolean = False,
                                              Optional ValorDefecto As String = "", Optional Vaciar As Boolean = True, Optional Orden As String = "") As Boolean
        Dim dt As DataTable = DatosCombo(Condicion, CampoMostrar, MostrarCodigo, LineaEnBlanco, Orden)
        If dt Is Nothing Then Return False
        If Not Vaciar AndAlso Combo.DataSource Is Nothing AndAlso Combo.Items.Count > 0 Then Return True
        Combo.DropDownStyle = If(Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
        Combo.DataSource = Nothing
        Combo.DisplayMember = "Texto"
        Combo.ValueMember = "Codigo"
        Combo.DataSource = dt
        If ValorDefecto <> "" Then Combo.SelectedValue = ValorDefecto
        Return True
    End Function

    ''' <summary>The same for a DevExpress combo, whose items are the codes: its text is the code chosen.</summary>
    Public Overridable Function WinRellenaCombo(Combo As DevExpress.XtraEditors.ComboBoxEdit, LineaEnBlanco As Boolean, Optional Condicion As String = "{OmitirAnulados}",
                                              Optional CampoMostrar As String = "{CampoNombre}", Optional MostrarCodigo As Boolean = False, Optional Editable As Boolean = False,
                                              Optional ValorDefecto As String = "", Optional Orden As String = "", Optional SoloSiVacio As Boolean = False) As Boolean
        If SoloSiVacio AndAlso Combo.Properties.Items.Count > 0 Then Return True
        Dim dt As DataTable = DatosCombo(Condicion, CampoMostrar, MostrarCodigo, LineaEnBlanco, Orden)
        If dt Is Nothing Then Return False
        Combo.Properties.Items.Clear()
        For Each r As DataRow In dt.Rows
            Combo.Properties.Items.Add(r("Codigo").ToString)
        Next
        Combo.Properties.TextEditStyle = If(Editable, DevExpress.XtraEditors.Controls.TextEditStyles.Standard, DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor)
        If ValorDefecto <> "" Then Combo.EditValue = ValorDefecto
        Return True
    End Function

    ''' <summary>The same for a search lookup or a DevExpress combo (or a Windows combo given a condition).</summary>
    Public Overridable Function WinRellenaCombo(Combo As Object, Condicion As String, Optional CampoMostrar As String = "{CampoNombre}", Optional LineaEnBlanco As Boolean = False,
                                              Optional ValorDefecto As String = "", Optional Orden As String = "", Optional NoEditable As Boolean = False) As Boolean
        If TypeOf Combo Is ComboBox Then Return WinRellenaCombo(DirectCast(Combo, ComboBox), LineaEnBlanco, Condicion, CampoMostrar, False, Not NoEditable, ValorDefecto, True, Orden)
        Dim sl = TryCast(Combo, StrSearchLookupEdit)
        If sl IsNot Nothing Then
            Dim mostrar As String = ReemplazaVariablesSql(If(CampoMostrar = "", "{CampoNombre}", CampoMostrar))
            Dim campoCod As String = If(CamposCodigo.Length > 0, CamposCodigo(CamposCodigo.Length - 1), CampoId)
            Dim sql As String = SqlSeleccion(If(CampoId = "", "", "{Id},") & "{Codigo}," & mostrar, Condicion, If(Orden = "", mostrar, Orden))
            Return sl.CargarFuncionesSeleccion(CampoId, campoCod, mostrar, Database, sql, ValorDefecto, NoEditable)
        End If
        Dim dx = TryCast(Combo, DevExpress.XtraEditors.SearchLookUpEdit)
        If dx IsNot Nothing Then
            ' A plain search lookup: its list is the code and the field shown, its value the code.
            Dim mostrar As String = ReemplazaVariablesSql(If(CampoMostrar = "", "{CampoNombre}", CampoMostrar))
            Dim campoCod As String = If(CamposCodigo.Length > 0, CamposCodigo(CamposCodigo.Length - 1), CampoId)
            Return DorraLor.ClXtraEditors.SearchLookupEdit.Rellenar(dx, CalculaDT(SqlSeleccion("{Codigo}," & mostrar, Condicion, If(Orden = "", mostrar, Orden))), ValorDefecto, NoEditable, campoCod, mostrar)
        End If
        Dim lu = TryCast(Combo, DevExpress.XtraEditors.LookUpEditBase)
        If lu IsNot Nothing Then
            Dim dtl As DataTable = DatosCombo(Condicion, CampoMostrar, False, LineaEnBlanco, Orden)
            If dtl Is Nothing Then Return False
            lu.Properties.DisplayMember = "Texto" : lu.Properties.ValueMember = "Codigo" : lu.Properties.DataSource = dtl
            If ValorDefecto <> "" Then lu.EditValue = ValorDefecto
            Return True
        End If
        Dim be = TryCast(Combo, DevExpress.XtraEditors.ComboBoxEdit)
        If be Is Nothing Then Throw New ArgumentException("WinRellenaCombo: control no admitido " & Combo.GetType.Name)
        Return WinRellenaCombo(be, LineaEnBlanco, Condicion, CampoMostrar, False, Not NoEditable, ValorDefecto, Orden)
    End Function

    ''' <summary>
    ''' Rows Codigo/Texto of the records for a combo, a blank one first when asked. The text begins
    ''' with the code (padded to the master's code length, as the program's other combos show it),
    ''' so that readers of the combo's text take its first word as the code.
    ''' </summary>
    Private Function DatosCombo(condicion As String, campoMostrar As String, mostrarCodigo As Boolean, lineaEnBlanco As Boolean, orden As String) As DataTable
        Dim mostrar As String = ReemplazaVariablesSql(If(campoMostrar = "", "{CampoNombre}", campoMostrar))
        If mostrar = "" Then mostrar = CampoCodigo
        Dim origen As DataTable = CalculaDT(SqlSeleccion("{Codigo}," & mostrar, condicion, If(orden = "", mostrar, orden)))
        If origen Is Nothing Then Return Nothing
        Dim dt As New DataTable
        dt.Columns.Add("Codigo", GetType(String))
        dt.Columns.Add("Texto", GetType(String))
        If lineaEnBlanco Then dt.Rows.Add("", "")
        For Each r As DataRow In origen.Rows
            Dim codigo As String = ValorDeFila(r, "{CampoCodigo}")
            Dim texto As String = If(origen.Columns.Contains(mostrar), r(mostrar).ToString, codigo)
            dt.Rows.Add(codigo, If(texto = codigo, texto, If(mostrarCodigo, codigo & " - ", codigo.PadRight(LongitudCampoCodigo) & " ") & texto))
        Next
        Return dt
    End Function

    ''' <summary>The code of the record chosen in a combo filled by WinRellenaCombo ("" when none; with Avisar, a message says so).</summary>
    Public Function WinCodigoSeleccionado(Combo As ComboBox, Optional Avisar As Boolean = True) As String
        Dim v As Object = If(Combo.DataSource Is Nothing, Combo.SelectedItem, Combo.SelectedValue)
        Dim codigo As String = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
        If codigo = "" AndAlso Avisar Then SW.Util.DarMensaje("Seleccione " & DescripcionMaestro)
        Return codigo
    End Function

    ''' <summary>
    ''' Records whose code or name contain Texto (and meet Condicion), at most MaxFilas (0: all), the
    ''' voided ones only when IncluirAnulados. Campos takes {Maestro}, {Id}, {Codigos}, {Nombre} and
    ''' {Alias} (the table's alias).
    ''' </summary>
    Public Function Buscar(Texto As String, Optional Condicion As String = "", Optional MaxFilas As Integer = 0, Optional IncluirAnulados As Boolean = False,
                           Optional Campos As String = "{Codigos} Codigo,{Nombre} Nombre") As DataView
        Dim alias_ As String = If(AliasTabla(False) = "", Tabla, AliasTabla(False))
        Dim p As String = alias_ & "."
        Dim codigos As String = If(CamposCodigo.Length = 0, "''", String.Join(" + ',' + ", CamposCodigo.Select(Function(c) "CAST(" & p & c & " AS VARCHAR(100))")))
        Dim lista As String = Campos.Replace("{Maestro}", NombreMaestro.Replace("'", "''")).Replace("{Id}", If(CampoId = "", "0", p & CampoId)).Replace("{Codigos}", codigos) _
                                    .Replace("{Nombre}", If(CampoNombre = "", "''", p & CampoNombre)).Replace("{Alias}", alias_)
        Dim condiciones As New List(Of String)
        Dim buscados As New List(Of String)(CamposCodigo)
        If CampoNombre <> "" Then buscados.Add(CampoNombre)
        If buscados.Count > 0 Then condiciones.Add("(" & String.Join(" OR ", buscados.Select(Function(c) p & c & " LIKE @p0")) & ")")
        If Not IncluirAnulados AndAlso CampoFechaAnulacion <> "" Then condiciones.Add(p & CampoFechaAnulacion & " IS NULL")
        If Not String.IsNullOrWhiteSpace(Condicion) Then condiciones.Add("(" & ReemplazaVariablesSql(Condicion) & ")")
        Dim sql As String = "SELECT " & If(MaxFilas > 0, "TOP " & MaxFilas & " ", "") & lista & " FROM " & Tabla & " " & alias_
        If condiciones.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", condiciones)
        Dim dt As DataTable = __Consulta.Tabla(Database, sql, "%" & Texto & "%")
        Return If(dt, New DataTable).DefaultView
    End Function

    ''' <summary>Whether a record with the code exists.</summary>
    Public Function Buscar(codigo As String) As Boolean
        Return Existe(codigo, False)
    End Function

    ''' <summary>The documents linked to a record, shown in Contenedor; their menu lets them be added or removed by permission.</summary>
    Public Function CargarControlesVinculos(Clave As String, Contenedor As Control) As __Vinculos
        If Not TienePermiso(Acciones.VerVinculos) Then Return Nothing
        Dim vl As New __Vinculos(Database, Nothing, "M_" & NombreMaestro, Left(If(Clave, ""), 50), TienePermiso(Acciones.CrearVinculos), TienePermiso(Acciones.BorrarVinculos))
        vl.GeneraControles(Contenedor)
        vl.CargarMenu(vl.Numero)
        Return vl
    End Function

    ''' <summary>Whether the record is voided.</summary>
    Public Function EstaAnulado(codigo As String) As Boolean
        If CampoFechaAnulacion = "" Then Return False
        Dim dr As DataRow = Registro_C(Condicion(codigo), False, CampoFechaAnulacion)
        Return dr IsNot Nothing AndAlso Not IsDBNull(dr(0))
    End Function

    ''' <summary>The value of an SQL expression over the fields of the record.</summary>
    Public Function ValorCampoCalculado(codigo As String, expresion As String) As Object
        Dim dt As DataTable = CalculaDT("SELECT " & expresion & " FROM " & Tabla & " WHERE " & Condicion(codigo))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    ''' <summary>A field of another table that keeps records under the same code.</summary>
    Public Function ValorCampoTabla_s(codigo As String, campo As String, tabla_ As String) As String
        Dim dt As DataTable = CalculaDT("SELECT " & campo & " FROM " & tabla_ & " WHERE " & Condicion(codigo))
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
        Return dt.Rows(0)(0).ToString
    End Function

    Public Function Actualizar(id As Integer, campo As String, valor As Object) As Boolean
        Return Actualizar(id, {campo}, {valor})
    End Function

    Public Function Actualizar(codigo As String, campo As String, valor As Object) As Boolean
        Return Actualizar(codigo, {campo}, {valor})
    End Function

    ''' <summary>Copies a record of a master without code (the new one gets its own Id).</summary>
    Public Overridable Function Clonar(id As Integer) As Object
        Dim dr As DataRow = DataRow(id, False)
        If dr Is Nothing Then Throw New Exception("Registro no encontrado " & NombreMaestro & ": " & id)
        Return Clonar(dr, "")
    End Function

End Class

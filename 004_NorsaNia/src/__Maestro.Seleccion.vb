Imports DorraLor

''' <summary>
''' Choosing records of a master as the parts call it: the selection grid (WinPantallaSeleccionar,
''' WinPantallaSeleccionarCodigo), the touch screen with one button a record
''' (WinPantallaSeleccionarTactil), combos and search boxes filled with the master's codes
''' (WinRellenaCombo, WinCodigoSeleccionado), the search across masters (Buscar), the links panel
''' of a record, and the small reads and the print of one record that the parts call.
''' </summary>
Partial Public Class __Maestro

    ''' <summary>Raised by Borrar_C before deleting; setting cancelar to True keeps the records.</summary>
    Public Event BorrarAntes(condicionUnica As String, ByRef cancelar As Boolean)

    ''' <summary>True when a BorrarAntes handler vetoes deleting what meets the condition.</summary>
    Private Function BorrarCancelado(condicionUnica As String) As Boolean
        Dim cancelar As Boolean
        RaiseEvent BorrarAntes(condicionUnica, cancelar)
        Return cancelar
    End Function

#Region "Selección"

    ''' <summary>
    ''' The fields of a list such as "{Codigo},{Nombre}" ({Codigo} the code fields, {Nombre} the
    ''' name field, the {Campo...} markers too), without empty or repeated ones; extra is added last.
    ''' </summary>
    Private Function CamposLista(evdebex As String, Optional extra As String = "") As String
        Dim texto As String = If(evdebex, "").Replace("{Codigo}", "{CampoCodigo}").Replace("{Nombre}", "{CampoNombre}") & "," & If(extra, "")
        Dim campos As New List(Of String)
        For Each c As String In _ReemplazaCamposMaestro(texto).Split(","c)
            If c.Trim <> "" AndAlso Not campos.Contains(c.Trim, StringComparer.OrdinalIgnoreCase) Then campos.Add(c.Trim)
        Next
        If campos.Count = 0 Then campos.Add("*")
        Return String.Join(",", campos)
    End Function

    ''' <summary>The values of campo ("{CampoCodigo}" by default) in the rows, joined by commas.</summary>
    Private Function ValoresColumna(filas As DataTable, campo As String) As String
        If filas Is Nothing OrElse filas.Rows.Count = 0 Then Return ""
        Dim nombres As New List(Of String)
        For Each c As String In _ReemplazaCamposMaestro(If(campo = "", "{CampoCodigo}", campo)).Split(","c)
            Dim n As String = c.Trim.Substring(c.Trim.LastIndexOf("."c) + 1)
            If filas.Columns.Contains(n) Then nombres.Add(n)
        Next
        If nombres.Count = 0 Then nombres.Add(filas.Columns(0).ColumnName)
        Return String.Join(",", filas.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", nombres.Select(Function(n) SL.Datos.A_Texto(r(n))))))
    End Function

    ''' <summary>
    ''' Shows the records that meet Where with the fields of Evdebex in the selection grid and
    ''' returns the chosen rows (Nothing when cancelled). TextoBusqueda starts the grid's search.
    ''' </summary>
    Private Function Seleccionar(Evdebex As String, Titulo As String, MultiSeleccion As Boolean, Where As String, CampoCodigo As String,
                                 Maximizar As Boolean, TextoBusqueda As String) As DataTable
        Dim dt As DataTable = DataTable(CamposLista(Evdebex, CampoCodigo), If(Where, ""), "{CampoCodigo}", False, True)
        If dt Is Nothing Then Return Nothing
        Dim sel As DataTable = XtraGridManager.MostrarGrid_Seleccion(If(Titulo = "", DescripcionMaestro, Titulo), dt, If(TextoBusqueda, ""), MultiSeleccion)
        If sel Is Nothing OrElse sel.Rows.Count = 0 Then Return Nothing
        Return sel
    End Function

    ''' <summary>
    ''' Lets the user pick records and writes their codes (comma separated) into Casilla.
    ''' Seleccion receives the chosen rows. OK when something was chosen.
    ''' </summary>
    Public Function WinPantallaSeleccionar(Casilla As Control, Optional Evdebex As String = "{Codigo},{Nombre}", Optional Titulo As String = "",
                                           Optional MultiSeleccion As Boolean = False, Optional Where As String = "{OmitirAnulados}",
                                           Optional CampoCodigo As String = "{CampoCodigo}", Optional Maximizar As Boolean = False,
                                           Optional ByRef Seleccion As DataTable = Nothing, Optional TextoBusqueda As String = "") As DialogResult
        Seleccion = Seleccionar(Evdebex, Titulo, MultiSeleccion, Where, CampoCodigo, Maximizar, TextoBusqueda)
        If Seleccion Is Nothing Then Return DialogResult.Cancel
        If Casilla IsNot Nothing Then Casilla.Text = ValoresColumna(Seleccion, CampoCodigo)
        Return DialogResult.OK
    End Function

    ''' <summary>Lets the user pick records; returns their codes comma separated ("" when cancelled).</summary>
    Public Function WinPantallaSeleccionar(Evdebex As String, Optional Titulo As String = "", Optional MultiSeleccion As Boolean = False,
                                           Optional Where As String = "{OmitirAnulados}", Optional CampoCodigo As String = "{CampoCodigo}",
                                           Optional Maximizar As Boolean = False, Optional TextoBusqueda As String = "") As String
        Return ValoresColumna(Seleccionar(Evdebex, Titulo, MultiSeleccion, Where, CampoCodigo, Maximizar, TextoBusqueda), CampoCodigo)
    End Function

    ''' <summary>As WinPantallaSeleccionar, handing the chosen rows in Seleccion too.</summary>
    Public Function WinPantallaSeleccionarCodigo(Evdebex As String, Optional Titulo As String = "", Optional MultiSeleccion As Boolean = False,
                                                 Optional Where As String = "{OmitirAnulados}", Optional CampoCodigo As String = "{CampoCodigo}",
                                                 Optional Maximizar As Boolean = False, Optional ByRef Seleccion As DataTable = Nothing,
                                                 Optional TextoBusqueda As String = "") As String
        Seleccion = Seleccionar(Evdebex, Titulo, MultiSeleccion, Where, CampoCodigo, Maximizar, TextoBusqueda)
        Return ValoresColumna(Seleccion, CampoCodigo)
    End Function

    ''' <summary>
    ''' Touch screen: one button per record that meets Where (in the order given), showing the
    ''' second of Campos (code and name by default). Returns the first field of the one pressed
    ''' and writes it into Casilla; "" when closed without choosing.
    ''' </summary>
    Public Function WinPantallaSeleccionarTactil(Optional Casilla As Control = Nothing, Optional Where As String = "{OmitirAnulados}",
                                                 Optional Pregunta As String = "", Optional Orden As String = "{CampoCodigo}",
                                                 Optional Campos As String = "", Optional Titulo As String = "") As String
        Dim lista As String = If(Campos = "", CamposLista("{Codigo},{Nombre}"), CamposLista(Campos))
        If Campos = "" AndAlso CamposCodigo.Length > 1 Then lista = CamposLista(CamposCodigo.Last & ",{Nombre}")
        Dim dt As DataTable = DataTable(lista, If(Where, ""), If(Orden = "", "{CampoCodigo}", Orden), False, True)
        If dt Is Nothing Then Return ""
        Using f As New FSeleccionBotones(If(Pregunta = "", DescripcionMaestro, Pregunta), dt)
            If Titulo <> "" Then f.Text = Titulo
            If f.ShowDialog() <> DialogResult.OK Then Return ""
            If Casilla IsNot Nothing Then Casilla.Text = f.z_SeleccionCodigo
            Return f.z_SeleccionCodigo
        End Using
    End Function

#End Region

#Region "Combos"

    ''' <summary>The code column of combos: the master's code, the last field when it has several.</summary>
    Private ReadOnly Property CampoCodigoCombo As String
        Get
            Dim c() As String = CamposCodigo
            Return If(c.Length = 0, CampoId, c.Last)
        End Get
    End Property

    ''' <summary>Code and shown field of the records that meet where, in order ("" orders by code).</summary>
    Private Function DatosCombo(where As String, campoMostrar As String, orden As String) As DataTable
        Dim mostrar As String = _ReemplazaCamposMaestro(If(campoMostrar = "", "{CampoNombre}", campoMostrar))
        Dim campos As String = CampoCodigoCombo & If(mostrar = "" OrElse String.Equals(mostrar, CampoCodigoCombo, StringComparison.OrdinalIgnoreCase), "", "," & mostrar)
        Return DataTable(campos, If(where, ""), If(orden = "", CampoCodigoCombo, orden), False, True)
    End Function

    ''' <summary>
    ''' Fills a combo with the records that meet where: "code name" items (the code padded to the
    ''' code's length; the code alone when mostrarCodigo is False the name alone), a blank first
    ''' item with filaEnBlanco, and valorDefecto chosen. soloSiEstaVacio keeps a combo already filled.
    ''' </summary>
    Public Function WinRellenaCombo(combo As ComboBox, filaEnBlanco As Boolean, Optional where As String = "{OmitirAnulados}",
                                    Optional campoMostrar As String = "{CampoNombre}", Optional editable As Boolean = False,
                                    Optional soloSiEstaVacio As Boolean = False, Optional valorDefecto As String = "",
                                    Optional mostrarCodigo As Boolean = True, Optional orden As String = "") As Boolean
        If combo Is Nothing Then Return False
        If soloSiEstaVacio AndAlso combo.Items.Count > 0 Then Return True
        Dim dt As DataTable = DatosCombo(where, campoMostrar, orden)
        If dt Is Nothing Then Return False
        combo.Items.Clear()
        If filaEnBlanco Then combo.Items.Add("")
        For Each r As DataRow In dt.Rows
            Dim cod As String = SL.Datos.A_Texto(r(0))
            Dim nombre As String = If(dt.Columns.Count > 1, SL.Datos.A_Texto(r(1)), "")
            If Not mostrarCodigo AndAlso nombre <> "" Then
                combo.Items.Add(nombre)
            Else
                combo.Items.Add(If(nombre = "", cod, cod.PadRight(Math.Max(LongitudCampoCodigo, cod.Length)) & " " & nombre))
            End If
        Next
        combo.DropDownStyle = If(editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
        If valorDefecto <> "" Then SW.Form.Control.Combo.Situar(combo, valorDefecto)
        Return True
    End Function

    ''' <summary>
    ''' Fills an editor combo with the codes of the records that meet where ("code name" with
    ''' mostrarNombre), as ClXtraEditors.ComboBoxEdit.ComboRellenar does.
    ''' </summary>
    Public Function WinRellenaCombo(combo As DevExpress.XtraEditors.ComboBoxEdit, filaEnBlanco As Boolean, Optional where As String = "{OmitirAnulados}",
                                    Optional campoMostrar As String = "{CampoNombre}", Optional editable As Boolean = False,
                                    Optional soloSiEstaVacio As Boolean = False, Optional valorDefecto As String = "",
                                    Optional orden As String = "", Optional mostrarNombre As Boolean = False) As Boolean
        If combo Is Nothing Then Return False
        Dim dt As DataTable = DatosCombo(where, campoMostrar, orden)
        If dt Is Nothing Then Return False
        Dim valores As New List(Of String)
        For Each r As DataRow In dt.Rows
            Dim cod As String = SL.Datos.A_Texto(r(0))
            valores.Add(If(mostrarNombre AndAlso dt.Columns.Count > 1, cod & " " & SL.Datos.A_Texto(r(1)), cod))
        Next
        Return ClXtraEditors.ComboBoxEdit.ComboRellenar(combo, valores.ToArray, editable, valorDefecto, soloSiEstaVacio, False, filaEnBlanco)
    End Function

    ''' <summary>
    ''' Loads a search box with the records that meet where: its code and campoMostrar, or the
    ''' fields of campos (code first). noEditable lets the value come from the list only.
    ''' </summary>
    Public Function WinRellenaCombo(StrLookup As StrSearchLookupEdit, Optional where As String = "{OmitirAnulados}",
                                    Optional campoMostrar As String = "{CampoNombre}", Optional noEditable As Boolean = False,
                                    Optional valorDefecto As String = "", Optional campos As String = "",
                                    Optional ocultarCodigo As Boolean = False) As Boolean
        If StrLookup Is Nothing Then Return False
        Dim mostrar As String = _ReemplazaCamposMaestro(If(campoMostrar = "", "{CampoNombre}", campoMostrar))
        Dim lista As String = If(campos = "", CamposLista(CampoCodigoCombo & "," & mostrar), CamposLista(campos))
        Dim codigo As String = lista.Split(","c)(0)
        If campos <> "" AndAlso lista.Split(","c).Length > 1 AndAlso Not lista.Split(","c).Contains(mostrar, StringComparer.OrdinalIgnoreCase) Then mostrar = lista.Split(","c)(1)
        Dim consulta As String = "SELECT " & lista & " FROM " & Tabla & " " & AliasTabla
        Dim condicion As String = _ReemplazaCamposMaestro(If(where, "")).Trim
        If condicion <> "" Then consulta &= " WHERE " & condicion
        consulta &= " ORDER BY " & codigo
        Return StrLookup.CargarFuncionesSeleccion("", codigo, mostrar, Database, consulta, valorDefecto, noEditable, "##MantenerValor##", -1, Not ocultarCodigo)
    End Function

    ''' <summary>The code of the item chosen in a combo filled by WinRellenaCombo; with mensajeSiVacio a notice when there is none.</summary>
    Public Function WinCodigoSeleccionado(combo As ComboBox, Optional mensajeSiVacio As Boolean = True) As String
        Dim codigo As String = SW.Form.Control.Combo.CodigoSeleccionado(combo)
        If codigo = "" AndAlso mensajeSiVacio Then SW.Util.DarMensaje("Seleccione " & If(DescripcionMaestro = "", NombreMaestro, DescripcionMaestro))
        Return codigo
    End Function

#End Region

#Region "Búsqueda y registro"

    ''' <summary>
    ''' Records whose code or name contains texto (start with it when empiezaPor), that meet
    ''' where, with the fields of campos: {Maestro}, {Id}, {Codigos}, {Nombre} and {Alias} stand
    ''' for the master's name, id, code fields, name field and table alias. maxFilas 0: all.
    ''' </summary>
    Public Function Buscar(texto As String, Optional where As String = "", Optional maxFilas As Integer = 0, Optional empiezaPor As Boolean = False,
                           Optional campos As String = "{Codigos} Codigo,{Nombre} Nombre") As DataView
        Dim a As String = If(AliasTabla = "", Tabla, AliasTabla)
        Dim codigos() As String = CamposCodigo
        Dim lista As String = If(campos, "").Replace("{Maestro}", NombreMaestro).Replace("{Alias}", a)
        lista = lista.Replace("{Id}", If(CampoId = "", "NULL", a & "." & CampoId))
        lista = lista.Replace("{Codigos}", If(codigos.Length = 0, "NULL", String.Join(" + ',' + ", codigos.Select(Function(c) a & "." & c))))
        lista = lista.Replace("{Nombre}", If(CampoNombre = "", "NULL", a & "." & CampoNombre))
        Dim patron As String = SQL.PonComillas(If(empiezaPor, "", "%") & If(texto, "") & "%")
        Dim buscados As New List(Of String)(codigos.Select(Function(c) a & "." & c & " LIKE " & patron))
        If CampoNombre <> "" Then buscados.Add(a & "." & CampoNombre & " LIKE " & patron)
        Dim condicion As String = _ReemplazaCamposMaestro(If(where, "")).Trim
        Dim consulta As String = "SELECT " & If(maxFilas > 0, "TOP " & maxFilas & " ", "") & lista & " FROM " & Tabla & " " & AliasTabla
        consulta &= " WHERE (" & If(buscados.Count = 0, "1=0", String.Join(" OR ", buscados)) & ")" & If(condicion = "", "", " AND (" & condicion & ")")
        Dim dt As DataTable = Database.DataTable(consulta, Nothing, "Table", False)
        Return If(dt Is Nothing, New DataView(New DataTable), dt.DefaultView)
    End Function

    ''' <summary>The code of the record that meets the condition ("" when none).</summary>
    Public Function DimeCodigo(condicionUnica As String) As String
        Dim dr As DataRow = DataRow_C(condicionUnica, False)
        Return If(dr Is Nothing, "", String.Join(",", CamposCodigo.Select(Function(c) SL.Datos.A_Texto(dr(c)))))
    End Function

    ''' <summary>The value of campo in another table (tabla) for the record with this code.</summary>
    Public Function ValorCampoTabla_s(codigo As String, campo As String, tabla As String) As String
        Return SL.Datos.A_Texto(Database.DimeValorCampo("SELECT " & campo & " FROM " & tabla & " WHERE " & CampoCodigoCombo & "=" & SQL.PonComillas(codigo)))
    End Function

    ''' <summary>The value of an SQL expression over the record with this code (Nothing when none).</summary>
    Public Function ValorCampoCalculado(codigo As String, expresion As String) As Object
        Dim dt As DataTable = CalculaDT(expresion, Tabla & " " & AliasTabla, Condicion(codigo))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    ''' <summary>True when the record has a void date.</summary>
    Public Function EstaAnulado(codigo As String) As Boolean
        If CampoFechaAnulacion = "" Then Return False
        Dim dr As DataRow = DataRow(codigo, False)
        Return dr IsNot Nothing AndAlso Not IsDBNull(dr(CampoFechaAnulacion))
    End Function

    ''' <summary>
    ''' The report of one record: the template R_M_Maestro_formato.snx beside the program with the
    ''' record's fields as D_ parameters. Raises ImprimirDespues.
    ''' </summary>
    Public Function WinImprimir(codigo As String, Optional formato As String = "", Optional vistaPrevia As Boolean = True) As Boolean
        If Not TienePermiso(Acciones.Imprimir, True) Then Return False
        Dim dr As DataRow = DataRow(codigo, False)
        If dr Is Nothing Then Return False
        Using f As New XF_Snap(Database)
            f.z_Tipo = "M_" & NombreMaestro
            f.z_RutaSnap = IO.Path.Combine(My.Application.Info.DirectoryPath, "R_M_" & NombreMaestro & "_" & formato & ".snx")
            f.GenerarParametros("D_", dr)
            f.ShowDialog()
        End Using
        RaiseEvent ImprimirDespues(codigo, vistaPrevia)
        Return True
    End Function

    ''' <summary>Shows the links (UT_Vinculos) of the record in contenedor, as the list screen's links panel.</summary>
    Public Function CargarControlesVinculos(codigo As String, contenedor As Control) As Boolean
        Dim v As New __Vinculos(Database, Nothing, "M_" & NombreMaestro, "", TienePermiso(Acciones.CrearVinculos), TienePermiso(Acciones.BorrarVinculos))
        v.Numero = Strings.Left(codigo, 50)
        contenedor.Controls.Clear()
        v.GeneraControles(contenedor)
        Return v.CargarMenu(v.Numero)
    End Function

#End Region

    ''' <summary>Sets one field of the record with this code.</summary>
    Public Function Actualizar(codigo As String, campo As String, valor As Object) As Boolean
        Return Actualizar(codigo, {campo}, {valor})
    End Function

    ''' <summary>Sets one field of the record with this id.</summary>
    Public Function Actualizar(id As Integer, campo As String, valor As Object) As Boolean
        Return Actualizar(id, {campo}, {valor})
    End Function

End Class

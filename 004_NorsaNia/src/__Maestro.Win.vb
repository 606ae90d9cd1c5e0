Imports DorraLor

''' <summary>
''' The windows of a master: the list screen (FMaestro), the edit screen (FEdicion) for new and
''' existing records, deletion with confirmation, cloning, and the list query behind the grid.
''' </summary>
Partial Public Class __Maestro

    Private _frmMaestro As FMaestro

    ''' <summary>Opens the list screen of the master and returns it; modally when it has no parent.</summary>
    Public Overridable Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form
        Dim f As FMaestro = WinForm_Maestro(FormPadre, Filtro, False)
        If FormPadre Is Nothing AndAlso Not f.Visible Then f.ShowDialog() Else f.Mostrar()
        Return f
    End Function

    ''' <summary>
    ''' The list screen of the master: the one already open with this filter (FormularioRecienCreado
    ''' False) unless forzarReinicio, or a new one.
    ''' </summary>
    Public Overridable Function WinForm_Maestro(Optional formPadre As Form = Nothing, Optional filtro As String = "", Optional forzarReinicio As Boolean = False) As FMaestro
        If Not TienePermiso(Acciones.Ver) Then Throw New Exception("Sin permiso para ver " & NombreMaestro)
        If _frmMaestro IsNot Nothing AndAlso Not _frmMaestro.IsDisposed AndAlso _frmMaestro.FiltroEditar = If(filtro, "") AndAlso Not forzarReinicio Then
            _frmMaestro.FormularioRecienCreado = False
            Return _frmMaestro
        End If
        _frmMaestro = New FMaestro(Me, filtro)
        If formPadre IsNot Nothing AndAlso formPadre.IsMdiContainer Then _frmMaestro.MdiParent = formPadre
        Return _frmMaestro
    End Function

    ''' <summary>The list screen whose bar manager raised a click; sets the manager and the screen's parent.</summary>
    Public Shared Function DimeFormMaestro(sender As Object, Optional ByRef bm As DevExpress.XtraBars.BarManager = Nothing, Optional ByRef formPadre As Form = Nothing) As FMaestro
        bm = TryCast(sender, DevExpress.XtraBars.BarManager)
        If bm Is Nothing AndAlso TypeOf sender Is DevExpress.XtraBars.BarItem Then bm = DirectCast(sender, DevExpress.XtraBars.BarItem).Manager
        Dim f As FMaestro = Nothing
        If bm IsNot Nothing Then f = TryCast(bm.Form, FMaestro)
        If f Is Nothing Then f = TryCast(sender, FMaestro)
        If f IsNot Nothing Then formPadre = If(f.MdiParent, CType(f, Form))
        Return f
    End Function

    Public Overridable Function WinPantallaNuevo(Optional ByRef NuevoId As Integer = -1, Optional ByRef CodigoNuevo As String = "", Optional Tabs() As String = Nothing,
                                                 Optional CamposTab() As String = Nothing, Optional Filtro As String = "") As DialogResult
        If Not TienePermiso(Acciones.Crear, True) Then Return DialogResult.Cancel
        If CampoId <> "" Then
            NuevoId = 0
            Return WinPantallaEditar(NuevoId, Tabs, CamposTab, Filtro)
        Else
            CodigoNuevo = ""
            Return WinPantallaEditar(CodigoNuevo, Tabs, CamposTab, Filtro)
        End If
    End Function

    ''' <summary>Asks for confirmation and deletes a record; errors are shown.</summary>
    Public Overridable Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
        Try
            If Not TienePermiso(Acciones.Borrar, True) Then Return False
            If Preguntar AndAlso MsgBox("¿Borrar " & DescripcionMaestro & " " & Codigo & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, NombreMaestro) <> MsgBoxResult.Yes Then Return False
            Return Borrar(Codigo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Overridable Function BorrarWin(Id As Integer, Optional Preguntar As Boolean = True) As Boolean
        Try
            If Not TienePermiso(Acciones.Borrar, True) Then Return False
            If Preguntar AndAlso MsgBox("¿Borrar " & DescripcionMaestro & " (" & Id & ")?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, NombreMaestro) <> MsgBoxResult.Yes Then Return False
            Return Borrar(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>Asks for the new code and clones the record. Returns the new id or code, Nothing when cancelled.</summary>
    Public Overridable Function WinClonar(codigo As String, Optional ByRef codigoNuevo As String = "") As Object
        Try
            If Not TienePermiso(Acciones.Copiar, True) Then Return Nothing
            If codigoNuevo = "" AndAlso CamposCodigo.Length > 0 Then
                codigoNuevo = InputBox("Código del nuevo registro", "Clonar " & DescripcionMaestro, NuevoCodigo())
                If codigoNuevo = "" Then Return Nothing
            End If
            Return Clonar(codigo, codigoNuevo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens the report designer (StrInformes, DrameZa.exe in the program's folder) to define the
    ''' reports of the master, on the report given when there is one.
    ''' </summary>
    Public Function WinDefinirStrInformes(Optional codigoInforme As String = "", Optional formPadre As Form = Nothing) As Boolean
        Dim programa As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "DrameZa.exe")
        If Not IO.File.Exists(programa) Then Throw New IO.FileNotFoundException("No se encuentra el diseñador de informes", programa)
        Process.Start(programa, If(codigoInforme = "", "", "-I:" & codigoInforme))
        Return True
    End Function

    ''' <summary>
    ''' Fills the grid with the list of the master: the SQL of the chosen listing or the default
    ''' fields of the table, with the voided filter, the caller's condition, the row-level
    ''' condition and the group chosen. The text filter is applied to the loaded rows.
    ''' </summary>
    Public Overridable Function WinRellenaLista(StrGrid As XtraGridManager, Optional CodigoLista As String = "", Optional CondicionSql As String = "", Optional OrdenSql As String = "",
                                                Optional TextoFiltro_DV As String = "", Optional FiltroAdicional_DV As String = "", Optional Anulacion_DV As Anulacion = Anulacion.SoloValidos,
                                                Optional Reiniciar As Boolean = False, Optional ByRef InstruccionSql As String = "", Optional tipoGrupo As String = "", Optional grupo As String = "") As Boolean
        If StrGrid Is Nothing Then Return False
        If InstruccionSql = "" AndAlso CodigoLista <> "" AndAlso Conexion.Listados IsNot Nothing Then
            InstruccionSql = Conexion.Listados.DimeInstruccionSql(CodigoLista)
        End If
        If InstruccionSql = "" Then
            Dim condiciones As New List(Of String)
            If CampoFechaAnulacion <> "" Then
                Select Case Anulacion_DV
                    Case Anulacion.SoloValidos : condiciones.Add(CampoFechaAnulacion(True) & " IS NULL")
                    Case Anulacion.SoloAnulados : condiciones.Add(CampoFechaAnulacion(True) & " IS NOT NULL")
                End Select
            End If
            If CondicionSql <> "" Then condiciones.Add("(" & ReemplazaVariablesSql(CondicionSql) & ")")
            If RlsCondicion <> "" Then condiciones.Add("(" & ReemplazaVariablesSql(RlsCondicion) & ")")
            If grupo <> "" AndAlso CamposCodigo.Length > 0 Then condiciones.Add(Grupos.CondicionGrupo(tipoGrupo, grupo))
            If OrdenSql = "" Then OrdenSql = If(CampoCodigo <> "", CampoCodigo(True), CampoId)
            InstruccionSql = "SELECT " & _ReemplazaCamposMaestro(CamposListaDefecto) & " FROM " & Tabla & " " & AliasTabla(False)
            If condiciones.Count > 0 Then InstruccionSql &= " WHERE " & String.Join(" AND ", condiciones)
            If OrdenSql <> "" Then InstruccionSql &= " ORDER BY " & _ReemplazaCamposMaestro(OrdenSql)
        Else
            InstruccionSql = ReemplazaVariablesSql(InstruccionSql)
        End If
        StrGrid.TipoLista = "M_" & NombreMaestro
        StrGrid.CodigoLista = CodigoLista
        StrGrid.Filtro = FiltroTexto(TextoFiltro_DV, FiltroAdicional_DV)
        If Reiniciar Then BorrarCaches()
        Return StrGrid.RellenaLista(InstruccionSql)
    End Function

    ''' <summary>DataView filter for the text typed in the list: code or name containing it, plus the extra filter.</summary>
    Private Function FiltroTexto(texto As String, adicional As String) As String
        Dim partes As New List(Of String)
        If Not String.IsNullOrWhiteSpace(texto) Then
            Dim t As String = texto.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
            Dim campos As New List(Of String)(CamposCodigo)
            If CampoNombre <> "" Then campos.Add(CampoNombre)
            If campos.Count > 0 Then
                partes.Add("(" & String.Join(" OR ", campos.Select(Function(c) "CONVERT([" & c & "], 'System.String') LIKE '*" & t & "*'")) & ")")
            End If
        End If
        If Not String.IsNullOrWhiteSpace(adicional) Then partes.Add("(" & adicional & ")")
        Return String.Join(" AND ", partes)
    End Function

End Class

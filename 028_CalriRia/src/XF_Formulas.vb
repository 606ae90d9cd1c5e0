' Maintenance window for production formulas. A master grid lists formulas filtered by
' cancellation, state and validity, and selecting one loads its output and input lines into two
' detail grids. Selecting an input line fills a third grid showing how that article is shared
' among the current formulas of the same type; those percentages can be edited and saved row by
' row, each in its own transaction. CodigoFormulaActual reads the "Tipo,Formula,Version" key from
' the selected master row and caches its parts in fields that the reparto code reuses, so it must
' run before that code. The grid managers are created on Load, and every fill method assumes they
' exist.
Imports StrExtensiones

Friend Class XF_Formulas
    Private _core As __Core
    ''' <summary>
    ''' Formula service taken from the current company; db() reads its connection, and it opens the
    ''' edit, print, clone and delete windows.
    ''' </summary>
    Private _Formulas As __Core.__Empresa.__Formulas
    Private _strGridFormulas As DorraLor.XtraGridManager
    Private _strGridOutput As DorraLor.XtraGridManager
    Private _strGridInput As DorraLor.XtraGridManager
    Private _strGridRepartoInput As DorraLor.XtraGridManager
    ''' <summary>
    ''' These three fields are set only by CodigoFormulaActual, and reset to empty or zero when no
    ''' formula is selected. RellenaRepartoInput and BGrabarReparto read _tipoFormula from here
    ''' rather than from the grid.
    ''' </summary>
    Private _tipoFormula As String
    Private _formula As String
    Private _version As Integer

    Friend Sub New(ByVal core_ As __Core)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_
        _Formulas = _core.Empresa.Formulas
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_Lista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Lista.ItemClick
        RellenaLista()
    End Sub
    ''' <summary>
    ''' Rebuilds the master query from the filter controls and reloads the formula grid. The line
    ''' grids are emptied first, so lines from the previous selection are not left showing.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            _strGridInput.VaciarLista()
            _strGridOutput.VaciarLista()

            Dim Sql As String = "SELECT * FROM MRP_Formulas"
            ' Index 0 keeps active rows, 1 keeps cancelled rows, and anything else adds "WHERE
            ' 0=0". That way a WHERE clause always exists, and the optional filters below can
            ' always start with " AND".
            Select Case CoAnulacion.SelectedIndex
                Case 0 'Solo activos
                    Sql &= " WHERE FechaAnulacion IS NULL"
                Case 1 'Solo anulados
                    Sql &= " WHERE FechaAnulacion IS NOT NULL"
                Case Else 'Mostrar todos
                    Sql &= " WHERE 0=0"
            End Select
            ' An empty state means no state filter. For example, "Activos" with "Vigente" and the
            ' check box off gives SELECT * FROM MRP_Formulas WHERE FechaAnulacion IS NULL AND
            ' Estado= followed by the quoted state.
            Dim estado As String = CoEstado.Text
            If estado <> "" Then
                Sql &= " AND Estado=" & _Formulas._DB.SQL.PonComillas(estado)
            End If
            ' The check box adds its own active and Vigente conditions, plus a Desde/Hasta range
            ' around the server date where a NULL bound counts as open. Combined with "Anulados",
            ' it therefore returns no rows.
            If ChVerActivas.Checked Then
                Sql &= " AND FechaAnulacion IS NULL"
                Sql &= " AND Estado='Vigente'"
                Sql &= " AND (Desde<=GETDATE() OR Desde IS NULL)"
                Sql &= " AND (Hasta>=GETDATE() OR Hasta IS NULL)"
            End If

            Return _strGridFormulas.RellenaLista(Sql)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first column of the selected output or input line, which is L.Linea in the query
    ''' built by RellenaLin. Returns -1 and warns the user when no line is selected; callers test
    ''' for a value of at least 0. The selected row is also handed back through actual.
    ''' </summary>
    Private Function NumeroLineaActual(ByVal esOutput As Boolean, Optional ByRef actual As DataRow = Nothing) As Integer
        Try
            If esOutput Then
                actual = _strGridOutput.FilaActual()
            Else
                actual = _strGridInput.FilaActual()
            End If
            If actual Is Nothing Then
                DorraLor.__XtraAlerta.sh_mostrar(Me, "STR", "Seleccione línea")
                Return -1
            End If
            Return actual(0).ToString.A_Integer
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Builds the key of the selected formula from its first three columns; a row ("A","F1",3)
    ''' gives "A,F1,3". It also stores those parts in _tipoFormula, _formula and _version. It
    ''' returns "" when nothing is selected, and callers treat "" as the signal to stop. The warning
    ''' is shown only when darAviso is True.
    ''' </summary>
    Private Function CodigoFormulaActual(Optional ByRef actual As DataRow = Nothing, Optional ByVal darAviso As Boolean = False) As String
        Try
            actual = _strGridFormulas.FilaActual
            If actual Is Nothing Then
                _tipoFormula = ""
                _formula = ""
                _version = 0
                If darAviso Then
                    DorraLor.__XtraAlerta.sh_mostrar(Me, "STR", "Seleccione fórmula")
                End If
                Return ""
            End If

            _tipoFormula = actual(0).ToString
            _formula = actual(1).ToString
            _version = db.A_Integer(actual(2))
            Return _tipoFormula & "," & _formula & "," & _version.ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    Private Sub BBI_Imprimir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Imprimir.ItemClick
        ImprimirActual()
    End Sub
    ''' <summary>
    ''' Prints the selected formula through the formula service, or shows a preview when vistaPrevia
    ''' is True. Returns False with no selection.
    ''' </summary>
    Private Function ImprimirActual(Optional ByVal vistaPrevia As Boolean = False) As Boolean
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                Return _Formulas.WinImprimir(codigo, "", vistaPrevia)
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Private Sub BBI_VistaPrevia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_VistaPrevia.ItemClick
        ImprimirActual(True)
    End Sub
    ''' <summary>
    ''' Returns Nothing until _Formulas is set in the constructor. The grid managers built on Load
    ''' receive this connection.
    ''' </summary>
    Private Function db() As SW.__DB
        If _Formulas Is Nothing Then
            Return Nothing
        Else
            Return _Formulas._DB
        End If
    End Function
    Private Sub XF_Formulas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The managers are created before anything else because RellenaLista, RellenaLineas
            ' and the reparto code all dereference them. The string passed to each one names that
            ' grid.
            _strGridFormulas = New DorraLor.XtraGridManager(GridFormula, db, "Formulas")
            _strGridInput = New DorraLor.XtraGridManager(GridIn, db, "FormulasIN")
            _strGridOutput = New DorraLor.XtraGridManager(GridOut, db, "FormulasOUT")
            _strGridRepartoInput = New DorraLor.XtraGridManager(GridRepartoInput, db, "FormulasRepartoIN")

            ' The item lists are fixed, and CoAnulacion's indexes 0, 1 and 2 must stay in the
            ' order RellenaLista's Select Case expects. "Activos" and "Vigente" are the initial
            ' selections.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoAnulacion, {"Activos", "Anulados", "Todos"}, False, "Activos", False, False, False)
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoEstado, {"En_desarrollo", "Pte_calidad", "Pte_aprobacion", "Vigente", "Obsoleto"}, False, "Vigente", False, False, True)


            ' Restores the window position stored under "_Formulas", the same key FormClosing
            ' saves to.
            SW.Form.Posicion.Recuperar(Me, "_Formulas")
            RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        RellenaLineas()
    End Sub
    ''' <summary>
    ''' Reloads the line grids for the selected formula, output first and then input. If the output
    ''' load fails, the input grid is not reloaded. With no selection, both grids are emptied and
    ''' the method counts that as success.
    ''' </summary>
    Private Function RellenaLineas() As Boolean
        Try
            Dim actual As DataRow = Nothing

            CodigoFormulaActual(actual, False)
            If actual Is Nothing Then
                _strGridInput.VaciarLista()
                _strGridOutput.VaciarLista()
                Return True
            End If
            If RellenaLin("OUT", actual) = False Then Return False
            Return RellenaLin("IN", actual)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds the line query for one side. tipo picks the Cantidad_ and Ud_ columns, so "OUT"
    ''' selects Cantidad_OUT and Ud_OUT and also adds Objetivo_OUT. The formula key comes from
    ''' columns 0 to 2 of the master row, and Version is added unquoted as a number. Rows are
    ''' ordered by Orden and then Linea.
    ''' </summary>
    Private Function RellenaLin(ByVal tipo As String, ByVal actual As DataRow) As Boolean
        Dim Sql As String = "SELECT L.Linea,L.Orden,L.TipoLinea"
        Sql &= ",L.CodArticulo,A.Nombre,Cantidad_" & tipo & ",Ud_" & tipo
        Sql &= ",A.Tipo_Articulo Tipo,A.Clase,A.Familia"

        Sql &= ", A.TipoAux, X.Descripcion TipoAuxiliar"

        ' For "IN", extra planning columns are added only for the company code tested below. Any
        ' other tipo adds Objetivo_OUT.
        Select Case tipo
            Case "IN"
                Dim EMP_COD As String = _core.Sistema.Empresa.Codigo
                If EMP_COD <> "" AndAlso EMP_COD.Length > 3 Then
                    EMP_COD = EMP_COD.Substring(0, 3)
                End If
                If EMP_COD.ToUpper = "MELVAVEL" Then
                    Sql &= ",L.DiasMadMin,L.DiasMadMax,L.DiasVacioMin,L.DiasVacioMax"
                    Sql &= ",L.Prioridad,L.PlantillaLotes"
                End If
            Case Else
                Sql &= ",Objetivo_OUT"
        End Select

        Sql &= " FROM MRP_FormulasLin L"
        Sql &= " LEFT JOIN Articulos A ON A.COD_ARTICULO=L.CodArticulo"

        Sql &= " LEFT JOIN TB_ART_TIPOS_AUX X ON X.TIPOAUX=A.TIPOAUX"

        Sql &= " WHERE L.TipoFormula=" & actual(0).ToString.SQL_EntreComillas
        Sql &= " AND L.Formula=" & actual(1).ToString.SQL_EntreComillas
        Sql &= " AND L.Version=" & actual(2).ToString
        Sql &= " AND L.TipoLinea=" & tipo.SQL_EntreComillas
        Sql &= " ORDER BY L.Orden,L.Linea"

        ' The query is always built; a tipo other than "OUT" or "IN" reaches the message and
        ' returns False.
        Select Case tipo
            Case "OUT"
                Return _strGridOutput.RellenaLista(Sql)
            Case "IN"
                Return _strGridInput.RellenaLista(Sql)
        End Select
        MsgBox("Tipo incorrecto")
        Return False
    End Function

    ''' <summary>
    ''' Empties all four grids, then saves the window position together with the SplitCLin
    ''' orientation and the SplitCLin and SplitCInput splitter positions. The three arrays match
    ''' item by item. Errors are ignored, so closing is never blocked.
    ''' </summary>
    Private Sub XF_Formulas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            _strGridRepartoInput.VaciarLista()
            _strGridInput.VaciarLista()
            _strGridOutput.VaciarLista()
            _strGridFormulas.VaciarLista()
            SW.Form.Posicion.Guardar(Me, "_Formulas", , {SplitCLin, SplitCLin, SplitCInput}, {"Horizontal", "SplitterPosition", "SplitterPosition"}, {SplitCLin.Horizontal, SplitCLin.SplitterPosition, SplitCInput.SplitterPosition})
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChVerActivas_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerActivas.CheckedChanged
        RellenaLista()
    End Sub

    Private Sub BBI_TiposFormulas_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_TiposFormulas.ItemClick
        Try
            _Formulas._Tipos.WinPantallaMaestro(Me.MdiParent)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After the new-formula window closes, the list is reloaded so the new row appears.
    ''' </summary>
    Private Sub BBI_NuevaFormula_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_NuevaFormula.ItemClick
        Try
            _Formulas.WinPantallaNuevo()
            RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_Editar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Editar.ItemClick
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                _Formulas.WinPantallaEditar(codigo)
                RellenaLista()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_Borrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Borrar.ItemClick
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                If _Formulas.BorrarWin(codigo, True) Then
                    SW.Util.DarMensaje("Fórmula borrada" & vbCrLf & codigo)
                    RellenaLista()
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clones the selected formula as a new version. WinClonar returning Nothing counts as failure;
    ''' otherwise nuevoCodigo is shown as the new key. The user may then set the source formula's
    ''' Estado to "Obsoleto", and the list is reloaded in either case.
    ''' </summary>
    Private Sub BBI_NuevaVersion_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_NuevaVersion.ItemClick
        Try
            Dim codigoOrigen As String
            Dim actual As DataRow = Nothing
            codigoOrigen = CodigoFormulaActual(actual, True)
            If codigoOrigen <> "" Then
                Dim nuevoCodigo As String = ""
                If _Formulas.WinClonar(codigoOrigen, nuevoCodigo) Is Nothing Then
                    MsgBox("Hubo errores creando la nueva versión")
                Else
                    SW.Util.DarMensaje("Nueva versión creada " & vbCrLf & nuevoCodigo)
                    If MsgBox("¿Desea marcar como absoleta la versión anterior?" & vbCrLf & codigoOrigen, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _Formulas.Actualizar(codigoOrigen, {"Estado"}, {"Obsoleto"})
                    End If
                    RellenaLista()
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BOutputNuevo_Click(sender As Object, e As EventArgs) Handles BOutputNuevo.Click
        NuevaLinea(True)
    End Sub

    ''' <summary>
    ''' Opens the new-line window for the selected formula. esOutput chooses whether the line is
    ''' "OUT" or "IN".
    ''' </summary>
    Private Function NuevaLinea(ByVal esOutput As Boolean) As Boolean
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                ' The two VCad calls on the same string and the final A_Integer split the
                ' "Tipo,Formula,Version" key back into its three parts.
                Dim TipoFormula As String = SL.Datos.VCad(codigo, ",")
                Dim formula As String = SL.Datos.VCad(codigo, ",")
                Dim version As Integer = codigo.A_Integer

                Dim Tipo As String
                If esOutput Then
                    Tipo = "OUT"
                Else
                    Tipo = "IN"
                End If

                ' Builds a condition string in WHERE-clause form that fixes the key, the line type
                ' and the opposite side's quantity at 0 and unit at ' '. For an output line, that
                ' sets Cantidad_IN=0 and Ud_IN=' '. The string is passed to the new-line window.
                Dim nuevo As String = "TipoFormula=" & _core.dbE.SQL.PonComillas(TipoFormula)
                nuevo &= " AND Formula=" & _core.dbE.SQL.PonComillas(formula)
                nuevo &= " AND Version=" & version.ToString
                nuevo &= " AND TipoLinea='" & Tipo & "'"
                If esOutput Then
                    nuevo &= " AND Cantidad_IN=0"
                    nuevo &= " AND Ud_IN=' '"
                Else
                    nuevo &= " AND Cantidad_OUT=0"
                    nuevo &= " AND Ud_OUT=' '"
                End If

                _Formulas._Lineas.WinPantallaNuevo(-1, "", , , nuevo)
                ' Reloading the master list empties the line grids; the lines come back when the
                ' formula selection changes again.
                RellenaLista()
                Return True

            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BInputNuevo_Click(sender As Object, e As EventArgs) Handles BInputNuevo.Click
        NuevaLinea(False)
    End Sub
    Private Function EditarLineaActual(ByVal esOutput As Boolean) As Boolean
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                Dim linea As Integer = NumeroLineaActual(esOutput)
                If linea >= 0 Then
                    Dim CodigoBase As String = codigo & "," & linea.ToString
                    Dim ClSql As String
                    If esOutput Then
                        ClSql = "Cantidad_IN=0"
                        ClSql &= " AND Ud_IN=' '"
                        ClSql &= " AND TipoLinea='OUT'"
                    Else
                        ClSql = "Cantidad_OUT=0"
                        ClSql &= " AND Ud_OUT=' '"
                        ClSql &= " AND TipoLinea='IN'"
                    End If
                    _Formulas._Lineas.WinPantallaEditar(CodigoBase, ClSql)
                    RellenaLineas()
                    Return True
                End If
                Return False
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the selected line through the same four-part key as EditarLineaActual. The line
    ''' grids are refreshed only when Borrar reports success.
    ''' </summary>
    Private Function BorrarLineaActual(ByVal esOutput As Boolean) As Boolean
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                Dim linea As Integer = NumeroLineaActual(esOutput)
                If linea >= 0 Then
                    Dim CodigoBase As String = codigo & "," & linea.ToString
                    If _Formulas._Lineas.Borrar(CodigoBase) Then
                        RellenaLineas()
                        Return True
                    End If
                    Return False
                End If
                Return False
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Private Sub BOutputEditar_Click(sender As Object, e As EventArgs) Handles BOutputEditar.Click
        EditarLineaActual(True)
    End Sub

    Private Sub BInputEditar_Click(sender As Object, e As EventArgs) Handles BInputEditar.Click
        EditarLineaActual(False)
    End Sub

    Private Sub BOutputBorrar_Click(sender As Object, e As EventArgs) Handles BOutputBorrar.Click
        BorrarLineaActual(True)
    End Sub

    Private Sub BInputBorrar_Click(sender As Object, e As EventArgs) Handles BInputBorrar.Click
        BorrarLineaActual(False)
    End Sub

    ''' <summary>
    ''' Cancels the selected formula and reloads, so with the default "Activos" filter the row
    ''' leaves the list.
    ''' </summary>
    Private Sub BBI_AnularFormula_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_AnularFormula.ItemClick
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                _Formulas.Anular(codigo)
                RellenaLista()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_ActivarFormula_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ActivarFormula.ItemClick
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                ' Activation only clears a cancellation, so a formula that is not cancelled is
                ' refused with a message.
                If _Formulas.EstaAnulado(codigo) Then
                    _Formulas.Activar(codigo)
                    RellenaLista()
                Else
                    MsgBox("El registro no está anulado. La activación consiste en quitar la anulación.")
                    Return
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub CoAnulacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoAnulacion.SelectedIndexChanged
        RellenaLista()
    End Sub

    Private Sub CoEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEstado.SelectedIndexChanged
        RellenaLista()
    End Sub

    ''' <summary>
    ''' Opens the preparation window modally for the selected key, passing 0 as its third argument.
    ''' Unlike the other actions, it shows its own message when nothing is selected.
    ''' </summary>
    Private Sub BBI_Preparar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Preparar.ItemClick
        Try
            Dim codigo As String
            Dim actual As DataRow = Nothing
            codigo = CodigoFormulaActual(actual, True)
            If codigo <> "" Then
                Dim fr As New XF_FormulasPreparar(_core, codigo, 0)
                fr.ShowDialog()
            Else
                SW.Util.DarMensaje("Seleccione la fórmula")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the line splitter between horizontal and vertical; FormClosing saves the choice.
    ''' </summary>
    Private Sub BPanel_Click(sender As Object, e As EventArgs) Handles BPanel.Click
        Try
            SplitCLin.Horizontal = Not SplitCLin.Horizontal
        Catch ex As Exception

        End Try
    End Sub


    Private Sub GridIn_Click(sender As Object, e As EventArgs) Handles GridIn.Click

    End Sub


    Private Sub GridView3_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView3.SelectionChanged
        RellenaRepartoInput()
    End Sub
    ''' <summary>
    ''' For the selected input line's article, lists every formula line of the cached formula type
    ''' where that article is an input in a formula with Estado 'Vigente', with its PorcReparto. The
    ''' grid empties when no input line is selected. The type comes from _tipoFormula, so
    ''' CodigoFormulaActual must already have run.
    ''' </summary>
    Private Function RellenaRepartoInput() As Boolean
        Try
            Dim actual As DataRow = _strGridInput.FilaActual
            If actual Is Nothing Then
                Return _strGridRepartoInput.VaciarLista
            End If
            Dim articulo As String = actual("CodArticulo").ToString

            Dim Sql As String = "SELECT L.Formula,L.Version,L.Linea,F.Nombre,L.PorcReparto"
            Sql &= " FROM MRP_Formulas F"
            Sql &= " JOIN MRP_FormulasLin L ON L.TipoFormula=F.TipoFormula AND L.Formula=F.Formula AND L.Version=F.Version"
            Sql &= " WHERE F.TipoFormula=" & _tipoFormula.SQL_EntreComillas
            Sql &= " AND L.TipoLinea='IN'"
            Sql &= " AND L.CodArticulo=" & articulo.SQL_EntreComillas
            Sql &= " AND F.Estado='Vigente'"
            Sql &= " ORDER BY L.Formula"

            Return _strGridRepartoInput.RellenaLista(Sql)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Switches the reparto grid into edit mode; PermitirControlesReparto(False) unlocks the grid
    ''' and disables the rest of the window.
    ''' </summary>
    Private Sub BEditarReparto_Click(sender As Object, e As EventArgs) Handles BEditarReparto.Click
        Try
            PermitirControlesReparto(False)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BGrabarReparto_Click(sender As Object, e As EventArgs) Handles BGrabarReparto.Click
        Try
            ' Commits the cell being edited into the grid row, so the loop reads the value just
            ' typed.
            GridView4.UpdateCurrentRow()
            Dim nCambios As Integer = 0
            Dim nErrores As Integer = 0
            ' Every non-empty row is compared with the stored PorcReparto, and only changed rows
            ' are written. Each write runs in its own transaction, so one failed row does not undo
            ' the others.
            For n = 0 To _strGridRepartoInput.GridV.RowCount - 1
                Dim articulo As String = _strGridRepartoInput.GridV.GetRowCellValue(n, GridView4.Columns(0)).ToString
                If articulo = "" Then Continue For

                ' If the grid columns follow the SELECT order, columns 0, 1, 2 and 4 hold Formula,
                ' Version, Linea and PorcReparto. CodigoBase then has the same
                ' Tipo,Formula,Version,Linea shape as the line key in EditarLineaActual, whatever
                ' the variable names suggest.
                Dim formula As Integer = Extensiones.A_Integer_O(_strGridRepartoInput.GridV.GetRowCellValue(n, GridView4.Columns(1)))
                Dim Version As Integer = Extensiones.A_Integer_O(_strGridRepartoInput.GridV.GetRowCellValue(n, GridView4.Columns(2)))
                Dim Reparto As Decimal = Extensiones.A_Decimal_O(_strGridRepartoInput.GridV.GetRowCellValue(n, GridView4.Columns(4)))


                Dim CodigoBase As String = _tipoFormula & "," & articulo & "," & formula & "," & Version

                Dim viejoReparto As Decimal = db.A_Decimal(_Formulas._Lineas.ValorCampo(CodigoBase, "PorcReparto"))
                ' Stored 25 with 30 in the grid is written; stored 25 with 25 in the grid is
                ' skipped and not counted.
                If viejoReparto <> Reparto Then
                    ' If the transaction cannot be opened with "B", the row counts as an error and
                    ' nothing is written for it.
                    If db.Transaccion("B") = False Then
                        nErrores += 1
                        Continue For
                    End If
                    Dim ok As Boolean = False
                    Try


                        ' Both trigger statements run inside the open transaction and only for the
                        ' company flagged by EsMELVAVEL. Errors from them are swallowed, so the
                        ' update is still attempted if the trigger cannot be toggled.
                        Try
                            If _core.Sistema.Empresa.EsMELVAVEL Then db.EjecutarSql("DISABLE TRIGGER [dbo].[MRP_FormulasLin_IUD] ON MRP_FormulasLin;")
                        Catch ex As Exception

                        End Try

                        If _Formulas._Lineas.Actualizar(CodigoBase, {"PorcReparto"}, {Reparto}) Then
                            ok = True
                        End If

                        Try
                            If _core.Sistema.Empresa.EsMELVAVEL Then db.EjecutarSql("ENABLE TRIGGER [dbo].[MRP_FormulasLin_IUD] ON MRP_FormulasLin;")
                        Catch ex As Exception

                        End Try

                    Catch ex As Exception
                        ok = False
                        SW.Util.MostrarError(ex)
                    Finally
                        ' Finally runs whether Actualizar succeeded, returned False or threw.
                        ' Success commits with "C" and counts a change; anything else rolls back
                        ' with "R" and counts an error.
                        If ok Then
                            db.Transaccion("C")
                            nCambios += 1
                        Else
                            db.Transaccion("R")
                            nErrores += 1
                        End If
                    End Try
                End If
            Next
            ' Reports "n errores ... (m correctos)" when anything failed. Otherwise it says
            ' whether anything changed. For example, 2 changes and 0 errors gives "Grabado!".
            If nErrores > 0 Then
                MsgBox(nErrores & " errores grabando. (" & nCambios & " correctos)")
            Else
                If nCambios = 0 Then
                    SW.Util.DarMensaje("Sin cambios!")
                Else
                    SW.Util.DarMensaje("Grabado!")
                End If
            End If
            ' Returns to read-only mode, and reloads the grid only when some row was written or
            ' attempted, so stored values replace what was typed.
            PermitirControlesReparto(True)
            If nCambios > 0 OrElse nErrores > 0 Then RellenaRepartoInput()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' permitir=True is the normal read-only mode: the grid is locked and the rest of the window is
    ''' usable. permitir=False is edit mode: only the percentage column can be edited, and the
    ''' ribbon and the first panels of all three splitters are disabled, so the formula or line
    ''' selection cannot change while edits are pending. Rows can never be added or deleted in
    ''' either mode.
    ''' </summary>
    Private Function PermitirControlesReparto(ByVal permitir As Boolean) As Boolean
        Try

            _strGridRepartoInput.GridV.OptionsBehavior.ReadOnly = permitir
            _strGridRepartoInput.GridV.OptionsBehavior.Editable = Not permitir
            GridRepartoInput.UseEmbeddedNavigator = Not permitir
            GridView4.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
            GridView4.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
            ' Columns 0 to 3 are always read-only; they are tinted light yellow while editing to
            ' set them apart from the editable column.
            For n = 0 To 3
                _strGridRepartoInput.GridV.Columns(n).OptionsColumn.ReadOnly = True
                _strGridRepartoInput.GridV.Columns(n).OptionsColumn.AllowEdit = False
                If permitir Then
                    _strGridRepartoInput.GridV.Columns(n).AppearanceCell.BackColor = Color.White
                Else
                    _strGridRepartoInput.GridV.Columns(n).AppearanceCell.BackColor = Color.LightYellow
                End If
            Next
            ' Only column 4, PorcReparto, follows the mode.
            For n = 4 To 4
                _strGridRepartoInput.GridV.Columns(n).OptionsColumn.ReadOnly = permitir
                _strGridRepartoInput.GridV.Columns(n).OptionsColumn.AllowEdit = Not permitir
            Next

            _strGridRepartoInput.GuardarLayout()

            ' The edit button and the save and cancel buttons are always in opposite states, so
            ' only one mode can be entered at a time.
            BEditarReparto.Enabled = permitir
            BGrabarReparto.Enabled = Not permitir
            BCancelarReparto.Enabled = Not permitir
            RibbonControl.Enabled = permitir
            SplitC.Panel1.Enabled = permitir
            SplitCLin.Panel1.Enabled = permitir
            SplitCInput.Panel1.Enabled = permitir
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Discards unsaved edits by leaving edit mode and reloading the stored percentages.
    ''' </summary>
    Private Sub BCancelarReparto_Click(sender As Object, e As EventArgs) Handles BCancelarReparto.Click
        Try
            PermitirControlesReparto(True)
            RellenaRepartoInput()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
End Class

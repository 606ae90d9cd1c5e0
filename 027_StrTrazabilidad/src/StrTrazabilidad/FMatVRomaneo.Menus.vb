' Menu, toolbar and field handlers for a form that lists rows of MV_PartidasLin, keyed by Id and
' Linea, in the grid wrapper _StrGrid. Most handlers read the grid selection, either as a
' two-column Id/Linea array or as a DataTable, and act on each pair through StrT.Doc.MatV or
' _ST.Core.Empresa.MatV or through direct SQL. They count successes and failures and report the
' totals in a message box or an SW.FListaMensajes list. Price editing takes two steps:
' TSB_EditarPrecios opens grid columns for editing and locks the filters and closing, and
' TSB_ConfirmarCambios writes the changed cells back and unlocks them. Exceptions in the handlers
' are caught and passed to MostrarError.
Imports DevExpress.XtraGrid.Columns
Imports DorraLor
Imports StrExtensiones
Imports SW

Namespace StrTrazabilidad
Partial Public Class FMatVRomaneo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LTercero and LGanadero show the name resolved from the code typed in TTercero or TGanadero;
    ''' the Leave handlers keep each label in step with its text box.
    ''' </summary>
    Public WithEvents LTercero As System.Windows.Forms.Label
    Public WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents LGanadero As System.Windows.Forms.Label
    Public WithEvents TGanadero As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Prints every selected line through ImprimirDX, passing the same configuration and
    ''' print-control variables on each call so later rows can reuse what earlier calls set up. Rows
    ''' whose Id converts to 0 are skipped and count as neither printed nor failed.
    ''' </summary>
    Private Sub SeleccionImprimirMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionImprimirMenuItem.Click
        Dim DatosSeleccion(,) As String
        Dim lNumImp As Integer
        Dim lNumNoImp As Integer
        Try
            ' Seleccion with 2 columns yields one array row per selected grid row: column 0 is the
            ' Id and column 1 is the line number.
            DatosSeleccion = StrT.Datos.Grid.Seleccion(_StrGrid, 2)
            If DatosSeleccion Is Nothing Then
                MsgBox("No hay selección")
            Else
                Dim Todas As Boolean = True
                Dim mensaje As String
                If ModGlobal._ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                    Dim impresionDX As DrameZa.ControlImpresion = Nothing
                    Dim ListadoGsxCfgDX As DrameZa.ControlImpresion.ConfiguracionImpresion
                    ListadoGsxCfgDX = Nothing
                    ' Todas stays True for every row except the last. With three selected rows the
                    ' upper bound is 2, so rows 0 and 1 pass True and row 2 passes False.
                    For ifila As Integer = 0 To DatosSeleccion.GetUpperBound(0)
                        Dim Id As Integer = DatosSeleccion(ifila, 0).A_Integer
                        Dim linea As Integer = DatosSeleccion(ifila, 1).A_Integer
                        If Id <> 0 Then
                            If ifila = DatosSeleccion.GetUpperBound(0) Then Todas = False
                            If StrT.Doc.MatV.Partidas.Linea.ImprimirDX(Id, linea, ListadoGsxCfgDX, Todas, impresionDX) Then
                                lNumImp += 1
                            Else
                                lNumNoImp += 1
                            End If
                            ' After the first row is processed, an empty Formato in the
                            ' configuration stops the loop, so no further rows are attempted. This
                            ' check reads ListadoGsxCfgDX, so it depends on ImprimirDX having
                            ' filled that variable on the first row.
                            If ifila = 0 And ListadoGsxCfgDX.Formato = "" Then Exit For
                        End If
                    Next
                End If

                ' Failures are reported in a blocking MsgBox; a fully successful run only gets a
                ' Util.DarMensaje notice.
                mensaje = CStr(lNumImp) & " OK"
                If lNumNoImp > 0 Then
                    mensaje &= lNumNoImp & " NO IMPRESAS ********"
                    MsgBox(mensaje)
                Else
                    Util.DarMensaje(mensaje)
                End If

            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Sub

    ''' <summary>
    ''' Exports the rows of the current filter with a generator template. The template name defaults
    ''' to the configuration parameter MatVFmtRmExportacion, and the user can edit it in the prompt
    ''' before the export runs.
    ''' </summary>
    Private Sub ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Click
        Try
            Dim formato As String = ModGlobal._ST.Core.ParametroConfiguracion("MatVFmtRmExportacion")
            If StrInputBox("Formato de exportacion:", formato, False, False, "", False, False, False, False) Then

                Dim GA As New StrGeneradorArchivos.ClGeneradorArchivos

                Dim RutaArchivoListados As String = ""
                Dim ImprimeIni As String = ""
                Dim PLImp As String = ""
                ' DimeFiltro supplies the active grid filter. The path and print-setting arguments
                ' start empty for the generator to use.
                GA.EjecutarPlantilla(_Sesion.Db, formato, DimeFiltro, False, RutaArchivoListados, ImprimeIni, PLImp, "")

            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Records an ante-mortem loss for the current grid row. It asks for the date of death, which
    ''' defaults to today's short date, and then for the cause, and writes both in a single UPDATE.
    ''' </summary>
    Private Sub MarcarBajaAntemortemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcarBajaAntemortemToolStripMenuItem.Click
        Try
            Dim fila As DataRow = Nothing
            Dim id As String = StrT.Datos.Grid.Actual(_StrGrid, fila)
            If id = "" Then Exit Sub
            ' Column 1 of the current DataRow holds the line number that goes with the Id returned
            ' by Actual.
            Dim linea As Integer = _Sesion.Db.A_Integer(fila(1))
            ' A line that is already classified is refused before any prompt appears.
            If StrT.Doc.MatV.Partidas.Linea.EstaClasificado(id, linea) Then
                MsgBox("El animal ya está clasificado")
                Exit Sub
            End If
            Dim f As String = Format(Now, "d")
            If StrInputBox("Fecha de la muerte", f, False, True, "", False, False, False, False) Then
                Dim m1 As String = ""
                Dim mFinal As String = StrT.Doc.MatV.Partidas.Linea.DimeValorCampo(id, linea, "Observacion")
                If StrInputBox("Causa:", m1, False, False, "", False, False, False, False) Then
                    ' The cause is appended to any existing Observacion with a "BAM:" prefix. For
                    ' example, an existing "Golpe" and the cause "Cojera" give "Golpe", a line
                    ' break, and then "BAM:Cojera".
                    If mFinal = "" Then
                        mFinal = "BAM:" & m1
                    Else
                        mFinal &= vbCrLf & "BAM:" & m1
                    End If
                    Dim strsql As String = ""
                    strsql = "UPDATE MV_PartidasLin SET"
                    ' OrdenMatanza -1 marks the line as out of the normal slaughter order. The
                    ' WHERE clause only matches lines whose OrdenMatanza is still NULL, so a line
                    ' that already has an order stays unchanged.
                    strsql &= " OrdenMatanza=-1"
                    strsql &= ",BajaAnteMortem=1"
                    strsql &= ",Observacion=" & _Sesion.Db.SQL.PonComillas(mFinal)
                    strsql &= ",FechaMatanza=" & _Sesion.Db.SQL.A_Fecha(CDate(f), False)
                    strsql &= " WHERE Id=" & CInt(id) & " AND Linea=" & linea.ToString & " AND OrdenMatanza IS NULL"
                    If (_Sesion.Db.EjecutarSql(strsql, False)) Then
                    Else
                        MsgBox("Error actualizando registro")
                    End If
                Else
                    MsgBox("Cancelado. No se ha indicado la causa")
                End If

            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing Formatos before RellenaLv lets the grid rebuild its column formats for the newly
    ''' chosen list instead of keeping those of the previous one.
    ''' </summary>
    Private Sub CoLista_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoLista.SelectedIndexChanged
        Try
            _StrGrid.Formatos = Nothing
            RellenaLv()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Calculates sale prices for the selected lines. The run needs the Matanza_V_Analisis
    ''' permission, and FMatVAnalisis supplies the two new prices and the recalculate flag. The
    ''' outer Try/Finally hides the progress bar whatever happens, including cancellation or an
    ''' error.
    ''' </summary>
    Private Sub CalculoPreciosVentaMenuItem_Click(sender As Object, e As EventArgs) Handles CalculoPreciosVentaMenuItem.Click
        Try
            Try
                Dim DatosSeleccion(,) As String = Datos.Grid.Seleccion(_StrGrid, 2)
                If DatosSeleccion Is Nothing Then
                    MsgBox("No hay selección")
                Else
                    If ModGlobal._ST.Core.Permisos.TienePermisos("Matanza_V_Analisis", True) Then
                        Dim Informe As New SW.FListaMensajes
                        Dim fPrecio As New FMatVAnalisis
                        If fPrecio.ShowDialog = DialogResult.OK Then
                            ' NumId is the upper bound, not the row count, so the bar's Maximum
                            ' matches the last Value set in the loop. Five selected rows give
                            ' Maximum 4, and Value runs from 0 to 4.
                            Dim NumId As Integer = DatosSeleccion.GetUpperBound(0)
                            BarraProgreso.Maximum = NumId
                            BarraProgreso.Visible = True
                            Refresh()
                            Dim lNumOK As Integer = 0
                            Dim lNumKO As Integer = 0
                            Dim lNumYA As Integer = 0
                            Dim NuevoPrecioDelantero As Double = fPrecio.z_PrecioDelantero
                            Dim NuevoPrecioBola As Double = fPrecio.z_PrecioBola
                            Dim Recalcular As Boolean = fPrecio.z_Recalcular
                            For ifila As Integer = 0 To NumId
                                BarraProgreso.Value = ifila
                                Dim Id As Integer = DatosSeleccion(ifila, 0).A_Integer
                                Dim linea As Integer = DatosSeleccion(ifila, 1).A_Integer
                                ' A row is counted only when both Id and line are non-zero.
                                If Id <> 0 And linea <> 0 Then
                                    Dim YaEstaba As Boolean = False
                                    ' CalculatePrecioVenta reports through YaEstaba whether the
                                    ' line already had a price, so a successful call lands in
                                    ' either the "already" count or the "calculated" count.
                                    If StrT.Doc.MatV.Partidas.Linea.CalcularPrecioVenta(Id, linea, NuevoPrecioDelantero, NuevoPrecioBola, Recalcular, Informe, YaEstaba) Then
                                        If YaEstaba Then
                                            lNumYA += 1
                                        Else
                                            lNumOK += 1
                                        End If
                                    Else
                                        lNumKO += 1
                                    End If
                                End If
                            Next
                            Informe.NuevaLinea(lNumOK & " elementos calculados correctamente")
                            Informe.NuevaLinea(lNumYA & " elementos ya estaban calculados previamente")
                            Informe.NuevaLinea(lNumKO & " no calculados")
                        Else
                            Informe.NuevaLinea("Proceso cancelado")
                        End If
                        ' The message list is shown both after a run and after cancelling the
                        ' price dialog.
                        Informe.ShowDialog()
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        Finally
            BarraProgreso.Visible = False
        End Try
    End Sub

    Private Sub TrazabilidadExpedicionesMenuItem_Click(sender As Object, e As EventArgs) Handles TrazabilidadExpedicionesMenuItem.Click
        VerTrazabilidad(True)
    End Sub

    ''' <summary>
    ''' Both helpers are attached after InitializeComponent so they act on the fully built form,
    ''' covering position persistence and the extended system menu.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
        SW.Form.AmpliarSystemMenu(Me)
    End Sub

    Private Sub BGanadero_Click(sender As Object, e As EventArgs) Handles BGanadero.Click
        ' The picker writes the chosen code into TGanadero. The Leave handler is then called
        ' directly because setting the text in code does not raise Leave, and the name label would
        ' otherwise stay stale.
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TGanadero, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
        TGanadero_Leave(Nothing, Nothing)
    End Sub

    Private Sub TTercero_Leave(sender As Object, e As EventArgs) Handles TTercero.Leave
        ' Several codes separated by ";" cannot map to one name, so the label shows "(Varios)".
        ' Otherwise the label shows the name looked up for the single code.
        If InStr(TTercero.Text, ";") > 0 Then
            LTercero.Text = "(Varios)"
        Else
            LTercero.Text = _ST.Core.Empresa.Terceros.DimeNombre(TTercero.Text)
        End If
    End Sub
    Private Sub TGanadero_Leave(sender As Object, e As EventArgs) Handles TGanadero.Leave
        If InStr(TGanadero.Text, ";") > 0 Then
            LGanadero.Text = "(Varios)"
        Else
            LGanadero.Text = _ST.Core.Empresa.Terceros.DimeNombre(TGanadero.Text)
        End If
    End Sub


    ''' <summary>
    ''' Each CambiarSeleccion call changes one MV_PartidasLin column for the selected rows, matched
    ''' on the "Id,Linea" key, and uses LInfo for feedback. Only this call passes "1" in the seventh
    ''' argument.
    ''' </summary>
    Private Sub SeleccionHigadoNoApto_Click(sender As Object, e As EventArgs) Handles SeleccionHigadoNoApto.Click
        Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "HigadoNoApto", "", True, "", "1", "Id,Linea", LInfo)
    End Sub

    Private Sub SeleccionObsHigados_Click(sender As Object, e As EventArgs) Handles SeleccionObsHigados.Click
        Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "ObsHigado", "", True, "", "", "Id,Linea", LInfo)
    End Sub

    Private Sub SeleccionCambiarPrecinto1MenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCambiarPrecinto1MenuItem.Click
        Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "Precinto1", "", True, "", "", "Id,Linea", LInfo)
    End Sub

    Private Sub SeleccionCambiarPrecinto2MenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCambiarPrecinto2MenuItem.Click
        Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "Precinto2", "", True, "", "", "Id,Linea", LInfo)
    End Sub

    ''' <summary>
    ''' Blanks one seal column for the selected animals and then renumbers the seals of every later
    ''' animal with consecutive numbers, continuing from the last seal used before the earliest
    ''' selected animal.
    ''' </summary>
    Private Sub SeleccionDesplazarPrecintosMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionDesplazarPrecintosMenuItem.Click
        Try
            Dim dt As DataTable = Seleccion()
            If dt IsNot Nothing AndAlso Seleccion.Rows.Count > 0 Then
                Dim mPrecinto As String = ""
                If StrInputBox("Nº de precinto a desplazar (1,2 ó 3)", mPrecinto, True, False, "", False, False, True, False) Then
                    ' Only the exact answers "1", "2" or "3" are accepted, because the answer is
                    ' appended to "Precinto" to build the column name.
                    If mPrecinto <> "1" AndAlso mPrecinto <> "2" AndAlso mPrecinto <> "3" Then
                        Util.DarMensaje("Cancelado")
                        Exit Sub
                    End If
                    If MsgBox("Se dejarán en blanco los precintos " & mPrecinto & " de los animales seleccionados, y se incrementarán por tanto los números de precinto de los siguientes. ¿Está seguro?", vbYesNo) <> vbYes Then Exit Sub
                    ' paso 1. Buscar el primer día donde hubiera destrozos seleccionados, asi como la menor fecha de matanza de los animales seleccionados
                    Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "Precinto" & mPrecinto, "", False, "NULL", "", "Id,Linea", LInfo)
                    ' 999999999 is a sentinel that means no selected animal has been found yet
                    ' with both an order and a valid FechaMatanza.
                    Dim menorOrden As Integer = 999999999
                    Dim menorFecha As Date
                    For Each row As DataRow In dt.Rows
                        Dim lId As Integer = _Sesion.Db.A_Integer(row("Id"))
                        Dim linea As Integer = _Sesion.Db.A_Integer(row("Linea"))
                        Dim Orden As Integer = StrT.Doc.MatV.Partidas.Linea.DimeOrdenMatanza(lId, linea)
                        Dim mFechaMatanza As String = StrT.Doc.MatV.Partidas.Linea.DimeValorCampo(lId, linea, "FechaMatanza")
                        ' Only rows with a parseable FechaMatanza are considered, and the one with
                        ' the smallest order supplies both menorOrden and menorFecha.
                        If Orden < menorOrden And IsDate(mFechaMatanza) Then
                            menorOrden = Orden
                            menorFecha = mFechaMatanza
                        End If
                    Next
                    ' The sentinel still being in place means no selected animal had a date, so
                    ' nothing is renumbered.
                    If menorOrden < 999999999 Then
                        ' Finds the last seal number issued before menorOrden within the same
                        ' month and year as menorFecha, taking the latest date and then the
                        ' highest order.
                        Dim strsql As String = "SELECT TOP 1 Precinto" & mPrecinto & " FROM MV_PARTIDASLIN" _
                                    & " WHERE OrdenMatanza<" & menorOrden.ToString & " AND OrdenMatanza>0 AND FechaMatanza IS NOT NULL" _
                                    & " AND MONTH(FechaMatanza)=" & Format(menorFecha, "MM") & " AND YEAR(FechaMatanza)=" & Format(menorFecha, "yyyy") _
                                    & " ORDER BY FechaMatanza DESC,OrdenMatanza DESC"
                        Dim strPrecinto As String = _Sesion.Db.DimeValorCampo(strsql)
                        ' When no earlier seal is found, the renumbering has no starting point and
                        ' the handler ends without a message.
                        If strPrecinto <> "" Then
                            ' paso 2. Recoger todos los precintos desde ese día hasta la ultima matanza
                            Dim precinto As Integer = CInt(strPrecinto)
                            ' Collects the animals after the gap that still hold a seal: those
                            ' with a higher order in the same month and year, or those dated from
                            ' the day after menorFecha onward. They are sorted by date and then by
                            ' order so the new numbers follow the slaughter sequence.
                            strsql = "SELECT ID,LINEA FROM MV_PARTIDASLIN WHERE PRECINTO" & mPrecinto & " IS NOT NULL AND FECHAMATANZA IS NOT NULL"
                            strsql &= " AND ("
                            ' en ese día
                            strsql &= "(ORDENMATANZA>" & menorOrden.ToString & " AND MONTH(FechaMatanza)=" & Format(menorFecha, "MM") & " AND YEAR(FechaMatanza)=" & Format(menorFecha, "yyyy") & ")"
                            ' en días posteriores
                            strsql &= " OR (FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha(DateAdd("d", 1, menorFecha), False) & ")"
                            strsql &= ")"
                            strsql &= " ORDER BY FechaMatanza,ORDENMATANZA"

                            Dim dt1 As DataTable = _Sesion.Db.DataTable(strsql, Nothing, "Table", False)
                            If dt1 IsNot Nothing AndAlso dt1.Rows.Count > 0 Then
                                ' paso 3. ir haciendo el desplazamiento de precintos
                                Dim n1 As Integer = 0
                                Dim n2 As Integer = 0
                                For Each row As DataRow In dt1.Rows
                                    Dim lId As Integer = _Sesion.Db.A_Integer(row(0).ToString)
                                    Dim linea As Integer = _Sesion.Db.A_Integer(row(1).ToString)
                                    ' The numbering continues from the earlier seal. If that seal
                                    ' was 500, the collected rows become 501, 502, 503 and so on,
                                    ' which closes the gap left by the cleared seals.
                                    precinto += 1
                                    strsql = "UPDATE MV_PARTIDASLIN SET PRECINTO" & mPrecinto & "=" & precinto.ToString & " WHERE ID=" & lId.ToString & " AND LINEA=" & linea.ToString
                                    If (_Sesion.Db.EjecutarSql(strsql, False)) Then
                                        n1 += 1
                                    Else
                                        n2 += 1
                                    End If
                                Next
                                MsgBox(n1 & " REGISTROS ACTUALIZADOS")
                                If n2 > 0 Then
                                    MsgBox(n2 & " REGISTROS FALLARON")
                                End If
                            Else
                                Util.DarMensaje("OK")
                            End If

                        End If
                    End If

                End If

            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the grid in or out of column editing and locks or unlocks the controls that must
    ''' not be used during an edit. It returns True whenever no exception occurs and the default
    ''' False after one, whether or not the grid call succeeded.
    ''' </summary>
    Private Function BloquearMenus(bloqueado As Boolean) As Boolean
        Try
            Dim Columnas As String = _ST.Core.ParametroConfiguracion("MatVRomCamposEdicion")
            ' PrecioCompra is always editable. An empty parameter gives just "PrecioCompra", and
            ' "Peso" becomes "PrecioCompra,Peso". The case-insensitive substring test prevents
            ' adding it a second time.
            If Columnas = "" Then
                Columnas = "PrecioCompra"
            Else
                If InStr(Columnas.ToUpper, "PrecioCompra".ToUpper) = 0 Then
                    Columnas = "PrecioCompra," & Columnas
                End If
            End If
            Dim mOK As Boolean
            If bloqueado Then
                mOK = _StrGrid.MEC_IniciarEdicionColumnas(Columnas)
            Else
                mOK = _StrGrid.MEC_FinalizarEdicionColumnas()
            End If
            ' Controls are toggled only when the grid accepted the change of mode, so a failed
            ' start leaves the form unlocked.
            If mOK Then
                TSB_EditarPrecios.Enabled = Not bloqueado
                TSB_ConfirmarCambios.Visible = bloqueado
                TabFiltros.Enabled = Not bloqueado
                TabChecks.Enabled = Not bloqueado
                TSB_Cerrar.Enabled = Not bloqueado
            End If
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_EditarPrecios_Click(sender As Object, e As EventArgs) Handles TSB_EditarPrecios.Click
        BloquearMenus(True)
    End Sub

    ''' <summary>
    ''' Writes back every edited cell and then leaves edit mode. Each grid row is checked against
    ''' each editable column, and each changed cell becomes its own UPDATE followed by a
    ''' recalculation of its batch. A row with two changed cells is therefore counted and
    ''' recalculated twice.
    ''' </summary>
    Private Sub TSB_ConfirmarCambios_Click(sender As Object, e As EventArgs) Handles TSB_ConfirmarCambios.Click
        Try
            Dim Informe As New SW.FListaMensajes
            Dim NumActualizados As Integer = 0
            Dim NumNOActualizados As Integer = 0
            For n As Integer = 0 To _StrGrid.GridV.RowCount - 1
                For col = 0 To _StrGrid.MEC_NumeroColumnasEdicion - 1
                    Dim columna As String = _StrGrid.MEC_ColumnasEdicion(col)
                    If columna <> "" Then
                        If _StrGrid.MEC_CeldaCambiada(n, columna) Then
                            Dim idPartida As Integer = _StrGrid.GridV.GetRowCellValue(n, "Id")
                            Dim Linea As Integer = _StrGrid.GridV.GetRowCellValue(n, "Linea")
                            ' Cells that belong to a settled batch are reported and left
                            ' unwritten.
                            If ModGlobal._ST.Core.Empresa.MatV.Partidas.EstaLiquidadaMatanza(idPartida, "") Then
                                Informe.NuevaLinea("*** No se puede actualizar. La partida (ID=" & idPartida.ToString & ") está liquidada")
                            Else
                                Dim sqlpto As String = "UPDATE MV_PartidasLin SET " & columna & "="
                                Dim valor As Object = _StrGrid.GridV.GetRowCellValue(n, columna)
                                Dim tdato As SL.Datos.TiposBasicos
                                ' The column's database type from DimeDataType decides how
                                ' FormateaValor renders the cell value in the SQL.
                                _Sesion.Db.Info.DimeDataType("MV_PartidasLin", columna, tdato, 0, Nothing, "", 0, 0, False, False, False, False)
                                sqlpto &= _Sesion.Db.SQL.FormateaValor(valor.ToString, tdato)
                                sqlpto &= " WHERE Id=" & idPartida.ToString
                                sqlpto &= " AND Linea=" & Linea.ToString
                                If _Sesion.Db.EjecutarSql(sqlpto, False) Then
                                    ModGlobal._ST.Core.Empresa.MatV.Partidas.Calcular(idPartida)
                                    NumActualizados += 1
                                Else
                                    NumNOActualizados += 1
                                    Informe.NuevaLinea("idPartida:" & idPartida & " Linea:" & Linea & vbCrLf & sqlpto)
                                End If
                            End If
                        End If
                    End If
                Next
            Next
            Informe.NuevaLinea(NumActualizados & " valores actualizados")
            ' Any non-zero failure count converts to True, which adds the error line to the
            ' report.
            If NumNOActualizados Then
                Informe.NuevaLinea(NumNOActualizados & " errores *****************")
            End If
            Informe.ShowDialog()
            ' Edit mode ends only after the report is closed. An exception before this point
            ' leaves the grid in edit mode with the filters locked.
            BloquearMenus(False)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Applies purchase prices to the selected lines through ActualizarPrecio, using either each
    ''' line's batch date or a single date the user types. Cancelling the date prompt leaves before
    ''' any line is processed.
    ''' </summary>
    Private Sub AplicarPrecioCompraMenuItem_Click(sender As Object, e As EventArgs) Handles AplicarPrecioCompraMenuItem.Click
        Try
            Dim Datos As DataTable = _StrGrid.Seleccion
            If Datos Is Nothing OrElse Datos.Rows.Count = 0 Then
                Util.DarMensaje("No hay seleccion")
            Else
                ' paso 0. Ajustar tipo parte para que se calculen precios a long
                Dim strsql = "UPDATE MV_PARTIDASLIN SET TIPOCLASIFICACION='VACUNO' WHERE TIPOCLASIFICACION IS NULL"
                _Sesion.Db.EjecutarSql(strsql, False)
                Dim informe As New SW.FListaMensajes
                Dim NumOK As Integer = 0
                Dim NumKO As Integer = 0
                Dim FechaPartida As Boolean = False
                Dim Fecha As Date
                If MsgBox("¿Desea usar la fecha de la partida?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    FechaPartida = True
                Else
                    Dim sfecha As String = ""
                    If StrInputBox("Fecha de cálculo", sfecha, False, True, "", False, False, False, False) Then
                        Fecha = CDate(sfecha)
                    Else
                        Exit Sub
                    End If
                End If
                For Each row As DataRow In Datos.Rows
                    Dim idPartida As Integer = _ST.Core.dbE.A_Integer(row("Id"))
                    Dim Linea As Integer = _ST.Core.dbE.A_Integer(row("Linea"))
                    Dim rowLinea As DataRow = _ST.Core.Empresa.MatV.Partidas.Lineas.DataRow(idPartida & "," & Linea)
                    If FechaPartida Then
                        Fecha = _ST.Core.Empresa.MatV.Partidas.DimeFechaPartida(idPartida)
                        ' A batch without a date ends the whole handler at once, so the rows not
                        ' yet processed are skipped and no report is shown.
                        If Fecha = Nothing Then Exit Sub
                    End If
                    If _ST.Core.Empresa.MatV.Partidas.Lineas.ActualizarPrecio(rowLinea, Fecha, 0D, informe, False) Then
                        NumOK += 1
                    Else
                        NumKO += 1
                    End If
                Next
                informe.NuevaLinea(NumOK & " registros actualizados")
                If NumKO > 0 Then
                    informe.NuevaLinea(NumKO & " registros que no pudieron ser actualizados")
                End If
                informe.ShowDialog()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the price-table maintenance screen as a child of this form's MDI parent.
    ''' </summary>
    Private Sub DefinicionPreciosMenuItem_Click(sender As Object, e As EventArgs) Handles DefinicionPreciosMenuItem.Click
        Try
            _ST.Core.Empresa.MatV.Tarifas.WinPantallaMaestro(MdiParent, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace

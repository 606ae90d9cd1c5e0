' Form event handlers for the sales delivery-note list: marking selected notes as samples,
' printing the current note, grid summaries of sales and packaging balances, and creating
' packaging-only delivery notes. Most handlers take note codes from the shared grid (_StrGrid)
' through DimeCodPedidoActual or the StrT.Datos.Grid helpers. Most build SQL against the company's
' delivery-note header table, joined to TB_PED_ENVASES for packaging data. The list filters come
' from DimeFiltro, and results are shown in SW.FGrDatos grids or an FLV list view. The monthly
' packaging report calls DimeTotalMovEnvases once per client or centre and month.
Imports SW.Util
Imports StrLib.StrLib

Imports DorraLor.ModUtilidadesGridDX
Imports StrTrazabilidad.StrT
Imports StrTrazabilidad.STCr
Imports StrTrazabilidad.ModGlobal

Imports DorraLor.DorraLor
Imports DorraLor

Imports StrProduccion.StrT.Doc

Imports SL
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits Form

#Disable Warning IDE0051
#Enable Warning IDE0051

    ''' <summary>
    ''' Filled with the check types and made visible by CoMarcados_SelectedIndexChanged when the
    ''' second "marked" option is chosen and AlbVUsarTiposCheck is enabled.
    ''' </summary>
    Public WithEvents CoTipoMarca As ComboBox

    ''' <summary>
    ''' Shows the name of the tercero type typed in TTipo, and is cleared when the lookup throws.
    ''' </summary>
    Public WithEvents LTipo As Label

    ''' <summary>
    ''' Marks each selected note by setting its cancellation date to the core date and TIPO to 'U',
    ''' then recalculates it. Notes that are conformado are skipped and counted as errors. A final
    ''' message reports how many notes were changed and how many failed.
    ''' </summary>
    Private Sub SelMarcarComoMuestra_Click(sender As Object, e As EventArgs) Handles SelMarcarComoMuestra.Click
        Dim NumCambios As Integer
        Dim NumErrores As Integer
        Dim CodS() As String
        Try
            If MsgBox("¿Desea marcar como muestras todos los albaranes seleccionados ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Seleccion returns the codes of the selected grid rows; empty codes are skipped
                ' below and count neither as changes nor as errors.
                CodS = StrT.Datos.Grid.Seleccion(_StrGrid)
                Dim Sql As String
                For Each scod As String In CodS
                    If scod <> "" Then
                        If _ST.Core.Empresa.Docs.AlbV.EstaConformado(scod) Then
                            MsgBox("El albarán " + scod + " no puede actualizarse por estar conformado")
                            NumErrores += 1
                        Else
                            Sql = "UPDATE " + _ST.Core.Empresa.Docs.TablaAlbVCab + " SET"
                            Sql &= " FECHA_ANULACION=" + _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, True)
                            Sql &= ",TIPO='U'"
                            Sql &= " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(scod)
                            If _Sesion.Db.EjecutarSql(Sql, False) Then
                                NumCambios += 1
                            Else
                                MsgBox("Error colocando descuento " + scod)
                                NumErrores += 1
                            End If

                            ' Recalculation runs whether or not the UPDATE succeeded, as long as
                            ' the note was not conformado.
                            _ST.Core.Empresa.Docs.AlbV.Calcula(scod, False, True)
                        End If
                    End If
                Next
                ' The Sql variable is reused here to hold the summary message text.
                Sql = CStr(NumCambios) + " albaranes actualizados"
                If NumErrores > 0 Then Sql += vbCrLf + CStr(NumErrores) + " albaranes que no pudieron ser actualizados"
                MsgBox(Sql)
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the current note with a DX report chosen by the user. The report prefix comes from
    ''' the AlbVPrefijoDocs setting and falls back to "PV" when that setting is empty.
    ''' </summary>
    Private Sub ActualImprimirDocumentosMenuItem_Click(sender As Object, e As EventArgs) Handles ActualImprimirDocumentosMenuItem.Click
        Dim CodPedido As String
        Dim Prefijo As String
        Try
            Try
                CodPedido = StrT.Datos.Grid.Actual(_StrGrid)
                If CodPedido <> "" Then
                    Prefijo = _ST.Core.ParametroConfiguracion("AlbVPrefijoDocs")
                    If Prefijo = "" Then Prefijo = "PV"

                    'Colocamos carpeta, opciones de informe
                    If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or 1 = 1 Then
                        Dim iConfi As DrameZa.ControlImpresion.ConfiguracionImpresion = _ST.Core.Utilidades.Informes.SeleccionaInformeDX(Prefijo)
                        ' An empty Formato means no report was chosen, so nothing is printed.
                        If iConfi.Formato <> "" Then
                            ' The record filter uses alias C for the note header, so the selected
                            ' report must query the header under that alias.
                            _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(iConfi, "C.COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido))
                        End If
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex)
            End Try


        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when AlbVUsarTiposCheck is true. With the flag off, the visibility of CoTipoMarca
    ''' is left as it already is.
    ''' </summary>
    Private Sub CoMarcados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoMarcados.SelectedIndexChanged
        Try
            If _ST.Core.ParametroConfiguracion("AlbVUsarTiposCheck").A_Boolean Then
                ' Index 1 is the only option that shows the type combo; it is refilled each time
                ' that option is picked.
                If CoMarcados.SelectedIndex = 1 Then
                    Doc.AlbV.RellenarComboTiposCheck(CoTipoMarca, True)
                    CoTipoMarca.Visible = True
                Else
                    CoTipoMarca.Visible = False
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TTipo_Leave(sender As Object, e As EventArgs) Handles TTipo.Leave
        Try
            LTipo.Text = _ST.Core.Empresa.TiposTercero.DimeNombre(TTipo.Text)
        Catch ex As Exception
            LTipo.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Always opens the per-centre summary with order 0: by tercero type, tercero, then centre.
    ''' </summary>
    Private Sub CliPorCentrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CliPorCentrosToolStripMenuItem.Click
        Dim Orden As Integer
        Orden = 0
        ListaPorCentrosKg(Orden)
    End Sub

    ''' <summary>
    ''' Groups delivery notes by tercero and centre, giving note count, net amount, kilos and the
    ''' per-note averages, and shows them in a grid. Returns True when the grid was shown and False
    ''' when an exception was reported.
    ''' </summary>
    Private Function ListaPorCentrosKg(ByRef Orden As Integer) As Boolean
        Dim sOperarios As String
        Dim Sql As String
        Dim FG As SW.FGrDatos
        Dim iPropColumnas() As SW.Form.Control.LV.PropiedadesColumnas
        Try
            Sql = "SELECT C.COD_TERCERO AS CODIGO,C.NOMBRE_TERCERO AS NOMBRE,C.COD_CENTRO,C.NOMBRE_CENTRO,C.TIPO_TERCERO,COUNT(C.COD_PEDIDO) AS N_PEDIDOS,"
            ' sDiv is appended to the BASE column name, so it picks which amount column is summed.
            Sql += "SUM(C.BASE" + sDiv + ") AS IMP_NETO,"
            Sql += "SUM(C.TOTAL_KGS) AS KG,"
            ' NULLIF turns a zero count into NULL, so a group with no notes gives a NULL average
            ' instead of a division-by-zero error.
            Sql += "SUM(C.BASE" + sDiv + ")/NULLIF(COUNT(C.COD_PEDIDO),0) AS VENTA_MEDIA,"
            Sql += "SUM(C.TOTAL_KGS)/NULLIF(COUNT(C.COD_PEDIDO),0) AS PESO_MEDIO "
            Sql += "FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " C "
            ' The tercero table is joined, as alias T, only when the tercero filter box has text.
            If CoFiltroTerceros.Text <> "" Then
                Sql += " JOIN " + _ST.Core.Empresa.TablaTerceros + " T ON T.COD_TERCERO=C.COD_TERCERO"
            End If
            ' DimeFiltro builds the list's current filter for alias C; when it returns an empty
            ' string the query has no WHERE clause.
            sOperarios = DimeFiltro("C", "L")
            If sOperarios <> "" Then
                Sql += " WHERE " + sOperarios
            End If

            Sql += " GROUP BY C.COD_TERCERO,C.NOMBRE_TERCERO,C.COD_CENTRO,C.NOMBRE_CENTRO,C.TIPO_TERCERO"
            ' Only 0 is passed from this form. Values 1 to 4 sort by name, net amount, note count
            ' or average sale, and any other value leaves the rows unordered.
            Select Case Orden
                Case 0
                    Sql += " ORDER BY C.TIPO_TERCERO,C.COD_TERCERO,C.COD_CENTRO"
                Case 1
                    Sql += " ORDER BY C.NOMBRE_TERCERO"
                Case 2
                    Sql += " ORDER BY SUM(C.BASE" + sDiv + ") DESC"
                Case 3
                    Sql += " ORDER BY COUNT(C.COD_PEDIDO) DESC"
                Case 4
                    Sql += " ORDER BY SUM(C.BASE" + sDiv + ")/NULLIF(COUNT(C.COD_PEDIDO),0) DESC"
            End Select

            FG = New SW.FGrDatos
            ' Column indexes follow the SELECT order: 5 count, 6 net amount, 7 kilos, 8 average
            ' sale, 9 average weight. Only the first three get column totals, because summing
            ' averages has no meaning.
            ReDim iPropColumnas(4)
            iPropColumnas(0).Columna = 5
            iPropColumnas(0).Formato = "#,###,##0"
            iPropColumnas(0).Sumar = True
            iPropColumnas(1).Columna = 6
            iPropColumnas(1).Formato = FormatoM
            iPropColumnas(1).Sumar = True
            iPropColumnas(2).Columna = 7
            iPropColumnas(2).Formato = _ST.Core.FormatoPeso
            iPropColumnas(2).Sumar = True
            iPropColumnas(3).Columna = 8
            iPropColumnas(3).Formato = FormatoM
            iPropColumnas(4).Columna = 9
            iPropColumnas(4).Formato = _ST.Core.FormatoPeso
            FG.PropColumnas = iPropColumnas
            FG.MostrarLista(_Sesion.Db, Sql, "Ventas por centros", True, False, True, True, True, Nothing)

            ListaPorCentrosKg = True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Opens the packaging control screen for the current note; nothing happens when no note code
    ''' is returned.
    ''' </summary>
    Private Sub ControlEnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles ControlEnvasesMenuItem.Click
        Dim CodPedido As String
        Try
            CodPedido = DimeCodPedidoActual(True)
            If CodPedido <> "" Then
                _ST.Core.Empresa.Envases.WinPantallaControlEnvases(CodPedido)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists packaging balances (SUM of SALDO) per envase type, client, centre and tercero type,
    ''' over the notes that pass the list filter. Returns True when shown.
    ''' </summary>
    Private Function ListadoEnvasesSaldosClientes() As Boolean
        Dim Sql As String
        Dim FG As SW.FGrDatos
        Dim Fil As String
        Dim CodE As String 'Codigo de envase
        Dim Info As String
        Try
            Info = DimeInfo()
            ' The user picks an envase type; an empty result lists every type.
            CodE = StrT.Datos.Envases.Seleccionar(Nothing, True)

            Sql = "SELECT PE.COD_ENVASE AS ENVASE,PE.DESCRIPCION,C.COD_TERCERO AS CLIENTE"
            Sql &= ",C.COD_CENTRO AS CENTRO,C.TIPO_TERCERO AS TIPO_T,C.NOMBRE_TERCERO,SUM(PE.SALDO) AS SALDO"
            Sql += " FROM TB_PED_ENVASES PE," + _ST.Core.Empresa.Docs.TablaAlbVCab + " C"
            ' The tercero table is added to FROM, with its join condition below, only when the
            ' tercero filter box has text.
            If CoFiltroTerceros.Text <> "" Then Sql += "," + _ST.Core.Empresa.TablaTerceros + " T"
            Sql += " WHERE PE.COD_PEDIDO=C.COD_PEDIDO"
            If CoFiltroTerceros.Text <> "" Then
                Sql += " AND T.COD_TERCERO=C.COD_TERCERO"
            End If
            Fil = DimeFiltro("C", "L")
            If Fil <> "" Then Sql += " AND " + Fil
            If CodE <> "" Then
                Sql += _Sesion.Db.SQL.DimeFiltroSucesivo("PE", "COD_ENVASE", CodE, False, False, ";")
                Info += vbCrLf + "Tipo de envase: " + CodE
            End If
            Sql += " GROUP BY PE.COD_ENVASE,PE.DESCRIPCION,C.COD_TERCERO,C.COD_CENTRO,C.TIPO_TERCERO,C.NOMBRE_TERCERO "
            Sql += " ORDER BY PE.COD_ENVASE,C.COD_TERCERO"

            FG = New SW.FGrDatos
            FG.MostrarLista(_Sesion.Db, Sql, "Saldos envases por clientes", True, False, True, False, True, Nothing)
            ListadoEnvasesSaldosClientes = True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Creates a new delivery note for the same tercero as the current one, holding only packaging
    ''' lines. The header is saved first because the packaging screen works on the new note code. If
    ''' the user enters no packaging lines, the new header is deleted again, so no empty note is
    ''' left behind.
    ''' </summary>
    Private Sub CrearAlbaranEnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles CrearAlbaranEnvasesMenuItem.Click
        Dim Nserie As String
        Dim Cod As String
        Dim CodNuevo As String
        Dim sFecha As String
        Dim Nombre As String
        Try
            Cod = DimeCodPedidoActual(True)
            If Cod <> "" Then
                Nombre = ""
                sFecha = ""
                Dim numL As Integer
                ' Nombre and sFecha are passed as variables to DimeTercero and then reused for the
                ' new header.
                Nserie = _ST.Core.Empresa.Docs.AlbV.DimeTercero(Cod, Nombre, sFecha, "", "")
                CodNuevo = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", Nserie, sFecha, _ST.Core.Fecha, _ST.Core.Fecha, Nombre, "")
                If CodNuevo <> "" Then
                    _ST.Core.Empresa.Envases.WinPantallaControlEnvases(CodNuevo)
                    numL = StrT.Datos.Envases.NumeroLineasEnvases(CodNuevo)
                    If numL > 0 Then
                        ' The note is closed only when it has packaging lines; DimeSerieNumero
                        ' then reads the series and number assigned to it. An empty result is
                        ' shown as an error.
                        _ST.Core.Empresa.Docs.AlbV.Cerrar(CodNuevo, Nothing, False)
                        Nserie = _ST.Core.Empresa.Docs.AlbV.DimeSerieNumero(CodNuevo)
                        If Nserie = "" Then
                            MsgBox("Error preparando " + Cod)
                        Else
                            MsgBox("Ha quedado preparado el albarán:" + vbCrLf + " ·Código de pedido:  " + CodNuevo + vbCrLf + " ·Codigo de albarán: " + Nserie)
                        End If
                    Else
                        _Sesion.Db.EjecutarSql("DELETE FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodNuevo), False)
                        MsgBox("NO SE GENERO NINGUN ALBARÁN YA QUE NO SE INTRODUJERON ENVASES")
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ResumenDeSALDOSPorCLIENTESToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnvasesResumenDeSALDOSMenuItem.Click
        ListadoEnvasesSaldosClientes()
    End Sub

    ''' <summary>
    ''' Builds a month-by-month table of packaging movement for one envase selection and the clients
    ''' matched by the entered code. Each client gets one row for notes without a centre, followed
    ''' by one row per centre with non-zero movement. Each row shows every month from the start
    ''' month up to the core date, plus a total.
    ''' </summary>
    Private Sub ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem.Click
        Dim Sql As String
        Dim Saldo As Double
        Dim CodE As String 'Codigo de envase
        Dim Fecha As String
        Dim Ini As Date
        Dim CodTercero As String
        Dim FLV As FLV
        Dim Fc As Date
        Dim numM As Integer
        Dim dt As DataTable
        Try

            CodE = StrT.Datos.Envases.Seleccionar(Nothing, False)
            If CodE = "" Then
                DarMensaje("Cancelado")
                Exit Sub
            End If

            ' The default reply is "01/" plus the current year, and a second "01/" is put in front
            ' of the reply. So the default becomes the first of January of this year, and a
            ' "MM/yyyy" reply becomes the first of that month.
            Fecha = InputBox("Sacar cuadro desde:  MES/AÑO", , "01/" + Format(_ST.Core.Fecha, "yyyy"))
            Fecha = "01/" + Fecha
            If Not IsDate(Fecha) Then
                MsgBox("Fecha incorrecta " + Fecha)
                Exit Sub
            End If
            Ini = DateValue(Fecha)

            CodTercero = InputBox("Código de cliente")
            If CodTercero = "" Then
                DarMensaje("Cancelado")
                Exit Sub
            End If


            FLV = New FLV
            FLV.LV.Columns.Add("Cliente", 120)
            FLV.LV.Columns.Add("Centro", 120)
            FLV.LV.Columns.Add("Nombre", 200)
            Fc = Ini
            ' One column per month while its first day is before the core date. For example, with
            ' the start month set to January and the core date on 15 March, the columns are
            ' January, February and March, so numM is 3.
            Do While Fc < _ST.Core.Fecha
                FLV.LV.Columns.Add(Format(Fc, "MM/yyyy"), 120, HorizontalAlignment.Right)
                Fc = DateAdd(DateInterval.Month, 1, Fc)
                numM += 1
            Loop
            FLV.LV.Columns.Add("Total", 140, HorizontalAlignment.Right)
            ' The entered client code goes to DimeFiltroSucesivo, so a single entry can match
            ' several terceros. Rows with an empty code are excluded.
            Sql = "SELECT COD_TERCERO,NOMBRE FROM " + _ST.Core.Empresa.TablaTerceros + " WHERE COD_TERCERO<>'' " + _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "COD_TERCERO", CodTercero, True, False, ";")
            dt = _Sesion.Db.DataTable(Sql, Nothing)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Dim DrT As DataRow
                Dim Lv As ListViewItem
                Dim Fd As Date
                Dim Tmov As Double
                Dim i As Integer
                For Each DrT In dt.Rows
                    CodTercero = DrT(0).ToString
                    Lv = New ListViewItem
                    Lv.Text = CodTercero
                    Lv.SubItems.Add("") 'Centro
                    Lv.SubItems.Add(DrT(1).ToString)
                    Fd = Ini
                    Tmov = 0
                    ' Each step covers the half-open interval from Fd up to one month later,
                    ' matching the >= and < bounds in DimeTotalMovEnvases.
                    For i = 1 To numM
                        Fc = DateAdd(DateInterval.Month, 1, Fd)
                        ' An empty centre code makes DimeTotalMovEnvases count only notes whose
                        ' COD_CENTRO is NULL, so the client row does not repeat the centre rows.
                        Saldo = DimeTotalMovEnvases(Fd, Fc, CodTercero, "", CodE)
                        Tmov += Saldo
                        Lv.SubItems.Add(Format(Saldo))
                        Fd = Fc
                    Next
                    ' The client row is always added, even when its total is zero, unlike the
                    ' centre rows below.
                    Lv.SubItems.Add(Tmov.ToString)
                    FLV.LV.Items.Add(Lv)

                    Dim DtC As DataTable
                    Dim DrC As DataRow
                    Dim centro As String
                    Sql = "SELECT COD_CENTRO,NOMBRE FROM " + _ST.Core.Empresa.TablaCentros + " WHERE COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(CodTercero) + " ORDER BY COD_CENTRO"
                    DtC = _Sesion.Db.DataTable(Sql, Nothing)
                    If DtC IsNot Nothing AndAlso DtC.Rows.Count > 0 Then
                        For Each DrC In DtC.Rows
                            Lv = New ListViewItem
                            centro = DrC(0).ToString
                            Lv.Text = CodTercero
                            Lv.SubItems.Add(centro)
                            Lv.SubItems.Add(DrC(1).ToString)
                            Fd = Ini
                            Tmov = 0
                            For i = 1 To numM
                                Fc = DateAdd(DateInterval.Month, 1, Fd)
                                Saldo = DimeTotalMovEnvases(Fd, Fc, CodTercero, centro, CodE)
                                Tmov += Saldo
                                Lv.SubItems.Add(Saldo.ToString)
                                Fd = Fc
                            Next
                            ' A centre whose movement adds up to zero over the whole range is left
                            ' out of the table.
                            If Tmov = 0 Then Continue For
                            Lv.SubItems.Add(Tmov.ToString)
                            FLV.LV.Items.Add(Lv)
                        Next
                    End If
                Next
            End If
            FLV.Text = "Cuadro de envases por meses"
            FLV.ShowDialog()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the packaging SALDO for one tercero, centre and envase selection, over notes with a
    ''' delivery date in [Desde, Hasta). Returns 0 when the query gives no result or throws; in the
    ''' throwing case the error is shown first.
    ''' </summary>
    Private Function DimeTotalMovEnvases(Desde As Date, Hasta As Date, CodTercero As String, CodCentro As String, Envase As String) As Double
        Dim Sql As String
        Dim iSuma() As Object
        Try
            Sql = "SELECT SUM(E.SALDO) FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " AS P,TB_PED_ENVASES AS E "
            Sql += "WHERE P.COD_PEDIDO=E.COD_PEDIDO AND P.COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(CodTercero) + " "
            ' An empty CodCentro selects notes with no centre at all, rather than every centre.
            If CodCentro = "" Then
                Sql += " AND P.COD_CENTRO IS NULL "
            Else
                Sql += " AND P.COD_CENTRO=" + _Sesion.Db.SQL.PonComillas(CodCentro)
            End If
            Sql += "AND P.FECHA_ENTREGA>=" + _Sesion.Db.SQL.A_Fecha(Desde, False) + " "
            Sql += "AND P.FECHA_ENTREGA<" + _Sesion.Db.SQL.A_Fecha(Hasta, False) + " "

            Sql += _Sesion.Db.SQL.DimeFiltroSucesivo("E", "COD_ENVASE", Envase, False, False, ";")

            iSuma = _Sesion.Db.DimeValorCampos(Sql)

            If iSuma IsNot Nothing Then
                ' A SUM over no rows gives NULL, and that value is converted by A_Double.
                DimeTotalMovEnvases = _Sesion.Db.A_Double(iSuma(0))
                Exit Function
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class
End Namespace

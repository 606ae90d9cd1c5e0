' Code-behind handlers for a delivery-note editing form. They show a document's identifying data,
' print its packing list, open the printer setup, and list tariffs and past sale prices. They also
' save the document, load its lines into the grid, compute each line's amount and style the grid
' cells. Everything is keyed on the shared `_CodigoPedido` and reaches the database through
' `_core`. Grid cells are addressed by the form's column-index fields (`_ColPrecio`,
' `_ColTipoPrecio` and so on), so those must match the SELECT built in `RellenaLineas`. The usual
' path is: `BLineas` saves via `Grabar`, then `RellenaLineas` fills `StrGrLineas.DataGr` from the
' lines table, copies per-line values into `_lineas`, and hands over to `ComprobarColumnas`.
Imports Microsoft.VisualBasic.CallType
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports StrControles
Imports DevExpress.XtraEditors.Repository

Imports SL.DB
Imports SL.Tablas
Imports SW
Imports StrExtensiones.Extensiones
Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form

    Private Sub tSerie_Click(sender As Object, e As EventArgs) Handles TSerie.Click

        Try
            ' With no document code there is nothing to look up, so the handler returns silently.
            If _CodigoPedido = "" Then Exit Sub
            Dim Sql = "SELECT SIGES_CDDELEGA,SIGES_CDEJERCI,SIGES_CDSERIE,SIGES_CDNUMERO,REF_PED_CLIENTE,USUARIO,FECHA_CREA,TERCERO_INTERNO"
            Sql &= " FROM " & _core.Empresa.Docs.TablaAlbVCab
            Sql &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido)
            ' The `Ds(0)`..`Ds(7)` indices used below follow the column order of the SELECT above,
            ' so adding or reordering columns there means renumbering every index.
            Dim Ds = _core.dbE.DimeValorCampos(Sql)
            ' A Nothing result is treated as "no header row for this code", and the user is told
            ' which code was searched.
            If Ds Is Nothing Then
                MsgBox("DOCUMENTO NO ENCONTRADO " & _CodigoPedido)
                Exit Sub
            End If

            Dim msg = "ID=" & _CodigoPedido & vbCrLf
            msg &= "DELEGACION: " & Ds(0).ToString & vbCrLf
            msg &= "EJERCICIO:" & Ds(1).ToString & vbCrLf
            msg &= "SERIE: " & Ds(2).ToString & vbCrLf
            msg &= "NUMERO: " & Ds(3).ToString & vbCrLf
            msg &= "REF. DEL CLIENTE: " & Ds(4).ToString & vbCrLf
            If _EsRectificativo Then
                msg &= "** ES RECTIFICATICO **"
                msg &= "RECTIFICA A: " & _RectificaA
            End If
            msg &= "CREADO POR: '" & Ds(5).ToString & "'      " & Ds(6).ToString
            msg &= vbCrLf
            ' `Ds(7)` is `TERCERO_INTERNO`; it is appended only when the third-party type label
            ' reads "CI".
            If Me.LTipoTercero.Text = "CI" Then
                msg &= "PROVEEDOR INTERNO: '" & Ds(7).ToString & "'      "
            End If
            MsgBox(msg)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub ImprimirPesadasMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPesadasMenuItem.Click
        Try
            ' Prints the packing list for the current document code.
            _core.Empresa.Docs.AlbV.ImprimirPackingListPT(_CodigoPedido, False, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub ConfiguraciónDeImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguraciónDeImpresoraToolStripMenuItem.Click
        ' The printer dialog works directly on the form's `_PSetting` object.
        SW.Impresora.Mostrar(_PSetting)
    End Sub


    Private Sub MostrarTarifaMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarTarifaMenuItem.Click
        Try
            Dim tarifa As String = TTarifa.Text
            ' Reading the current row throws when the grid has no current cell; the Catch below
            ' turns that into an error message.
            Dim CodArticulo = StrGrLineas.DataGr.Item(_ColCodArticulo, StrGrLineas.DataGr.CurrentCell.RowIndex).Value.ToString
            If tarifa <> "" Then
                ' The tariff list is opened with a command string, e.g. tariff "T1" gives
                ' "INICIAR:TARIFAS:LISTA:T1".
                _core.Utilidades.IniciarStrTrazabilidad("INICIAR:TARIFAS:LISTA:" & tarifa)
            Else
                MsgBox("NO HAY TARIFA ASIGNADA")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub MostrarUltimosPreciosDelClienteMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarUltimosPreciosDelClienteMenuItem.Click
        Try
            Dim CodArticulo = StrGrLineas.DataGr.Item(_ColCodArticulo, StrGrLineas.DataGr.CurrentCell.RowIndex).Value.ToString
            ' The article code read from the grid is overwritten by the one the user picks in the
            ' article prompt, so the query filters on the chosen article.
            CodArticulo = _core.Empresa.Articulos.Preguntar("", False, "")
            ' Returns at most 300 rows, newest order date first, joining header and lines on
            ' `COD_PEDIDO` and restricted to the customer in `TTercero`.
            Dim sql = "SELECT TOP 300 C.FECHA_PEDIDO AS PEDIDO,C.FECHA_CIERRE AS ENTREGA,C.SIGES_CDNUMERO AS ALBARAN,L.PRECIO,C.DIVISA"
            sql &= " FROM " & _core.Empresa.Docs.TablaAlbVCab & " C," & _core.Empresa.Docs.TablaAlbVLin & " L"
            ' The customer code is quoted with the `SQL_EntreComillas` extension; the article code
            ' is quoted with `PonComillas`.
            sql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND C.COD_TERCERO=" & TTercero.Text.SQL_EntreComillas
            sql &= " AND COD_ARTICULO=" & _core.dbE.SQL.PonComillas(CodArticulo)
            sql &= " AND FECHA_CIERRE IS NOT NULL"   ' Solo los precios de los albaranes entregados
            sql &= " ORDER BY C.FECHA_PEDIDO DESC"
            Dim f = New FGrDatos
            Call f.MostrarLista(_core.dbE, sql, "Ultimos precios de " & CodArticulo, False, False, True, True, True, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MustrarUltimosPreciostodosMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarUltimosPreciostodosMenuItem.Click
        Try
            Dim CodArticulo = StrGrLineas.DataGr.Item(_ColCodArticulo, StrGrLineas.DataGr.CurrentCell.RowIndex).Value.ToString
            CodArticulo = _core.Empresa.Articulos.Preguntar("", False, "")
            ' Same query as the per-customer version but with no customer filter, so customer code
            ' and name are added to the output columns.
            Dim sql = "SELECT TOP 300 C.FECHA_PEDIDO AS PEDIDO,C.FECHA_CIERRE AS ENTREGA,C.SIGES_CDNUMERO AS ALBARAN,L.PRECIO,C.DIVISA,C.COD_TERCERO,C.NOMBRE_TERCERO"
            sql &= " FROM " & _core.Empresa.Docs.TablaAlbVCab & " C," & _core.Empresa.Docs.TablaAlbVLin & " L"
            sql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO"

            sql &= " AND COD_ARTICULO=" & _core.dbE.SQL.PonComillas(CodArticulo)
            sql &= " AND FECHA_CIERRE IS NOT NULL"   ' Solo los precios de los albaranes entregados
            sql &= " ORDER BY C.FECHA_PEDIDO DESC"
            Dim f = New FGrDatos
            Call f.MostrarLista(_core.dbE, sql, "Ultimos precios de " & CodArticulo, False, False, True, True, True, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BTotal_Click(sender As Object, e As EventArgs) Handles BTotal.Click
        ' The form is refilled only when the save reports success; after a failed save the fields
        ' keep what the user typed.
        If Grabar(False, True, True) Then
            Rellenar()
        End If
    End Sub
    Private Sub BLineas_Click(sender As Object, e As EventArgs) Handles BLineas.Click
        Try
            ' An empty tariff is filled from `_ClEvT.Tarifa` before saving, so the saved header
            ' carries a tariff.
            If TTarifa.Text = "" Then
                TTarifa.Text = _ClEvT.Tarifa
            End If
            If Grabar(True, True, True) Then
                ' The lines button is hidden and the grid shown only after a successful save; if
                ' `Grabar` fails the grid stays hidden.
                BLineas.Visible = False
                StrGrLineas.DataGr.Visible = True
                RellenaLineas()
                StrGrLineas.DataGr.Focus()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the gross amount of row `Fila` as quantity times unit price, returning False only when
    ''' an exception occurs. Por_Ud false uses Kg_Albarán and true uses Ud_Albarán: price 2.5 with
    ''' 12 kg and Por_Ud false gives "30.00". An empty price cell gives 0 × 0 = "0.00".
    ''' </summary>
    Private Function ColocaImporteLinea(Fila As Integer) As Boolean
        Dim ValorRet As Boolean = True
        Dim Cantidad As Double
        Try
            Dim PrecioUd As Double
            If StrGrLineas.DataGr.Item(_ColPrecio, Fila).Value Is Nothing Then
                PrecioUd = 0
                Cantidad = 0
            Else
                PrecioUd = StrGrLineas.DataGr.Item(_ColPrecio, Fila).Value.ToString.A_Double
                ' The Por_Ud cell is converted with `__A_Boolean` to choose which delivered
                ' quantity column multiplies the price.
                Dim PorUni As Boolean = SL.__DB.__A_Boolean(StrGrLineas.DataGr.Item(_ColTipoPrecio, Fila).Value)
                If PorUni = False Then
                    Cantidad = StrGrLineas.DataGr.Item(_ColKgAlbaran, Fila).Value.ToString.A_Double
                ElseIf PorUni = True Then
                    Cantidad = StrGrLineas.DataGr.Item(_ColUdAlbaran, Fila).Value.ToString.A_Double
                End If
            End If

            ' The amount is written as text rounded to two decimals with the current culture's
            ' decimal separator, e.g. 7.456 becomes "7.46".
            StrGrLineas.DataGr.Item(_ColImporteBruto, Fila).Value = Strings.Format(Cantidad * PrecioUd, "0.00")
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the document's lines into the grid and `_DsLineas`. It returns the result of
    ''' `ComprobarColumnas`, or False if the fill or anything else fails. `PrimeraVez` is True only
    ''' when the grid had no rows before this load.
    ''' </summary>
    Private Function RellenaLineas() As Boolean
        Dim PrimeraVez As Boolean
        Try
            If StrGrLineas.StrGr.RowCount = 0 Then
                PrimeraVez = True
            End If
            ' The aliases in this list become the column names read below ("Línea", "Código",
            ' "Ud_Albarán"...), so renaming an alias breaks those lookups.
            Dim Sql = "COD_PEDIDO,SIGES_NMLINEA AS Línea,UDS AS Ud_Pedido,PESO AS Kg_Pedido"
            sql &= ",COD_ARTICULO AS Código,CONCEPTO AS Concepto,DESCRIPCION AS Descripcion"
            sql &= ",ESTADO AS Estado,PRECIO AS Precio,UD_REAL AS Ud_Albarán,KG_REAL AS Kg_Albarán"
            sql &= ",IMPORTE AS Importe,TIPO_PRECIO AS Por_Ud,CodIva AS CodIva,PORC_IVA AS PorcIva"
            sql &= ",PORC_RECARGO as PorcRE"
            sql &= ",DESC1 AS PorcDesc1,DESC2 AS PorcDesc2,DESC3 AS PorcDesc3,DESC4 AS PorcDesc4,DESC5 AS PorcDesc5"
            sql &= ",Lote,UdSonCalculadas,kgSonCalculados,Orden"
            sql &= ",UD_INI UdPedidoIni,KG_INI kgPedidoIni"
            Dim SqlLineas = "SELECT " & sql & " FROM " & _core.Empresa.Docs.TablaAlbVLin
            SqlLineas &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido)
            ' Lines appear in their stored `Orden` first and line number second, so manually
            ' reordered lines keep their position.
            SqlLineas &= " ORDER BY Orden,SIGES_NMLINEA"
            If _core.dbE.DataGr_RellenaLista(StrGrLineas.DataGr, _DsLineas, SqlLineas) Then
                Dim NLineas = _DsLineas.Tables(0).Rows.Count
                ' ReDim without Preserve discards any previous `_lineas` content before the loop
                ' copies each row's line number, article and delivered units and kg.
                ReDim _lineas(NLineas)
                For linea = 0 To NLineas - 1
                    _lineas(linea).Linea = A_Integer_O(_DsLineas.Tables(0).Rows(linea).Item("Línea"))
                    _lineas(linea).CodArticulo = _DsLineas.Tables(0).Rows(linea).Item("Código").ToString
                    _lineas(linea).UdAlbV = A_Double_O(_DsLineas.Tables(0).Rows(linea).Item("Ud_Albarán"))
                    _lineas(linea).kgAlbV = A_Double_O(_DsLineas.Tables(0).Rows(linea).Item("kg_Albarán"))
                Next
                Return ComprobarColumnas(PrimeraVez)
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function


#Region "Colores"
    ''' <summary>
    ''' Styles each grid row by pricing mode. The quantity column that drives the amount (kg for
    ''' per-kg lines, units for per-unit lines) gets `TTercero`'s font and a light-blue background.
    ''' The other quantity column gets `TCentro`'s font and gray text. Returns False only when the
    ''' grid object is missing.
    ''' </summary>
    Private Function ColocarColoresGrid() As Boolean

        Dim ValorRet As Boolean = True
        If StrGrLineas.DataGr Is Nothing Then Return False
        Dim tot = StrGrLineas.DataGr.Rows.Count
        For linea = 0 To tot - 1
            Dim PorUnidad = SL.__DB.__A_Boolean(StrGrLineas.DataGr.Item(_ColTipoPrecio, linea).Value)
            Dim UDCalculado As Boolean
            Dim kgCalculado As Boolean
            If PorUnidad = False Then
                StrGrLineas.DataGr.Item(_ColUdAlbaran, linea).Style.Font = TCentro.Font
                StrGrLineas.DataGr.Item(_ColUdAlbaran, linea).Style.ForeColor = Color.Gray

                StrGrLineas.DataGr.Item(_ColKgAlbaran, linea).Style.Font = TTercero.Font
                StrGrLineas.DataGr.Item(_ColKgAlbaran, linea).Style.BackColor = Color.LightBlue
            ElseIf PorUnidad = True Then
                StrGrLineas.DataGr.Item(_ColUdAlbaran, linea).Style.Font = TTercero.Font
                StrGrLineas.DataGr.Item(_ColUdAlbaran, linea).Style.BackColor = Color.LightBlue

                StrGrLineas.DataGr.Item(_ColKgAlbaran, linea).Style.Font = TCentro.Font
                StrGrLineas.DataGr.Item(_ColKgAlbaran, linea).Style.ForeColor = Color.Gray
            End If
            ' The `UdSonCalculadas` and `kgSonCalculados` flags mark ordered quantities that were
            ' calculated; those cells are shown in gray with `TCentro`'s font.
            UDCalculado = SL.__DB.__A_Boolean(StrGrLineas.DataGr.Item(_ColUdSonCalculadas, linea).Value)
            kgCalculado = SL.__DB.__A_Boolean(StrGrLineas.DataGr.Item(_ColKgSonCalculados, linea).Value)

            If UDCalculado = True Then
                StrGrLineas.DataGr.Item(_ColUdPedido, linea).Style.Font = TCentro.Font
                StrGrLineas.DataGr.Item(_ColUdPedido, linea).Style.ForeColor = Color.Gray

            Else
                StrGrLineas.DataGr.Item(_ColUdPedido, linea).Style.Font = TTercero.Font

            End If
            If kgCalculado = True Then
                StrGrLineas.DataGr.Item(_ColKgPedido, linea).Style.Font = TCentro.Font
                StrGrLineas.DataGr.Item(_ColKgPedido, linea).Style.ForeColor = Color.Gray
            Else
                StrGrLineas.DataGr.Item(_ColKgPedido, linea).Style.Font = TTercero.Font

            End If
        Next
        Return True
    End Function

#End Region
End Class

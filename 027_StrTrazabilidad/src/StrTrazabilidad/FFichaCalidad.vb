Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports NorsaNia
Imports StrTrazabilidad.StrT
Imports SW
Imports DorraLor
Imports StrExtensiones
Imports StrLib

Namespace StrTrazabilidad
Public Class FFichaCalidad
    ''' <summary>
    ''' Sheet code found by MostrarAlbC; RellenaLV uses it to load the template concepts when
    ''' nothing has been saved yet.
    ''' </summary>
    Dim _Ficha As String
    Dim _CodPedidoCompra As String
    ''' <summary>
    ''' Delivery-note line number; 0 means the sheet covers the whole note rather than one article
    ''' line.
    ''' </summary>
    Dim _Linea As Integer
    Dim _CodArticulo As String
    Dim _rellenando As Boolean 'Para que no se actualice el grid al rellenar
    Dim _Eventos As SW.Form.__Eventos
    ''' <summary>
    ''' Created on the first RellenaLV call; the grid handlers and FormClosing use it afterwards.
    ''' </summary>
    Dim _StrGrid As XtraGridManager


    ''' <summary>
    ''' Returns True only when a sheet code was found and the dialog was shown; with no sheet, or on
    ''' an exception, nothing is shown and the result is False.
    ''' </summary>
    Public Function MostrarAlbC(ByVal CodPedido As String, ByVal Linea As Integer) As Boolean
        Try
            'EN VEZ DE USAR LA FICHA DE CALIDAD DEL PROVEEDOR,USAMOS LA DEL ARTICULO

            Dim Ficha As String = ""
            If Linea = 0 Then
                _CodArticulo = ""
                Dim Proveedor As String = StrT.Doc.AlbC.DimeValorCampo(CodPedido, "COD_TERCERO")
                If Proveedor <> "" Then
                    Ficha = StrT.Datos.Terceros.DimeDato(Proveedor, "ALBC_FICHA_CALIDAD")
                End If
            Else
                Dim Sql As String = "SELECT COD_ARTICULO FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) & " AND NUM_LINEA=" & Linea
                Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If Not Datos Is Nothing Then
                    _CodArticulo = Datos(0).ToString
                    Ficha = _ST.Core.Empresa.Articulos.ValorCampo(_CodArticulo, "ALBC_FICHA_CALIDAD", False).ToString
                    ' Falls back to the article family's sheet when the article has none, so a
                    ' family sheet applies to every article in it that has no sheet of its own.
                    If Ficha = "" Then
                        Dim Familia As String = _ST.Core.Empresa.Articulos.ValorCampo(_CodArticulo, "FAMILIA", False).ToString
                        If Familia <> "" Then
                            Ficha = _ST.Core.Empresa.Familias.ValorCampo_s(Familia, "ALBC_FICHA_CALIDAD", False)
                        End If
                    End If
                End If
            End If

            If Ficha <> "" Then
                _Ficha = Ficha
                Me.Text = Ficha
                _CodPedidoCompra = CodPedido
                LAlbaran.Text = _CodPedidoCompra
                _Linea = Linea
                LLinea.Text = _Linea.ToString
                LCodArticulo.Text = _CodArticulo
                If _CodArticulo <> "" Then
                    LArticuloNombre.Text = _ST.Core.Empresa.Articulos.DimeNombre(_CodArticulo)
                End If
                RellenaLV()
                ' Modal, so the method returns only after the form closes.
                Me.ShowDialog()
                Return True
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        Return False
    End Function

    Private Sub FFichaCalidad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Empties the grid list when the form closes, so a later MostrarAlbC call on the same
            ' instance fills it from scratch.
            _StrGrid.VaciarLista()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FFichaCalidad_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _Eventos = New SW.Form.__Eventos
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub



    Private Sub BFinalizar_Click(sender As Object, e As EventArgs) Handles BFinalizar.Click
        Try
            If GrabarDatos() Then Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every obligatory value is present and every insert succeeds; on an
    ''' exception it falls through to the Boolean default, False.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Dim si As Boolean = True
        Try
            'Comprueba valores obligatorios
            Grabar(_StrGrid.GridV.FocusedRowHandle)
            For I = 0 To _StrGrid.GridV.RowCount - 1
                Dim Row As DataRow = _StrGrid.GridV.GetDataRow(I)
                If Not Row Is Nothing Then
                    'SI ESTA OBLIGATORIO NO PUEDE ESTAR VACIO EL VALOR
                    Select Case Row(2).ToString.ToUpper
                        Case "TRUE", "T", "1", "VERDADERO", "SI", "S"
                            If Row(3).ToString = "" Then
                                MsgBox("DEBE INTRODUCIR EL VALOR OBLIGATORIO DE " & Row(0).ToString)
                                Return False
                            End If
                    End Select

                End If
            Next
            If _CodPedidoCompra <> "" Then
                ' Existing results for this note and line are deleted, then one row is inserted
                ' per grid row, so saving twice does not duplicate concepts.
                Dim Sql As String = "DELETE FROM TB_CALIDAD_ALBC WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra) & " AND NUM_LINEA=" & _Linea
                _Sesion.Db.EjecutarSql(Sql, False)
                For I = 0 To _StrGrid.GridV.RowCount - 1
                    Dim Row As DataRow = _StrGrid.GridV.GetDataRow(I)
                    If Not Row Is Nothing Then
                        Sql = "INSERT INTO TB_CALIDAD_ALBC () VALUES ()"
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", _CodPedidoCompra, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUM_LINEA", _Linea.ToString, False)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", Row(0).ToString, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", _CodArticulo, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VALOR", Row(3).ToString, True)
                        ' APTO is always written: 0 when column 4 converts to False, otherwise 1,
                        ' because si is always True.
                        Dim IApto As Boolean = Row(4).ToString.A_Boolean()
                        If Not IApto Then
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "APTO", "0", False)
                        Else
                            If IApto = si Then
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "APTO", "1", False)
                            End If
                        End If
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UDS", _Sesion.Db.SQL.A_Numero(Row(5).ToString.A_Double), False)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KGS", _Sesion.Db.SQL.A_Numero(Row(6).ToString.A_Double), False)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OBSERVACION", Row(7).ToString, True)
                        ' A failed insert shows a message and the method returns False, so the
                        ' form stays open and the sheet can be saved again.
                        If _Sesion.Db.EjecutarSql(Sql, False) = 0 Then
                            MsgBox("Error grabando linea")
                            Return False
                        End If

                    End If
                Next

            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Two sources: saved results for this note and line when any exist, otherwise the template
    ''' concepts of _Ficha with blank values. Both give the same eight columns in the same order.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            If _StrGrid Is Nothing Then
                _StrGrid = New XtraGridManager(GridControl1, _Sesion.Db, "StrT_FichaCalidad", "", "")
                ' The item order fixes the indices used elsewhere: 0 blank, 1 SI, 2 NO.
                CoApto.Items.Add("")
                CoApto.Items.Add("SI")
                CoApto.Items.Add("NO")
            End If
            Dim Sql As String = ""
            ' Any saved row for this note and line makes the saved results win over the template,
            ' even if the template has changed since.
            If _Sesion.Db.DimeValorCampo("SELECT * FROM TB_CALIDAD_ALBC WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra) & " AND NUM_LINEA=" & _Linea) <> "" Then
                Sql = "SELECT C.CONCEPTO,D.DESCRIPCION,CAST('1' AS BIT) AS OBLIGATORIO,C.VALOR,C.APTO,C.UDS,C.KGS,C.OBSERVACION"
                Sql += " FROM TB_CALIDAD_ALBC C,TB_CALIDAD_CONC D"
                Sql += " WHERE C.CONCEPTO=D.CONCEPTO AND C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra)
                Sql += " AND C.NUM_LINEA=" & _Linea
                Sql += " ORDER BY C.CONCEPTO"
            Else
                Sql = "SELECT L.CONCEPTO,D.DESCRIPCION,L.OBLIGATORIO,'' AS VALOR,CAST(NULL AS BIT) AS APTO,NULL AS UDS,NULL AS KGS,'' AS OBSERVACION"
                Sql += " FROM TB_CALIDAD_LIN L,TB_CALIDAD_CONC D"
                Sql += " WHERE L.CONCEPTO=D.CONCEPTO"
                Sql += " AND L.CODIGO=" & _Sesion.Db.SQL.PonComillas(_Ficha)
                Sql += " ORDER BY L.ORDEN,L.CONCEPTO"
            End If
            _StrGrid.RellenaLista(Sql)

            'Modificar datos de la linea actual

            RellenarDatosLinea()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Copies the focused row into the panel editors. _rellenando stays set until Finally, so combo
    ''' events raised while loading cannot write half-loaded editor values back into the grid.
    ''' </summary>
    Private Function RellenarDatosLinea() As Boolean
        Try
            _rellenando = True
            Dim Row As DataRow = _StrGrid.GridV.GetFocusedDataRow
            If Row Is Nothing Then
                GrDatos.Visible = False
            Else
                GrDatos.Visible = True
                Dim Concep As String = Row(0).ToString
                LConcepto.Text = Concep
                LDescripcion.Text = Row(1).ToString
                LObligatorio.Text = Row(2).ToString
                ' The value combo is refilled for each concept, and the stored text is set only
                ' when it is not empty, so a blank row shows the refreshed list with no value set.
                StrT.Datos.FichasCalidad.RellenaComboValores(CoValor, Concep)
                If Row(3).ToString <> "" Then CoValor.Text = Row(3).ToString
                ' A null APTO reads as "" and shows blank. A bit False reads as "False" and falls
                ' into Case Else, giving NO.
                Select Case Row(4).ToString.ToUpper.Trim
                    Case "TRUE", "1", "SI", "S", "VERDADERO", "V"
                        CoApto.SelectedIndex = 1
                    Case ""
                        CoApto.SelectedIndex = 0
                    Case Else
                        CoApto.SelectedIndex = 2
                End Select

                TUds.Text = Row(5).ToString
                TKgs.Text = Row(6).ToString
                TObservacion.Text = Row(7).ToString
            End If
        Catch
        Finally
            _rellenando = False
        End Try
    End Function

    ''' <summary>
    ''' Writes the editors into the row at rowHandle. Negative handles, meaning no data row, are
    ''' ignored and give False.
    ''' </summary>
    Private Function Grabar(rowHandle As Integer) As Boolean
        Try
            If _rellenando Then Return False
            If rowHandle >= 0 Then
                _StrGrid.GridV.SetRowCellValue(rowHandle, _StrGrid.GridV.Columns(3), CoValor.Text)
                ' A blank Apto is stored as DBNull, so "not judged" stays distinct from NO.
                _StrGrid.GridV.SetRowCellValue(rowHandle, _StrGrid.GridV.Columns(4), If(CoApto.Text = "", CObj(DBNull.Value), CObj(CoApto.Text.A_Boolean)))
                _StrGrid.GridV.SetRowCellValue(rowHandle, _StrGrid.GridV.Columns(5), TUds.Text.A_Double)
                _StrGrid.GridV.SetRowCellValue(rowHandle, _StrGrid.GridV.Columns(6), TKgs.Text.A_Double)
                _StrGrid.GridV.SetRowCellValue(rowHandle, _StrGrid.GridV.Columns(7), TObservacion.Text)
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Only updates the grid row; nothing reaches the database until BFinalizar.
    ''' </summary>
    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        Grabar(_StrGrid.GridV.FocusedRowHandle)
    End Sub

    Private Sub CoValor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoValor.SelectedIndexChanged
        Try
            CoApto.Enabled = True
            Dim Val As String = CoValor.Text
            ' Values whose text contains the "(OK)   " or "(KO)   " prefix decide Apto on their
            ' own, SI or NO, and lock the combo. Any other value unlocks it.
            If InStr(Val, "(OK)   ") > 0 Then
                CoApto.SelectedIndex = 1
                CoApto.Enabled = False
            End If
            If InStr(Val, "(KO)   ") > 0 Then
                CoApto.SelectedIndex = 2
                CoApto.Enabled = False
            End If
            ' While the panel is loading, this call returns at once because _rellenando is set.
            Grabar(_StrGrid.GridV.FocusedRowHandle)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills only rows whose value is still empty. For each one the row is focused, which runs
    ''' FocusedRowChanged and loads it into the panel, and then the concept's default is looked up
    ''' in the value combo.
    ''' </summary>
    Private Sub BAplicarValorDefecto_Click(sender As Object, e As EventArgs) Handles BAplicarValorDefecto.Click
        Try
            Dim NReg As Integer = 0
            For I = 0 To _StrGrid.GridV.RowCount - 1
                Dim Row As DataRow = _StrGrid.GridV.GetDataRow(I)
                Dim Valor As String = Row(3).ToString
                If Valor = "" Then
                    _StrGrid.GridV.ClearSelection()
                    _StrGrid.GridV.FocusedRowHandle = I
                    _StrGrid.GridV.SelectRow(I)
                    Dim Concep As String = Row(0).ToString
                    Dim Defecto As String = StrT.Datos.FichasCalidad.ValorDefecto(Concep)
                    If Defecto <> "" Then
                        ' The OK-prefixed entry is tried first, so when both exist the default
                        ' counts as OK. A default missing from the combo leaves the row untouched
                        ' and uncounted.
                        If SW.Form.Control.Combo.Situar(CoValor, "(OK)   " & Defecto) OrElse SW.Form.Control.Combo.Situar(CoValor, "(KO)   " & Defecto) Then
                            NReg += 1
                            Grabar(I)
                        End If
                    End If
                End If
            Next
            ' NReg counts only rows where a default entry was found in the combo.
            DarMensaje(NReg & " registros actualizados")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the editors are saved into the previous row before the new row overwrites
    ''' them. Swapping these two calls would drop the last edit.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Try
            Grabar(e.PrevFocusedRowHandle)
            RellenarDatosLinea()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click
    End Sub
End Class
End Namespace

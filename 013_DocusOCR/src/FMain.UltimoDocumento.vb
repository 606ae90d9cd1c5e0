' Handles the form's last-document panel, the typed document total, the document-type menu and the
' log of processed documents, and sends edit requests to `_nexusSession.StrNax`. Typing a total
' into `TTotal` either runs a one-letter command or back-computes a pre-tax price for the first
' grid row, and that step also decides which discount columns are shown. `PonPrecioCompra` later
' fills discounts only into those visible columns, so it depends on that earlier step. The log
' toolbar buttons and the panel buttons share one rule: types FC and FV enable the entry and
' portfolio views. Errors are mostly shown through `SW.Util.MostrarError` or swallowed, so
' handlers do not propagate exceptions.
Imports SL.Str
Imports PelvoTra
Imports DocusOCR.BD
Imports ZalmeLix
Imports SW.Form.Control
Imports StrControles.Controles
Imports StrExtensiones
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears `TTotal` and puts the cursor in the search column of the first grid row. Clearing the
    ''' text fires `TTotal_TextChanged` again with an empty string, which lands in its numeric
    ''' branch and blanks `LTotal`. Returns True when the steps finish and the default False if an
    ''' exception is swallowed.
    ''' </summary>
    Private Function DefinirLineas() As Boolean
        Try
            TTotal.Text = ""
            StrGrLineas.Focus()
            ' Selecting the cell fails when the grid has no rows; that failure is swallowed so
            ' focus still moves to the grid.
            Try
                StrGrLineas.StrGr.CurrentCell = StrGrLineas.StrGr.Item(_ColBuscar, 0)
            Catch ex As Exception
            End Try
            Return True
        Catch ex As Exception
        End Try
    End Function
    Private Sub TTotal_KeyDown(sender As Object, e As KeyEventArgs) Handles TTotal.KeyDown
        Try
            If TTotal.Text = "" Then
                ' Enter in an empty total box starts line entry, the same as typing "L".
                If e.KeyCode = Keys.Enter Then DefinirLineas()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TTotal_Leave(sender As Object, e As EventArgs) Handles TTotal.Leave
        Try
            ' Both hint labels are hidden on leaving the box. `TTotal_TextChanged` also hides them
            ' once any text is typed.
            LInfoT1.Visible = False
            LInfoT2.Visible = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TTotal_TextChanged(sender As Object, e As EventArgs) Handles TTotal.TextChanged
        Try
            ' With no supplier loaded the total is ignored and `LTotal` is blanked, so no commands
            ' or price calculations run.
            If LProveedor.Text = "" Then
                LTotal.Text = ""
                Exit Sub
            End If
            If TTotal.Text <> "" Then
                LInfoT1.Visible = False
                LInfoT2.Visible = False
            End If
            ' A single letter acts as a command instead of an amount. The comparison is made on
            ' the upper-cased text, so lower-case "l" and "u" work too.
            Select Case TTotal.Text.ToUpper
                Case "L"
                    DefinirLineas()
                Case "U"
                    ' Clearing the box re-enters this handler with empty text before
                    ' `PonLineasUltimoDoc` runs; that nested call only blanks `LTotal` and
                    ' restarts the timer.
                    TTotal.Text = ""
                    PonLineasUltimoDoc()
                    StrGrLineas.Focus()
                    Try
                        ' After the last document's lines are loaded, the cursor goes to the
                        ' quantity of the first row, ready for editing.
                        StrGrLineas.StrGr.CurrentCell = StrGrLineas.StrGr.Item(_ColCantidad, 0)
                    Catch ex As Exception
                    End Try
                Case Else
                    Dim Texto As String = TTotal.Text
                    ' `InterpretaNumero` receives the typed text and may rewrite it before
                    ' `IsNumeric` tests it; the result is parsed with `A_Double`.
                    InterpretaNumero(Texto)
                    If IsNumeric(Texto) Then
                        Dim TotalDoc As Double = Texto.A_Double
                        LTotal.Text = Format(TotalDoc, "#,###,###,##0.00####")
                        ' The back-calculation needs a first row. VAT and discounts are read only
                        ' from row 0, and the other rows are left untouched.
                        If StrGrLineas.StrGr.RowCount > 0 Then
                            Dim PctIva As Double = 0
                            Dim DA As Double = 0
                            Dim DB As Double = 0
                            Dim DC As Double = 0
                            Dim DD As Double = 0
                            Dim BaseDocumento As Double
                            Dim Base0 As Double
                            ' When the VAT cell is empty, VAT and all four discounts stay 0. The
                            ' base then equals the total, and every discount column plus the base
                            ' column are hidden.
                            If StrGrLineas.StrGr.Rows(0).Cells(_ColPorcIva).Value IsNot Nothing Then
                                PctIva = StrGrLineas.StrGr.Rows(0).Cells(_ColPorcIva).Value.ToString.A_Double
                                DA = StrGrLineas.StrGr.Rows(0).Cells(_ColDto1).Value.ToString.A_Double
                                DB = StrGrLineas.StrGr.Rows(0).Cells(_ColDto2).Value.ToString.A_Double
                                DC = StrGrLineas.StrGr.Rows(0).Cells(_ColDto3).Value.ToString.A_Double
                                DD = StrGrLineas.StrGr.Rows(0).Cells(_ColDto4).Value.ToString.A_Double
                            End If
                            ' Tax is removed first and rounded to cents. For example, a total of
                            ' 121 with 21 % VAT gives 121 / 1.21 = 100.00.
                            Base0 = Format((TotalDoc / (1 + PctIva / 100)), "0.00").A_Double
                            BaseDocumento = Base0
                            ' Each non-zero discount is undone by dividing by (1 − d/100), working
                            ' from the fourth discount back to the first. For example, 100.00 with
                            ' discount 4 at 10 gives 111.111… The column of each non-zero discount
                            ' is shown and each zero one is hidden.
                            If DD <> 0 Then
                                BaseDocumento = BaseDocumento / (1 - DD / 100)
                                StrGrLineas.StrGr.Columns(_ColDto4).Visible = True
                            Else
                                StrGrLineas.StrGr.Columns(_ColDto4).Visible = False
                            End If
                            If DC <> 0 Then
                                BaseDocumento = BaseDocumento / (1 - DC / 100)
                                StrGrLineas.StrGr.Columns(_ColDto3).Visible = True
                            Else
                                StrGrLineas.StrGr.Columns(_ColDto3).Visible = False
                            End If
                            If DB <> 0 Then
                                BaseDocumento = BaseDocumento / (1 - DB / 100)
                                StrGrLineas.StrGr.Columns(_ColDto2).Visible = True
                            Else
                                StrGrLineas.StrGr.Columns(_ColDto2).Visible = False
                            End If
                            If DA <> 0 Then
                                BaseDocumento = BaseDocumento / (1 - DA / 100)
                                StrGrLineas.StrGr.Columns(_ColDto1).Visible = True
                            Else
                                StrGrLineas.StrGr.Columns(_ColDto1).Visible = False
                            End If
                            ' The base column is shown only when at least one discount applies,
                            ' because otherwise the base equals the price.
                            If DA = 0 And DB = 0 And DC = 0 And DD = 0 Then
                                StrGrLineas.StrGr.Columns(_ColBase).Visible = False
                            Else
                                StrGrLineas.StrGr.Columns(_ColBase).Visible = True
                            End If
                            ' Only the final gross price is rounded to cents, so 111.111… becomes
                            ' 111.11. Intermediate divisions keep full precision.
                            BaseDocumento = Format(BaseDocumento, "0.00").A_Double
                            ' The computed gross price goes into row 0 with quantity 1, so that
                            ' row alone reproduces the typed total.
                            StrGrLineas.StrGr.Rows(0).Cells(_ColPrecio).Value = BaseDocumento
                            StrGrLineas.StrGr.Rows(0).Cells(_ColCantidad).Value = 1
                        End If
                    Else
                        LTotal.Text = ""
                    End If
                    ' `LanzaTimer` is called for every non-command input, including empty or
                    ' non-numeric text.
                    LanzaTimer(TTotal)
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub LIdNexus_TextChanged(sender As Object, e As EventArgs) Handles LIdNexus.TextChanged
        Try
            ' The open button is enabled only when the label parses to a non-zero id. Blank or
            ' non-numeric text gives 0 through `A_Double` and disables it.
            Dim IdDoc As Double = LIdNexus.Text.A_Double
            If IdDoc <> 0 Then
                BAbrirDoc.Enabled = True
            Else
                BAbrirDoc.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the last saved document by the id in `LIdNexus`, choosing the editor from `LTipoDoc`.
    ''' Only FC and AC are handled. An id of 0, any other type, or an exception returns the default
    ''' False.
    ''' </summary>
    Private Function AbrirUltimoDocumento() As Boolean
        Try
            Dim IdDoc As Integer = LIdNexus.Text.A_Integer
            If IdDoc = 0 Then Exit Function
            Select Case LTipoDoc.Text
                Case "FC"
                    Return _nexusSession.StrNax.FraNexusEditar(IdDoc, True, _nexusSession.CFG_EsContable)
                Case "AC"
                    Return _nexusSession.StrNax.AlbNexusEditar(IdDoc, True)
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub AbrirEnNexusMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirEnNexusMenuItem.Click
        Try
            ' Each of these three option handlers copies the item's current check state into the
            ' matching user setting.
            My.Settings.AbrirEnNexusAlGrabar = AbrirEnNexusMenuItem.Checked
        Catch ex As Exception
        End Try
    End Sub
    Private Sub VerAsientoMenuItem_Click(sender As Object, e As EventArgs) Handles VerAsientoMenuItem.Click
        Try
            My.Settings.VerAsiento = VerAsientoMenuItem.Checked
        Catch ex As Exception
        End Try
    End Sub
    Private Sub VerCarteraMenuItem_Click(sender As Object, e As EventArgs) Handles VerCarteraMenuItem.Click
        Try
            My.Settings.VerCartera = VerCarteraMenuItem.Checked
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LTipoDoc_TextChanged(sender As Object, e As EventArgs) Handles LTipoDoc.TextChanged
        Try
            Dim HayAsiento As Boolean = False
            ' Only FC and FV documents have a journal entry and a portfolio record. For those
            ' types the two view buttons and the internal-number label pair are shown, and for
            ' every other type they are hidden.
            Select Case LTipoDoc.Text
                Case "FC", "FV"
                    HayAsiento = True
            End Select
            BVerAsiento.Visible = HayAsiento
            BVerCartera.Visible = HayAsiento
            LNumInterno.Visible = HayAsiento
            LLNumInterno.Visible = HayAsiento
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function VerAsiento() As Boolean
        Try
            ' The button state acts as a guard, so calling this while the button is hidden or
            ' disabled does nothing. Errors are shown to the user and return False.
            If BVerAsiento.Visible And BVerAsiento.Enabled Then
                ' An internal number of 0, or text that does not parse, leaves the function
                ' returning False without opening anything.
                Dim NumInterno As Integer = LNumInterno.Text.A_Integer
                If NumInterno <> 0 Then
                    Return _nexusSession.StrNax.AsientoNexusEditar(NumInterno)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Visible and enabled buttons act as the guard, as in `VerAsiento`. The document id is first
    ''' turned into a portfolio id through `FraDimeIdCartera`, and that record is then opened. An id
    ''' of 0 returns False.
    ''' </summary>
    Private Function VerCartera() As Boolean
        Try
            If BVerCartera.Visible And BVerCartera.Enabled Then
                Dim idGastonom As Double = LIdNexus.Text.A_Double
                If idGastonom <> 0 Then
                    Dim IdCartera As Decimal = _nexusSession.StrNax.FraDimeIdCartera(idGastonom, True)
                    Return _nexusSession.StrNax.CarteraNexusEditar(IdCartera)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TFechaPago_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaPago.KeyDown
        ' Arrow keys in the payment-date box are passed to `UsarFlechasParaFecha` together with
        ' the key code.
        UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    Private Sub TFechaPago_TextChanged(sender As Object, e As EventArgs) Handles TFechaPago.TextChanged
        ' Every edit is checked against `My.Settings.ForzarEjercicio`, with the result reported in
        ' `LFechaPago`.
        ValidarFecha(TFechaPago, LFechaPago, My.Settings.ForzarEjercicio, True)
        ' An emptied box gets the default window colour back, overriding any colour left by
        ' validation.
        If TFechaPago.Text = "" Then TFechaPago.BackColor = Color.FromKnownColor(KnownColor.Window)
    End Sub
    ''' <summary>
    ''' The three type items behave like radio buttons: each click checks one item and clears the
    ''' other two. The payment group is visible only for invoices, and `Invalidate` makes
    ''' `PictDoc_Paint` redraw the banner with the new type.
    ''' </summary>
    Private Sub FACTURAMenuItem_Click(sender As Object, e As EventArgs) Handles FACTURAMenuItem.Click
        Try
            GrDatosDocumento.Text = "Datos de la factura de compra"
            OfertaMenuItem.Checked = False
            FACTURAMenuItem.Checked = True
            ALBARANMenuItem.Checked = False
            GrPago.Visible = FACTURAMenuItem.Checked
            PictDoc.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ALBARANMenuItem_Click(sender As Object, e As EventArgs) Handles ALBARANMenuItem.Click
        Try
            GrDatosDocumento.Text = "Datos del albarán de compra"
            OfertaMenuItem.Checked = False
            ALBARANMenuItem.Checked = True
            FACTURAMenuItem.Checked = False
            GrPago.Visible = FACTURAMenuItem.Checked
            PictDoc.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub OfertaMenuItem_Click(sender As Object, e As EventArgs) Handles OfertaMenuItem.Click
        Try
            GrDatosDocumento.Text = "Datos del oferta de compra"
            OfertaMenuItem.Checked = True
            ALBARANMenuItem.Checked = False
            FACTURAMenuItem.Checked = False
            GrPago.Visible = FACTURAMenuItem.Checked
            PictDoc.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reconnects the session to its configured company and returns True only when
    ''' `ConectarEmpresa` succeeds. A missing session, a failed connection or an exception returns
    ''' False.
    ''' </summary>
    Private Function ReconectarNax() As Boolean
        Try
            If _nexusSession IsNot Nothing Then
                ' The status label shows progress while connecting. `ColocarEstado` in the
                ' `Finally` block runs on every path, including exceptions, so the status is
                ' always refreshed.
                NaxConnectionLabel.Text = "Conectando......."
                If _nexusSession.ConectarEmpresa(_nexusSession.CFG_Empresa, False) Then
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        Finally
            ColocarEstado()
        End Try
    End Function
    ''' <summary>
    ''' Clicking the connection status label has the same effect as the menu command.
    ''' </summary>
    Private Sub ConectarNaxMenuItem_Click(sender As Object, e As EventArgs) Handles NaxConnectionLabel.Click, ConectarNaxMenuItem.Click
        ReconectarNax()
    End Sub
    Private Sub PictDoc_MouseDown(sender As Object, e As MouseEventArgs) Handles PictDoc.MouseDown
        ' A mouse press on the banner opens the document-type menu at the pointer position. The
        ' handler itself does not check which button was pressed.
        __PopUp(PictDoc, TipoDocMenuItem, e.X, e.Y)
    End Sub
    Private Sub PictDoc_Paint(sender As Object, e As PaintEventArgs) Handles PictDoc.Paint
        Try
            Dim R As New RectangleF(0, 0, PictDoc.Width, PictDoc.Height)
            Dim Texto As String = ""
            ' The banner word follows the checked type item. With none checked, the gradient is
            ' drawn with empty text.
            If FACTURAMenuItem.Checked Then
                Texto = "FACTURAS"
            ElseIf ALBARANMenuItem.Checked Then
                Texto = "ALBARANES"
            ElseIf OfertaMenuItem.Checked Then
                Texto = "OFERTAS"
            End If
            SL.Dibujo.RellenaEfectoGradiente(e.Graphics, R,
                                             Color.NavajoWhite, Color.Orange, LinearGradientMode.Vertical,
                                             Texto, R.Width - 50, 30, Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Draws text top-to-bottom by setting `DirectionVertical` on the format passed to
    ''' `DrawString`. Any exception is swallowed.
    ''' </summary>
    Public Sub DibujarTextoVertical(Superficie As Graphics, Texto As String, Brocha As Brush, Fuente As Font, X As Single, Y As Single)
        Try
            Dim T As New StringFormat
            T.FormatFlags = StringFormatFlags.DirectionVertical
            Superficie.DrawString(Texto, Fuente, Brocha, X, Y, T)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AyudaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaToolStripMenuItem.Click
        Try
            Dim Fichero As String
            ' The help file is looked for in the application's own folder. When it is missing, its
            ' full path is shown to the user.
            Fichero = My.Application.Info.DirectoryPath & "\DocusOCR.pdf"
            If System.IO.File.Exists(Fichero) Then
                Dim p As New System.Diagnostics.Process
                p.StartInfo.FileName = Fichero
                p.StartInfo.Arguments = ""
                p.Start()
            Else
                MsgBox("Archivo no encontrado:" & vbCrLf & Fichero)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_VerDoc_Click(sender As Object, e As EventArgs) Handles TSB_VerDoc.Click
        Try
            Dim Empresa As String = ""
            Dim TipoDoc As String = ""
            Dim idDoc As Integer = 0
            Dim NumInterno As Integer = 0
            ' `DimeDoc` supplies the selected log row. Editing is allowed only when that row's
            ' company equals the company of the current session, and the editor is chosen from the
            ' four purchase types OC, PC, FC and AC.
            If DimeDoc(Empresa, TipoDoc, idDoc, NumInterno) Then
                If Empresa <> "" Then
                    If Empresa = _nexusSession.CFG_Empresa Then
                        Select Case TipoDoc
                            Case "OC"
                                _nexusSession.StrNax.OfeNexusEditar(idDoc, True)
                            Case "PC"
                                _nexusSession.StrNax.PedNexusEditar(idDoc, True)
                            Case "FC"
                                _nexusSession.StrNax.FraNexusEditar(idDoc, True, _nexusSession.CFG_EsContable)
                            Case "AC"
                                _nexusSession.StrNax.AlbNexusEditar(idDoc, True)
                            Case Else
                                MsgBox("Tipo de documento incorrecto:" & TipoDoc)
                        End Select
                    Else
                        MsgBox("Debe seleccionar la empresa " & Empresa & " para editar el documento")
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the first selected log row: company from sub-item 1, document id from 2, internal
    ''' number from 3 and type from 4. With no selection the arguments are left unchanged. When a
    ''' row is selected they are written even if the function then returns False, which happens when
    ''' the id is not positive.
    ''' </summary>
    Private Function DimeDoc(ByRef Empresa As String, ByRef TipoDoc As String, ByRef IdDoc As Integer, Optional ByRef NumInterno As Integer = 0) As Boolean
        Try
            If LvLog.SelectedItems.Count > 0 Then
                Empresa = LvLog.SelectedItems(0).SubItems(1).Text
                IdDoc = LvLog.SelectedItems(0).SubItems(2).Text.A_Integer
                NumInterno = LvLog.SelectedItems(0).SubItems(3).Text.A_Integer
                TipoDoc = LvLog.SelectedItems(0).SubItems(4).Text
                If IdDoc > 0 Then
                    Return True
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_VerAsiento_Click(sender As Object, e As EventArgs) Handles TSB_VerAsiento.Click
        Try
            Dim Empresa As String = ""
            Dim TipoDoc As String = ""
            Dim idDoc As Integer = 0
            Dim NumInterno As Integer = 0
            If DimeDoc(Empresa, TipoDoc, idDoc, NumInterno) Then
                If Empresa <> "" Then
                    ' A document without an internal number has no entry to open, so the click is
                    ' ignored without a message.
                    If NumInterno = 0 Then
                        Exit Sub
                    End If
                    If Empresa = _nexusSession.CFG_Empresa Then
                        _nexusSession.StrNax.AsientoNexusEditar(NumInterno)
                    Else
                        MsgBox("Debe seleccionar la empresa " & Empresa & " para editar el asiento")
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_VerCartera_Click(sender As Object, e As EventArgs) Handles TSB_VerCartera.Click
        Try
            Dim Empresa As String = ""
            Dim TipoDoc As String = ""
            Dim idDoc As Integer = 0
            Dim NumInterno As Integer = 0
            If DimeDoc(Empresa, TipoDoc, idDoc, NumInterno) Then
                If Empresa <> "" Then
                    If Empresa = _nexusSession.CFG_Empresa Then
                        ' The portfolio record is found from the log row's document id, as in
                        ' `VerCartera`, and only within the session's company.
                        Dim IdCartera As Decimal = _nexusSession.StrNax.FraDimeIdCartera(idDoc, True)
                        _nexusSession.StrNax.CarteraNexusEditar(IdCartera)
                    Else
                        MsgBox("Debe seleccionar la empresa " & Empresa & " para editar la cartera")
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub LvLog_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvLog.SelectedIndexChanged
        Try
            ' With no selection all three toolbar buttons are disabled. Otherwise the document
            ' view is always available, and the entry and portfolio views follow the same FC/FV
            ' rule as `LTipoDoc_TextChanged`.
            If LvLog.SelectedItems.Count = 0 Then
                TSB_VerDoc.Enabled = False
                TSB_VerAsiento.Enabled = False
                TSB_VerCartera.Enabled = False
            Else
                TSB_VerDoc.Enabled = True
                Select Case LvLog.SelectedItems(0).SubItems(4).Text
                    Case "FC", "FV"
                        TSB_VerAsiento.Enabled = True
                        TSB_VerCartera.Enabled = True
                    Case Else
                        TSB_VerAsiento.Enabled = False
                        TSB_VerCartera.Enabled = False
                End Select
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BAbrirDoc_Click(sender As Object, e As EventArgs) Handles BAbrirDoc.Click
        AbrirUltimoDocumento()
    End Sub
    Private Sub BVerAsiento_Click(sender As Object, e As EventArgs) Handles BVerAsiento.Click
        VerAsiento()
    End Sub
    Private Sub BVerCartera_Click(sender As Object, e As EventArgs) Handles BVerCartera.Click
        VerCartera()
    End Sub
    ''' <summary>
    ''' Clicking either the supplier code or the supplier name opens the supplier editor, but only
    ''' when a code is loaded and a session exists.
    ''' </summary>
    Private Sub LProveedor_Click(sender As Object, e As EventArgs) Handles LProveedor.Click, LProveedorNombre.Click
        Try
            If LProveedor.Text <> "" Then
                If _nexusSession IsNot Nothing Then
                    _nexusSession.StrNax.ProveedorNexusEditar(LProveedor.Text)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub StrGrLineas_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.CellEnter
        Try
            ' Hint labels appear while the quantity or price cell has focus and are hidden again
            ' in `StrGrLineas_CellLeave`.
            Select Case e.ColumnIndex
                Case _ColCantidad
                    LCantidad.Visible = True
                Case _ColPrecio
                    LPrecio.Visible = True
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub StrGrLineas_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.CellLeave
        Try
            Select Case e.ColumnIndex
                Case _ColCantidad
                    LCantidad.Visible = False
                    ' A quantity left blank becomes 1, so every line keeps a usable quantity.
                    If StrGrLineas.Texto(e.ColumnIndex, e.RowIndex) = "" Then
                        StrGrLineas.StrGr.Item(e.ColumnIndex, e.RowIndex).Value = 1
                    End If
                Case _ColPrecio
                    LPrecio.Visible = False
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the purchase price and discounts for one grid row from `DB_PrecioCompra`, using the
    ''' supplier, rate, item code, quantity and the session's currency. Returns True on success, or
    ''' False after showing the error.
    ''' </summary>
    Private Function PonPrecioCompra(Fila As Integer) As Boolean
        Try
            Dim Tarifa As String = LTarifa.Text
            Dim Fecha As Date
            ' When `LFecha` does not hold a valid date, the current date and time are used for the
            ' price lookup instead.
            If IsDate(LFecha.Text) Then
                Fecha = LFecha.Text
            Else
                Fecha = Now()
            End If
            Dim Proveedor As String = LProveedor.Text
            Dim Codigo As String = StrGrLineas.Texto(_ColCodigo, Fila)
            Dim Cantidad As Double = StrGrLineas.ValorD(_ColCantidad, Fila)
            Dim DtoA As Double
            Dim DtoB As Double
            Dim DtoC As Double
            Dim DtoD As Double
            Dim PC As Double = _nexusSession.StrNax.DB_PrecioCompra(_nexusSession.StrDb, Proveedor, Tarifa, Codigo, Fecha, Cantidad, _nexusSession.GEN_Moneda, DtoA, DtoB, DtoC, DtoD)
            ' A price of 0 from the lookup leaves the row's existing price in place.
            If PC <> 0 Then StrGrLineas.StrGr.Rows(Fila).Cells(_ColPrecio).Value = PC
            ' The four discount variables start at 0 and are passed into the lookup. Each is
            ' written only into a discount column that is currently visible, and
            ' `TTotal_TextChanged` sets that visibility from the first row's discounts.
            If StrGrLineas.StrGr.Columns(_ColDto1).Visible Then StrGrLineas.StrGr.Rows(Fila).Cells(_ColDto1).Value = DtoA
            If StrGrLineas.StrGr.Columns(_ColDto2).Visible Then StrGrLineas.StrGr.Rows(Fila).Cells(_ColDto2).Value = DtoB
            If StrGrLineas.StrGr.Columns(_ColDto3).Visible Then StrGrLineas.StrGr.Rows(Fila).Cells(_ColDto3).Value = DtoC
            If StrGrLineas.StrGr.Columns(_ColDto4).Visible Then StrGrLineas.StrGr.Rows(Fila).Cells(_ColDto4).Value = DtoD
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
End Class

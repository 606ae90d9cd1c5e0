' Edits the layout properties of one ZG_CONTROL row, chosen by z_Codigo and z_Control, through the
' z_StrDb connection, and shows a live preview on LEjemplo. On load the size and format lists are
' filled, then Rellenar copies the row into the fields. Each change to size, colour, font or
' alignment reruns ColocaEjemplo to redraw the preview. F3 or Aceptar calls Grabar, which writes
' every field back in one UPDATE and closes with OK only if a row changed. Escape or Cancelar
' closes with Cancel. The three public fields must be set before the form loads, because Rellenar
' reads them at once.
Imports SW.Util

Imports StrExtensiones.Extensiones

Public Class FPropiedadesControl
    ''' <summary>
    ''' Code of the owning record. It is quoted as text in both the SELECT and the UPDATE WHERE
    ''' clauses.
    ''' </summary>
    Public z_Codigo As String
    ''' <summary>
    ''' Control number, kept as text. It is shown in TControl and converted with A_Integer, so it
    ''' goes unquoted into the WHERE clauses.
    ''' </summary>
    Public z_Control As String
    ''' <summary>
    ''' Supplies the SQL quoting and number helpers, the query and execute calls, and the value
    ''' conversions used when reading the row.
    ''' </summary>
    Public z_StrDb As SW.__DB
    ''' <summary>
    ''' Seeds the font dialog with the font now set on the form. On OK it copies the name and the
    ''' bold, italic and underline flags back. Those assignments raise the shared change handler, so
    ''' the preview redraws.
    ''' </summary>
    Private Sub BFuente_Click(sender As Object, e As EventArgs) Handles BFuente.Click
        Try
            Dim dlgfont As New FontDialog

            ' FontStyle is a flags enum, so each checked box is ORed in. For example, bold and
            ' italic give Bold Or Italic, which is 1 Or 2 = 3.
            Dim FS As FontStyle = Drawing.FontStyle.Regular 'FontStyle.Regular
            If ChNegrita.Checked Then FS = FS Or Drawing.FontStyle.Bold
            If ChCursiva.Checked Then FS = FS Or Drawing.FontStyle.Italic
            If ChSubrayada.Checked Then FS = FS Or Drawing.FontStyle.Underline

            ' The dialog is seeded only when a font name is present; otherwise it opens with its
            ' own default font.
            If CoFuente.Text <> "" Then dlgfont.Font = New Drawing.Font(CoFuente.Text, CSng(CoTamaFuente.Text.A_Double), FS)


            If dlgfont.ShowDialog() = Windows.Forms.DialogResult.OK Then
                CoFuente.Text = dlgfont.Font.Name
                ChNegrita.Checked = dlgfont.Font.Bold
                ChCursiva.Checked = dlgfont.Font.Italic
                ChSubrayada.Checked = dlgfont.Font.Underline
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the installed font family names on the first drop-down only. The Count = 0 test stops
    ''' later openings from adding duplicates.
    ''' </summary>
    Private Sub CoFuente_DropDown(sender As Object, e As EventArgs) Handles CoFuente.DropDown
        Try
            If CoFuente.Items.Count = 0 Then
                For i = 0 To FontFamily.Families.Length - 1
                    Dim fNombre As String = FontFamily.Families(i).Name
                    CoFuente.Items.Add(fNombre)
                Next
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler covers the font name, the size and the three style boxes, so any change to them
    ''' refreshes the preview.
    ''' </summary>
    Private Sub CoFuente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoFuente.SelectedIndexChanged, ChCursiva.CheckedChanged, ChNegrita.CheckedChanged, ChSubrayada.CheckedChanged, CoFuente.TextChanged, CoTamaFuente.SelectedIndexChanged, CoTamaFuente.TextChanged
        Me.ColocaEjemplo()
    End Sub

    ''' <summary>
    ''' F3 accepts and Escape cancels; other keys are ignored. Both called methods report their own
    ''' errors, and this catch discards anything else.
    ''' </summary>
    Private Sub FPropiedadesControl_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
                Case Keys.Escape
                    PulsarCancelar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the size, colours, alignment and font from the input controls onto LEjemplo.
    ''' Alignment comes from the first checked radio in the chain; if none is checked, the label
    ''' keeps its current alignment.
    ''' </summary>
    Private Function ColocaEjemplo() As Boolean

        Try
            LEjemplo.Width = TAncho.Text.A_Integer
            LEjemplo.Height = TAlto.Text.A_Integer
            LEjemplo.BackColor = LColorFondo.BackColor
            ' The text colour is read from LColorTexto's BackColor, because both colour labels
            ' show their chosen colour as their background.
            LEjemplo.ForeColor = LColorTexto.BackColor

            If RaL.Checked Then
                LEjemplo.TextAlign = ContentAlignment.MiddleLeft
            ElseIf RaC.Checked Then
                LEjemplo.TextAlign = ContentAlignment.MiddleCenter
            ElseIf RaR.Checked Then
                LEjemplo.TextAlign = ContentAlignment.MiddleRight
            ElseIf RaTL.Checked Then
                LEjemplo.TextAlign = ContentAlignment.TopLeft
            ElseIf RaTC.Checked Then
                LEjemplo.TextAlign = ContentAlignment.TopCenter
            ElseIf RaTR.Checked Then
                LEjemplo.TextAlign = ContentAlignment.TopRight
            ElseIf RaBL.Checked Then
                LEjemplo.TextAlign = ContentAlignment.BottomLeft
            ElseIf RaBC.Checked Then
                LEjemplo.TextAlign = ContentAlignment.BottomCenter
            ElseIf RaBR.Checked Then
                LEjemplo.TextAlign = ContentAlignment.BottomRight
            End If

            ' The font is rebuilt only for a non-empty name and a numeric size above zero. For
            ' example, "Arial" with "12" gives a 12-point font. "abc" fails IsNumeric, and "0"
            ' fails the > 0 test, which matters because Font rejects sizes that are not positive.
            ' In either case the previous preview font stays.
            If CoFuente.Text <> "" And IsNumeric(CoTamaFuente.Text) Then
                Dim tamFuente As Single = CoTamaFuente.Text.A_Double
                If tamFuente > 0 Then

                    Dim FS As FontStyle = Drawing.FontStyle.Regular 'FontStyle.Regular
                    If ChNegrita.Checked Then FS = FS Or Drawing.FontStyle.Bold
                    If ChCursiva.Checked Then FS = FS Or Drawing.FontStyle.Italic
                    If ChSubrayada.Checked Then FS = FS Or Drawing.FontStyle.Underline
                    Dim fuente As New Drawing.Font(CoFuente.Text, tamFuente, FS)
                    LEjemplo.Font = fuente
                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Fills the fixed choice lists before Rellenar, so the stored format and size appear over a
    ''' ready list.
    ''' </summary>
    Private Sub FPropiedadesControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            With CoTamaFuente
                .Items.Add("7")
                .Items.Add("8")
                .Items.Add("9")
                .Items.Add("10")
                .Items.Add("12")
                .Items.Add("14")
                .Items.Add("16")
                .Items.Add("18")
                .Items.Add("20")
                .Items.Add("24")
                .Items.Add("28")
                .Items.Add("32")
                .Items.Add("40")
                .Items.Add("50")
                .Items.Add("60")
            End With

            With CoFormato

                ' .NET custom format patterns. For example, 1234.5 with the first pattern shows as
                ' 1,234.50, with the separators of the current culture.
                .Items.Add("#,###,###,##0.00")
                .Items.Add("#,###,###,##0")
                .Items.Add("dd/MM/yyyy")
                .Items.Add("dd/MM/yyyy HH:mm:ss")
            End With
            Me.Rellenar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the control's row and copies each column into its field. If there is no row, it
    ''' returns False and leaves the designer defaults in place. Each assignment raises the change
    ''' handlers, so the preview is redrawn as the fields fill.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            TControl.Text = Me.z_Control

            Dim MiSql As String = "SELECT * FROM ZG_CONTROL"
            MiSql &= " WHERE CODIGO=" & z_StrDb.SQL.PonComillas(z_Codigo)
            MiSql &= " AND CONTROL=" & Me.z_Control.A_Integer.ToString

            Dim Tabla As DataTable = z_StrDb.DataTable(MiSql)
            ' A Nothing result and an empty result are treated the same: the form stays open with
            ' no data loaded.
            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then Exit Function

            Dim fila As DataRow = Tabla.Rows(0)

            TTexto.Text = fila("TEXTO").ToString
            TPadre.Text = fila("PADRE").ToString
            CoFormato.Text = fila("FORMATO").ToString
            ' TTipo is set before the alignment is read. Its TextChanged handler hides the
            ' alignment options that do not fit the type, before the radios below are checked.
            TTipo.Text = fila("TIPO").ToString
            TOrigenX.Text = fila("ORIGEN_X").ToString
            TOrigenY.Text = fila("ORIGEN_Y").ToString
            TAncho.Text = fila("ANCHO").ToString
            TAlto.Text = fila("ALTO").ToString

            ' Colours are stored as integers and mapped back through DimeColor. Grabar writes them
            ' with Color.ToArgb.
            If fila("COLOR_FONDO") IsNot Nothing Then LColorFondo.BackColor = __Gadget.DimeColor(z_StrDb.A_Integer(fila("COLOR_FONDO")))
            If fila("COLOR_TEXTO") IsNot Nothing Then LColorTexto.BackColor = __Gadget.DimeColor(z_StrDb.A_Integer(fila("COLOR_TEXTO")))

            CoFuente.Text = fila("FUENTE").ToString
            CoTamaFuente.Text = fila("FUENTE_DIM").ToString

            ChNegrita.Checked = z_StrDb.A_Boolean(fila("NEGRITA"))
            ChCursiva.Checked = z_StrDb.A_Boolean(fila("CURSIVA"))
            ChSubrayada.Checked = z_StrDb.A_Boolean(fila("SUBRAYADA"))

            ' Dock is matched without regard to case. Any other value, including the "NO" that
            ' Grabar writes when nothing is docked, selects RaDockNada.
            Select Case fila("DOCK").ToString.ToUpper()
                Case "TOP" : RaDockArriba.Checked = True
                Case "BOTTOM" : RaDockAbajo.Checked = True
                Case "LEFT" : RaDockIzquierda.Checked = True
                Case "RIGHT" : RaDockDerecha.Checked = True
                Case "FILL" : RaDockTodo.Checked = True
                Case Else : RaDockNada.Checked = True
            End Select


            ' ANCHOR holds any mix of the letters T, B, L and R. For example, "TL" ticks top and
            ' left.
            If fila("ANCHOR") IsNot Nothing Then
                Dim anchor As String = fila("ANCHOR").ToString
                ChAnclaL.Checked = InStr(anchor, "L") > 0
                If InStr(anchor, "R") > 0 Then ChAnclaR.Checked = True
                ChAnclaT.Checked = InStr(anchor, "T") > 0
                If InStr(anchor, "B") > 0 Then ChAnclaB.Checked = True
            End If
            Dim alineacion As String = fila("ALINEACION").ToString

            ' MARCO and PANEL have no alignment. ETIQUETA and BOTON accept all nine codes, and
            ' TEXTO accepts only the horizontal C, R and L. An unrecognised code leaves the radios
            ' unchanged.
            Select Case TTipo.Text.ToUpper()
                Case "MARCO", "PANEL"
                Case "ETIQUETA", "BOTON"
                    Select Case alineacion
                        Case "C" : RaC.Checked = True
                        Case "R" : RaR.Checked = True
                        Case "L" : RaL.Checked = True
                        Case "TC" : RaTC.Checked = True
                        Case "TL" : RaTL.Checked = True
                        Case "TR" : RaTR.Checked = True
                        Case "BC" : RaBC.Checked = True
                        Case "BL" : RaBL.Checked = True
                        Case "BR" : RaBR.Checked = True

                    End Select
                Case "TEXTO"

                    Select Case alineacion
                        Case "C" : RaC.Checked = True
                        Case "R" : RaR.Checked = True
                        Case "L" : RaL.Checked = True

                    End Select

            End Select
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    ''' <summary>
    ''' Setting DialogResult to Cancel lets the caller of ShowDialog tell a cancel apart from a
    ''' save.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean

        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' The form closes with OK only when Grabar succeeds. Otherwise it stays open with the user's
    ''' edits, so they can retry.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If Grabar() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Builds one UPDATE that covers every property, then runs it against the same CODIGO and
    ''' CONTROL that Rellenar read. Returns True only when at least one row changed.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            ' "NO" stands for no docking. Rellenar turns it back into RaDockNada through its Case
            ' Else.
            Dim auxDock As String = "NO"
            If RaDockArriba.Checked Then
                auxDock = "TOP"
            ElseIf RaDockAbajo.Checked Then
                auxDock = "BOTTOM"
            ElseIf RaDockIzquierda.Checked Then
                auxDock = "LEFT"
            ElseIf RaDockDerecha.Checked Then
                auxDock = "RIGHT"
            ElseIf RaDockTodo.Checked Then
                auxDock = "FILL"
            End If

            Dim MiSql As String = "UPDATE ZG_CONTROL SET"

            MiSql &= " TEXTO=" & z_StrDb.SQL.PonComillas(TTexto.Text)
            ' Integer fields go through A_Integer and are added without quotes.
            MiSql &= ",PADRE=" & TPadre.Text.A_Integer
            MiSql &= ",FORMATO=" & z_StrDb.SQL.PonComillas(CoFormato.Text)
            MiSql &= ",ORIGEN_X=" & TOrigenX.Text.A_Integer
            MiSql &= ",ORIGEN_Y=" & TOrigenY.Text.A_Integer
            MiSql &= ",ANCHO=" & TAncho.Text.A_Integer
            MiSql &= ",ALTO=" & TAlto.Text.A_Integer
            MiSql &= ",COLOR_FONDO=" & LColorFondo.BackColor.ToArgb.ToString
            MiSql &= ",COLOR_TEXTO=" & LColorTexto.BackColor.ToArgb.ToString

            MiSql &= ",FUENTE=" & z_StrDb.SQL.PonComillas(CoFuente.Text)
            MiSql &= ",FUENTE_DIM=" & z_StrDb.SQL.A_Numero(CoTamaFuente.Text.A_Double)
            ' CInt(True) is -1 in VB, so Math.Abs turns a checked box into 1 and an unchecked box
            ' into 0.
            MiSql &= ",NEGRITA=" & Math.Abs(CInt(ChNegrita.Checked)).ToString
            MiSql &= ",CURSIVA=" & Math.Abs(CInt(ChCursiva.Checked)).ToString
            MiSql &= ",SUBRAYADA=" & Math.Abs(CInt(ChSubrayada.Checked)).ToString

            MiSql &= ",DOCK=" & z_StrDb.SQL.PonComillas(auxDock)

            ' Built in the fixed order T, B, L, R. For example, top plus left gives "TL", and no
            ' box ticked gives an empty string.
            Dim auxAnchor As String = ""
            If ChAnclaT.Checked Then auxAnchor &= "T"
            If ChAnclaB.Checked Then auxAnchor &= "B"
            If ChAnclaL.Checked Then auxAnchor &= "L"
            If ChAnclaR.Checked Then auxAnchor &= "R"
            MiSql &= ",ANCHOR=" & z_StrDb.SQL.PonComillas(auxAnchor)

            ' ALINEACION is written only while the alignment group is visible. TTipo_TextChanged
            ' hides it for MARCO and PANEL, so their stored value is left untouched.
            If GrAlineacion.Visible Then
                Dim auxAlineacion As String = ""

                Select Case TTipo.Text.ToUpper()
                    Case "MARCO", "PANEL"

                    ' Radios are tested in a different order than in ColocaEjemplo, but only one
                    ' can be checked at a time. If none is checked, "L" is saved.
                    Case "ETIQUETA", "BOTON"
                        If RaC.Checked Then
                            auxAlineacion = "C"
                        ElseIf RaR.Checked Then
                            auxAlineacion = "R"
                        ElseIf RaTC.Checked Then
                            auxAlineacion = "TC"
                        ElseIf RaTR.Checked Then
                            auxAlineacion = "TR"
                        ElseIf RaTL.Checked Then
                            auxAlineacion = "TL"
                        ElseIf RaBC.Checked Then
                            auxAlineacion = "BC"
                        ElseIf RaBR.Checked Then
                            auxAlineacion = "BR"
                        ElseIf RaBL.Checked Then
                            auxAlineacion = "BL"
                        Else
                            auxAlineacion = "L"
                        End If
                    ' A TEXTO control stores only horizontal alignment. Any state other than
                    ' centre or right is saved as "L".
                    Case "TEXTO"

                        If RaC.Checked Then
                            auxAlineacion = "C"
                        ElseIf RaR.Checked Then
                            auxAlineacion = "R"
                        Else
                            auxAlineacion = "L"

                        End If

                End Select

                MiSql &= ",ALINEACION=" & z_StrDb.SQL.PonComillas(auxAlineacion)
            End If


            MiSql &= " WHERE CODIGO=" & z_StrDb.SQL.PonComillas(z_Codigo)
            MiSql &= " AND CONTROL=" & Me.z_Control.A_Integer.ToString

            ' EjecutarSql returns the affected row count. Zero means no row matched the code and
            ' control, so the user is told and False is returned.
            Dim FilasCambiadas As Integer = z_StrDb.EjecutarSql(MiSql)
            If FilasCambiadas = 0 Then
                MsgBox("Error grabando")
                Exit Function
            End If

            Return True


        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    ''' <summary>
    ''' Fits the editor to the control type by disabling the text field or hiding alignment options.
    ''' Nothing here makes them visible again, so for a later type change they stay as already set.
    ''' </summary>
    Private Sub TTipo_TextChanged(sender As Object, e As EventArgs) Handles TTipo.TextChanged
        Try
            Select Case TTipo.Text.ToUpper()
                Case "MARCO"
                    GrAlineacion.Visible = False
                Case "PANEL"
                    TTexto.Enabled = False
                    GrAlineacion.Visible = False
                Case "TEXTO"
                    RaTL.Visible = False
                    RaTC.Visible = False
                    RaTR.Visible = False
                    RaBL.Visible = False
                    RaBC.Visible = False
                    RaBR.Visible = False

            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Width and height changes resize the preview label at once.
    ''' </summary>
    Private Sub TAncho_TextChanged(sender As Object, e As EventArgs) Handles TAncho.TextChanged, TAlto.TextChanged
        ColocaEjemplo()
    End Sub

    ''' <summary>
    ''' Selecting another alignment radio raises this handler for both the radio being cleared and
    ''' the one being checked, so the preview redraws twice.
    ''' </summary>
    Private Sub RaTL_CheckedChanged(sender As Object, e As EventArgs) Handles RaTL.CheckedChanged, RaTC.CheckedChanged, RaTR.CheckedChanged, RaL.CheckedChanged, RaC.CheckedChanged, RaR.CheckedChanged, RaBL.CheckedChanged, RaBR.CheckedChanged, RaBC.CheckedChanged
        ColocaEjemplo()
    End Sub

    ''' <summary>
    ''' Shared by both colour labels; sender tells which one was clicked. The chosen colour is kept
    ''' as that label's BackColor, which ColocaEjemplo and Grabar read later.
    ''' </summary>
    Private Sub LColorFondo_Click(sender As Object, e As EventArgs) Handles LColorFondo.Click, LColorTexto.Click
        Try
            Dim colorDlg As New ColorDialog
            If colorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim etiq As Label = CType(sender, Label)
                etiq.BackColor = colorDlg.Color
            End If
        Catch ex As Exception
            ' Unlike the other handlers, errors here are shown as the full exception text in a
            ' message box.
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class

' Asks the user for a date through a calendar and a text box that are kept in step, and returns it
' in the public Fecha field together with the dialog result. The calendar's change handler writes
' the text box, and the text box's change handler writes the calendar, so each side only writes
' when the value really differs. The day buttons, the plus and minus keys and the view switches
' all act by setting the calendar and letting that chain update the text and the info label.
' Layout and the checkbox choices are saved on closing and restored on loading under the
' "StrFecha" key.
Imports DevExpress.XtraEditors.Repository

Namespace MITEVEX
Public Class FrmPreguntarFecha
    'NOTA IMPORTANTE: SIEMPRE EL PRIMER CONSTRUCTOR DEBE SER : ("", "")
    Public Fecha As Date

    Sub New(Optional pregunta As String = "", Optional sFechaDefecto As String = "")
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' A default that is not a valid date is ignored, so Fecha keeps its zero Date value and
        ' the next line replaces it with the current moment.
        If IsDate(sFechaDefecto) Then Me.Fecha = sFechaDefecto
        If Me.Fecha = CDate(Nothing) Then Me.Fecha = Now
        CalendarControl1.DateTime = Me.Fecha

        If pregunta <> "" Then Me.LPregunta.Text = pregunta
    End Sub

    Private Sub CalendarControl1_DateTimeChanged(sender As Object, e As EventArgs) Handles CalendarControl1.DateTimeChanged
        Try

            ' Leaves the text alone when it already parses to the calendar's date, so a date the
            ' user is typing is not reformatted under them and the two change handlers do not keep
            ' re-triggering each other.
            If Not (IsDate(TFecha.Text) AndAlso CDate(TFecha.Text) = CalendarControl1.DateTime) Then TFecha.Text = Format(CalendarControl1.DateTime, "d")

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.PulsarCancelar()
    End Sub

    Private Function PulsarCancelar() As Boolean
        Try
            ' When the form is shown modally, setting DialogResult already ends it; Close covers
            ' the case where it is not.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try
            ' The literal "NULL" in any letter case is accepted as an answer, so the caller can
            ' get an empty date back with OK.
            If Not IsDate(TFecha.Text) And UCase(TFecha.Text) <> "NULL" Then
                Me.LAviso.Text = "La respuesta debe ser una fecha válida"
                Return False
            End If

            If IsDate(TFecha.Text) Then
                ' The text is converted to Date implicitly; IsDate above has already confirmed
                ' that this conversion will work.
                Me.Fecha = TFecha.Text
            Else
                ' Nothing becomes the zero Date value, which is how a "NULL" answer reaches the
                ' caller.
                Me.Fecha = Nothing
            End If

            ' The form is not closed here; setting DialogResult closes a modal dialog and hands
            ' Fecha back to the code that showed it.
            Me.DialogResult = DialogResult.OK
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub TFecha_EditValueChanged(sender As Object, e As EventArgs) Handles TFecha.EditValueChanged
        Try
            If IsDate(TFecha.Text) OrElse TFecha.Text.ToUpper = "NULL" Then
                Me.LAviso.ForeColor = System.Drawing.Color.DarkBlue
                If IsDate(TFecha.Text) Then
                    Dim f As Date = TFecha.Text
                    ' The comparison stops a calendar update, and with it the text rewrite at the
                    ' top of the file, when the date has not changed.
                    If Not CalendarControl1.DateTime = f Then CalendarControl1.DateTime = f
                    ' Shows the day number from SL.Datos.Fecha, the weekday name and the week
                    ' number for the date typed.
                    LAviso.Text = "Día juliano: " & SL.Datos.Fecha.DiaJuliano_s(f) & "   " & Format(f, "dddd") & "   Semana: " & SL.Datos.Fecha.Semana(f).ToString

                Else
                    LAviso.Text = ""
                End If
            Else
                LAviso.Text = "Fecha incorrecta"
                Me.LAviso.ForeColor = System.Drawing.Color.Red
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChTradicional_CheckedChanged(sender As Object, e As EventArgs) Handles ChTradicional.CheckedChanged
        Try
            If ChTradicional.Checked Then
                Me.ChZoom.Visible = True
                ' Only the checked box acts. Unchecking one option leaves the view as it was.
                CalendarControl1.CalendarView = CalendarView.Vista
            End If
            CalendarControl1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChTactil_CheckedChanged(sender As Object, e As EventArgs) Handles ChTactil.CheckedChanged
        Try
            If ChTactil.Checked Then
                Me.ChZoom.Visible = False
                CalendarControl1.CalendarView = CalendarView.TouchUI
                Dim f As Date = CalendarControl1.DateTime
                ' Setting the date one day ahead and then back forces two real changes, because
                ' assigning the same date again would not register as a change.
                CalendarControl1.DateTime = DateAdd(DateInterval.Day, 1, f)
                CalendarControl1.DateTime = f 'Para que vuelva a seleccionar un día
            End If
            CalendarControl1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmPreguntarFecha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Form.Control.Text.EventoUsarFlechaParaFecha(TFecha)
            ' The "StrFecha" key must match the one used in FormClosing so that the saved position
            ' and checkbox states are restored together.
            Form.Posicion.Recuperar(Me, "StrFecha", True)
            CalendarControl1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BMas_Click(sender As Object, e As EventArgs) Handles BMas.Click
        SumarDias(1)
    End Sub

    Private Function SumarDias(numeroDias As Integer) As Boolean
        Try

            Dim f As Date
            If IsDate(TFecha.Text) Then
                ' Steps from the typed date, not from the calendar. If the text is not a valid
                ' date, it falls back to the current moment instead.
                f = DateAdd(DateInterval.Day, numeroDias, CDate(TFecha.Text))
            Else
                f = Now
            End If
            ' Only the calendar is set; its change event then rewrites the text box, which
            ' refreshes the info label.
            CalendarControl1.DateTime = f
            TFecha.Focus()
            ' Selecting the whole text lets the user overwrite the new date at once.
            TFecha.SelectAll()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BMenos_Click(sender As Object, e As EventArgs) Handles BMenos.Click
        SumarDias(-1)
    End Sub

    Private Sub FrmPreguntarFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F3
                    ' F3 confirms like the OK button. Both the main keys and the numeric keypad
                    ' keys below step the date by one day.
                    PulsarAceptar()
                    e.Handled = True


                Case Keys.Escape
                    Me.PulsarCancelar()
                    e.Handled = True

                Case Keys.Add, Keys.Oemplus
                    SumarDias(1)
                    e.Handled = True

                Case Keys.Subtract, Keys.OemMinus
                    SumarDias(-1)
                    e.Handled = True

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmPreguntarFecha_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' The three arrays are matched by position: each control is paired with the property
            ' name and value at the same index.
            Dim controles As System.Windows.Forms.Control() = {ChTactil, ChZoom}
            Dim propiedades As String() = {"Checked", "Checked"}
            Dim valores As Object() = {ChTactil.Checked, ChZoom.Checked}
            Form.Posicion.Guardar(Me, "StrFecha", True, controles, propiedades, valores)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CalendarControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles CalendarControl1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then PulsarAceptar()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChZoom_CheckedChanged(sender As Object, e As EventArgs) Handles ChZoom.CheckedChanged
        Try

            Dim apariencia As CalendarAppearances = CalendarControl1.CalendarAppearance
            Dim grande As Drawing.Font
            Dim peque As Drawing.Font
            If ChZoom.Checked Then
                ' With zoom on, the selected day is drawn at 30 points and other days at 18. With
                ' zoom off, they are 12 and 11.
                grande = New Drawing.Font(apariencia.DayCellSelected.Font.FontFamily, 30)
                peque = New Drawing.Font(apariencia.DayCellSelected.Font.FontFamily, 18)
            Else
                grande = New Drawing.Font(apariencia.DayCellSelected.Font.FontFamily, 12)
                peque = New Drawing.Font(apariencia.DayCellSelected.Font.FontFamily, 11)
            End If

            apariencia.DayCell.Font = peque
            apariencia.DayCellSelected.Font = grande
            apariencia.DayCellToday.Font = peque

            apariencia = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChZoom_Click(sender As Object, e As EventArgs) Handles ChZoom.Click
        ' The checked state is toggled by hand on click, and that in turn runs the font handler
        ' above.
        ChZoom.Checked = Not ChZoom.Checked
    End Sub

    Private Sub ChZoom_VisibleChanged(sender As Object, e As EventArgs) Handles ChZoom.VisibleChanged
        Try
            ' The zoom-related controls follow the zoom box, which is hidden in touch view.
            ChZoomMenos.Visible = ChZoom.Visible
            LFuentes.Visible = ChZoom.Visible
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BConfiguracion_Click(sender As Object, e As EventArgs) Handles BConfiguracion.Click
        Try

            FlyoutPanelControl1.FlyoutPanel.ShowBeakForm()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmPreguntarFecha_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try

            Dim izqAceptar As Integer = BAceptar.Left
            Dim finalCancelar As Integer = BCancelar.Left + BCancelar.Width
            Dim anchoBotonesTotales As Integer = finalCancelar - izqAceptar
            Dim anchoForm As Integer = Me.Width
            ' Centres the pair of buttons as a block. For example, with a form 400 wide and the
            ' buttons spanning from 50 to 250, the block is 200 wide, it should start at 100, and
            ' both buttons move 50 to the right. The division gives a Double, which is rounded
            ' when stored in the Integer.
            Dim inicioBotonesTotales As Integer = (anchoForm - anchoBotonesTotales) / 2
            Dim nuevaPosicion As Integer = inicioBotonesTotales - izqAceptar
            BAceptar.Left += nuevaPosicion
            BCancelar.Left += nuevaPosicion

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            ' Closes the settings flyout that BConfiguracion opens.
            FlyoutPanelControl1.FlyoutPanel.HideBeakForm()
        Catch ex As Exception

        End Try

    End Sub
End Class
End Namespace

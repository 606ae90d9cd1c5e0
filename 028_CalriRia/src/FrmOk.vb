''' <summary>
''' Full message screen for operators: green OK, red KO, and a question (Info, SiNo) answered Yes or
''' No. With milisegundos above 0 it closes by itself, answering Cancel; verIds shows the text in a
''' scrollable box, for long lists of IDs.
''' </summary>
Public Class FrmOk

    Public Enum TiposPantallas
        Ok
        Ko
        Info
        SiNo
    End Enum

    Private _core As __Core
    Private _tipo As TiposPantallas
    Private _milisegundos As Integer

    Public Sub New(core_ As __Core, mensaje As String, tipo As TiposPantallas, milisegundos As Integer, verIds As Boolean)
        InitializeComponent()
        _core = core_
        _tipo = tipo
        _milisegundos = milisegundos
        LMensaje.Text = mensaje
        TMensaje.Text = mensaje
        TMensaje.Visible = verIds
        LMensaje.Visible = Not verIds
        Select Case tipo
            Case TiposPantallas.Ok
                Text = "OK"
                BackColor = Color.LightGreen
            Case TiposPantallas.Ko
                Text = "ERROR"
                BackColor = Color.Salmon
            Case TiposPantallas.Info, TiposPantallas.SiNo
                Text = If(tipo = TiposPantallas.Info, "Información", "Confirmación")
                BackColor = If(tipo = TiposPantallas.Info, Color.LightSkyBlue, Color.LightYellow)
                BAceptar.Text = "Sí"
                BAceptar.DialogResult = DialogResult.Yes
                BNo.Visible = True
                CancelButton = BNo
        End Select
    End Sub

    Private Sub FrmOk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _milisegundos > 0 Then
            TimerCerrar.Interval = _milisegundos
            TimerCerrar.Start()
        End If
    End Sub

    Private Sub TimerCerrar_Tick(sender As Object, e As EventArgs) Handles TimerCerrar.Tick
        TimerCerrar.Stop()
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub FrmOk_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape AndAlso (_tipo = TiposPantallas.Ok OrElse _tipo = TiposPantallas.Ko) Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

End Class

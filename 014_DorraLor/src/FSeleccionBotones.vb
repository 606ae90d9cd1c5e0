''' <summary>
''' Touch-screen choice: one large button per row of the table, showing its second column (or
''' its first when there is only one or the second is empty). Pressing one closes with OK and leaves the row's first
''' column in z_SeleccionCodigo and the shown text in z_SeleccionNombre. coefW, coefH and coefF
''' scale the buttons' width, height and font.
''' </summary>
Public Class FSeleccionBotones

    Public z_SeleccionCodigo As String = ""
    Public z_SeleccionNombre As String = ""

    Public Sub New(pregunta As String, dt As DataTable, Optional coefW As Double = 1, Optional coefH As Double = 1, Optional coefF As Double = 1)
        InitializeComponent()
        Text = pregunta
        LPregunta.Text = pregunta
        If coefW <= 0 Then coefW = 1
        If coefH <= 0 Then coefH = 1
        If coefF <= 0 Then coefF = 1
        For Each r As DataRow In dt.Rows
            Dim b As New DevExpress.XtraEditors.SimpleButton()
            b.Text = r(If(dt.Columns.Count > 1, 1, 0)).ToString
            If b.Text = "" Then b.Text = r(0).ToString
            b.Tag = r(0).ToString
            b.Size = New Size(CInt(120 * coefW), CInt(50 * coefH))
            b.Font = New Font(Font.FontFamily, CSng(10 * coefF))
            AddHandler b.Click, AddressOf Boton_Click
            PanelBotones.Controls.Add(b)
        Next
    End Sub

    Private Sub Boton_Click(sender As Object, e As EventArgs)
        Dim b = CType(sender, Control)
        z_SeleccionCodigo = b.Tag.ToString
        z_SeleccionNombre = b.Text
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class

''' <summary>
''' The jobs of UT_Mail with their schedule; Ejecutar runs the selected one as the command line
''' does (StrMail.exe id).
''' </summary>
Public Class FMain
    Private ReadOnly _manager As __StrMailManager

    Public Sub New(manager As __StrMailManager)
        InitializeComponent()
        _manager = manager
    End Sub

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cargar()
    End Sub

    Private Sub Cargar()
        Try
            ' Rebinding replaces every row of the grid, which drops the current selection.
            GrdMails.DataSource = _manager.Mails.DataTable("IdMail,Mail,Descripcion,Mail_Para,PROG_MinutosIntervalo,PROG_Ultima,PROG_UltimaOK,PROG_Siguiente,Enviados", , "IdMail", True, True)
            GrdMails.AutoResizeColumns()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BActualizar_Click(sender As Object, e As EventArgs) Handles BActualizar.Click
        Cargar()
    End Sub

    Private Sub BEjecutar_Click(sender As Object, e As EventArgs) Handles BEjecutar.Click
        If GrdMails.CurrentRow Is Nothing Then Return
        ' Read before the run, because Cargar afterwards replaces the rows and the current one.
        Dim idMail As Integer = CInt(GrdMails.CurrentRow.Cells("IdMail").Value)
        Try
            Cursor = Cursors.WaitCursor
            ' The Boolean from Ejecutar picks between the two endings of the result text.
            Dim ok As Boolean = _manager.Mails.Ejecutar(idMail)
            LResultado.Text = GrdMails.CurrentRow.Cells("Mail").Value.ToString & If(ok, ": enviado", ": con errores")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally
            Cursor = Cursors.Default
        End Try
        ' Outside the Try, so the list reloads even when Ejecutar throws.
        Cargar()
        ' Restores the selection by finding the row with the same IdMail and making its Mail cell
        ' current.
        For Each r As DataGridViewRow In GrdMails.Rows
            If CInt(r.Cells("IdMail").Value) = idMail Then GrdMails.CurrentCell = r.Cells("Mail")
        Next
    End Sub
End Class

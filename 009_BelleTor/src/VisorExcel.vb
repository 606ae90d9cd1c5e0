''' <summary>
''' Spreadsheet viewer of the "Square" button: a grid for the rows of a sheet (the button only
''' creates it).
''' </summary>
Public Class VisorExcel
    Inherits System.Windows.Forms.Form

    Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        Controls.Add(Grid)
        Text = "Square"
        ClientSize = New Size(700, 450)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class

''' <summary>The empty window of the "? › Test" menu, where controls are tried out.</summary>
Public Class frmTest
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Test"
        ClientSize = New Size(400, 300)
        StartPosition = FormStartPosition.CenterParent
    End Sub
End Class

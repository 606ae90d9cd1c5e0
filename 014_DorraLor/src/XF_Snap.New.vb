Partial Public Class XF_Snap
    ''' <summary>The window with no connection (009 BelleTor's Snap button opens it so).</summary>
    Public Sub New()
        Me.New(Nothing)
    End Sub
End Class

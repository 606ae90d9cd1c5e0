Imports WF = System.Windows.Forms

Namespace SW.Form
    Partial Public Class Control

        ''' <summary>The control as it is drawn on screen, in a bitmap of its size.</summary>
        Public Shared Function CapturarControl(ctrl As WF.Control) As Bitmap
            Dim img As New Bitmap(Math.Max(1, ctrl.Width), Math.Max(1, ctrl.Height))
            ctrl.DrawToBitmap(img, New Rectangle(0, 0, img.Width, img.Height))
            Return img
        End Function

        ''' <summary>Copies the picture of the control to the clipboard.</summary>
        Public Shared Function CopiarImagen(ctrl As WF.Control) As Boolean
            Using img = CapturarControl(ctrl)
                WF.Clipboard.SetImage(img)
            End Using
            Return True
        End Function

    End Class
End Namespace

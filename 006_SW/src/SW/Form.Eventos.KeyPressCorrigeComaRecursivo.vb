Imports WF = System.Windows.Forms

Namespace SW.Form

    ' What 027 calls: the decimal-separator correction of a container, saying
    ' whether the text boxes inside it are included.
    Partial Public Class __Eventos

        Public Sub KeyPress_CorrigeComa(contenedor As WF.Control, recursivo As Boolean)
            __KeyPress_CorrigeComa(contenedor, recursivo)
        End Sub

    End Class

End Namespace

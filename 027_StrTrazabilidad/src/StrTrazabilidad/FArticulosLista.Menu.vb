Namespace StrTrazabilidad

    ' What FArticulosLista calls: a menu's entries shown as a pop-up
    ' over a control (the classification tree's right click).
    Partial Public Class FArticulosLista

        Private Sub PopUp(Control As Control, Menu As ToolStripMenuItem, X As Integer, Y As Integer)
            If Menu Is Nothing OrElse Control Is Nothing Then Return
            Menu.DropDown.Show(Control, New Point(X, Y))
        End Sub

    End Class

End Namespace

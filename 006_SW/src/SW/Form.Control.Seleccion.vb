Imports WF = System.Windows.Forms

Namespace SW.Form
    Partial Public Class Control
        ''' <summary>
        ''' The chosen items of a list as text: the first columnas columns of each item joined by
        ''' separadorCampos, the items joined by separadorLineas. "" when none is chosen (with
        ''' avisar the user is told).
        ''' </summary>
        Public Shared Function Seleccion(lv As WF.ListView, Optional separadorCampos As String = vbTab, Optional separadorLineas As String = vbCrLf,
                                         Optional columnas As Integer = 1, Optional avisar As Boolean = True) As String
            If lv.SelectedItems.Count = 0 Then
                If avisar Then Util.DarMensaje("No hay nada seleccionado")
                Return ""
            End If
            Return String.Join(separadorLineas, lv.SelectedItems.Cast(Of WF.ListViewItem).Select(
                Function(it) String.Join(separadorCampos, it.SubItems.Cast(Of WF.ListViewItem.ListViewSubItem).Take(columnas).Select(Function(s) s.Text))))
        End Function
    End Class
End Namespace

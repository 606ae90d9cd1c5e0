Imports WF = System.Windows.Forms

Namespace StrControles

' Mono's grid builds its auto-generated columns again when its window is made (a tab page
' shown for the first time), which drops what a form set on them (hidden, widths, read-only,
' colours); the new columns take the settings of the ones they replace, as the grid keeps them
' on Windows.
Partial Public Class StrDataGr

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        Dim antes = Columns.Cast(Of WF.DataGridViewColumn).ToList
        MyBase.OnHandleCreated(e)
        For Each c In antes
            If Not Columns.Contains(c.Name) OrElse Columns(c.Name) Is c Then Continue For
            Dim n = Columns(c.Name)
            n.Visible = c.Visible : n.Width = c.Width : n.ReadOnly = c.ReadOnly : n.SortMode = c.SortMode
            n.DefaultCellStyle = c.DefaultCellStyle
        Next
    End Sub

End Class

End Namespace

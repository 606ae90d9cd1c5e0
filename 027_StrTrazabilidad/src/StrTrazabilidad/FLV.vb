Namespace StrTrazabilidad
    ''' <summary>A list shown by itself: its caller fills LV (columns and rows) and shows it; the rows can be copied.</summary>
    Public Class FLV
        Inherits Form
        Friend WithEvents LV As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .GridLines = True}

        Public Sub New()
            Text = "Lista"
            Size = New Size(900, 560)
            Dim barra As New ToolStrip
            barra.Items.Add("Copiar", Nothing, Sub() Copiar())
            barra.Items.Add("Cerrar", Nothing, Sub() Close())
            Controls.Add(LV)
            Controls.Add(barra)
        End Sub

        ''' <summary>Copies the list (columns and rows, tab separated) to the clipboard.</summary>
        Private Sub Copiar()
            Dim sb As New Text.StringBuilder
            sb.AppendLine(String.Join(vbTab, LV.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text)))
            For Each it As ListViewItem In LV.Items
                sb.AppendLine(String.Join(vbTab, it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
            Next
            Clipboard.SetText(sb.ToString)
        End Sub
    End Class
End Namespace

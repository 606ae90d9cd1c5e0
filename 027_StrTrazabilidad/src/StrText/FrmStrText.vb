' A small editor: a RichTextBox under a toolbar for new, open, save and save as. _archivo holds
' the current path; it decides both the window title and whether saving must ask for a name. Files
' ending in .rtf use RichTextBox's RTF load and save, keeping formatting, and any other file is
' read and written as plain text.
Namespace StrText
    ''' <summary>
    ''' "Vantix Text", the program's text editor (menu Programas): its own source is not in this
    ''' project, so this is its plainest working form: a text or RTF document opened, edited and saved.
    ''' </summary>
    Public Class FrmStrText
        Inherits Form
        Private ReadOnly Texto As New RichTextBox With {.Dock = DockStyle.Fill, .AcceptsTab = True}
        Private _archivo As String = ""

        Public Sub New()
            Text = "Vantix Text"
            Size = New Size(800, 600)
            Dim barra As New ToolStrip
            barra.Items.Add("Nuevo", Nothing, Sub() Nuevo())
            barra.Items.Add("Abrir", Nothing, Sub() Abrir())
            barra.Items.Add("Grabar", Nothing, Sub() Grabar(False))
            barra.Items.Add("Grabar como", Nothing, Sub() Grabar(True))
            Controls.Add(Texto)
            Controls.Add(barra)
        End Sub

        Private Sub Nuevo()
            Texto.Clear()
            _archivo = ""
            Text = "Vantix Text"
        End Sub

        ''' <summary>
        ''' Public, so a caller can pass a path and skip the dialog.
        ''' </summary>
        Public Sub Abrir(Optional archivo As String = "")
            If archivo = "" Then
                Using d As New OpenFileDialog With {.Filter = "Texto (*.txt;*.rtf)|*.txt;*.rtf|Todos|*.*"}
                    If d.ShowDialog(Me) <> DialogResult.OK Then Return
                    archivo = d.FileName
                End Using
            End If
            ' The extension test ignores case, so ".RTF" also loads as RTF.
            If archivo.EndsWith(".rtf", StringComparison.OrdinalIgnoreCase) Then Texto.LoadFile(archivo) Else Texto.Text = IO.File.ReadAllText(archivo)
            _archivo = archivo
            Text = "Vantix Text - " & IO.Path.GetFileName(archivo)
        End Sub

        Private Sub Grabar(preguntar As Boolean)
            ' The dialog appears for "Grabar como", or for a new document that has no path yet.
            If preguntar OrElse _archivo = "" Then
                Using d As New SaveFileDialog With {.Filter = "Texto (*.txt)|*.txt|RTF (*.rtf)|*.rtf", .FileName = _archivo}
                    If d.ShowDialog(Me) <> DialogResult.OK Then Return
                    _archivo = d.FileName
                End Using
            End If
            ' Saving under a non-.rtf name writes only the plain text and drops formatting.
            If _archivo.EndsWith(".rtf", StringComparison.OrdinalIgnoreCase) Then Texto.SaveFile(_archivo) Else IO.File.WriteAllText(_archivo, Texto.Text)
            Text = "Vantix Text - " & IO.Path.GetFileName(_archivo)
        End Sub
    End Class
End Namespace

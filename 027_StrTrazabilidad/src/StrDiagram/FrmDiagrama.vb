' A small diagram window. A toolbar adds text boxes to a white canvas panel, and a box follows the
' mouse while dragged with the left button. The canvas draws a straight line from each box's
' centre to the centre of the box added before it, using the Controls order for both placement and
' lines. Saving renders the canvas to a PNG file.
Namespace StrDiagram
    ''' <summary>
    ''' The diagram editor (menu Programas › Diagramas): its own source is not in this project, so
    ''' this is its plainest working form: boxes with a text, added, moved with the mouse, joined
    ''' in the order they were added, and saved as an image.
    ''' </summary>
    Public Class FrmDiagrama
        Inherits Form
        Private ReadOnly Lienzo As New Panel With {.Dock = DockStyle.Fill, .BackColor = Color.White}
        Private _arrastre As Point

        Public Sub New()
            Text = "Diagramas"
            Size = New Size(800, 600)
            Dim barra As New ToolStrip
            barra.Items.Add("Nueva caja", Nothing, Sub() NuevaCaja())
            barra.Items.Add("Grabar imagen", Nothing, Sub() GrabarImagen())
            ' The canvas is added before the toolbar; docking handles the toolbar first, so it
            ' takes the top and the fill gets what remains.
            Controls.Add(Lienzo)
            Controls.Add(barra)
            AddHandler Lienzo.Paint, AddressOf Lienzo_Paint
        End Sub

        Private Sub NuevaCaja()
            ' The default answer is the window title; Cancel returns "" and adds no box.
            Dim t As String = InputBox("Texto de la caja", Text)
            If t = "" Then Return
            Dim c As New Label With {.Text = t, .AutoSize = False, .Size = New Size(140, 50), .BorderStyle = BorderStyle.FixedSingle,
                                     .TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.LightYellow,
                                     .Location = New Point(20 + 30 * Lienzo.Controls.Count, 20 + 30 * Lienzo.Controls.Count)}
            ' _arrastre is shared by all boxes and holds the grab point inside whichever box was
            ' pressed last.
            AddHandler c.MouseDown, Sub(s, e) _arrastre = e.Location
            AddHandler c.MouseMove, Sub(s, e)
                                        If e.Button <> MouseButtons.Left Then Return
                                        ' e is relative to the moving box, so adding the pointer's
                                        ' offset from the grab point keeps that point under the
                                        ' cursor.
                                        c.Left += e.X - _arrastre.X
                                        c.Top += e.Y - _arrastre.Y
                                        Lienzo.Invalidate()
                                    End Sub
            Lienzo.Controls.Add(c)
            Lienzo.Invalidate()
        End Sub

        Private Sub Lienzo_Paint(sender As Object, e As PaintEventArgs)
            ' n boxes give n − 1 lines; with none or one the loop does not run.
            For i = 1 To Lienzo.Controls.Count - 1
                Dim a = Lienzo.Controls(i - 1).Bounds, b = Lienzo.Controls(i).Bounds
                ' A 140×50 box at (20, 20) has its centre at (90, 45).
                e.Graphics.DrawLine(Pens.Black, a.Left + a.Width \ 2, a.Top + a.Height \ 2, b.Left + b.Width \ 2, b.Top + b.Height \ 2)
            Next
        End Sub

        Private Sub GrabarImagen()
            Using d As New SaveFileDialog With {.Filter = "PNG (*.png)|*.png"}
                If d.ShowDialog(Me) <> DialogResult.OK Then Return
                Using bmp As New Bitmap(Lienzo.Width, Lienzo.Height)
                    Lienzo.DrawToBitmap(bmp, New Rectangle(Point.Empty, Lienzo.Size))
                    bmp.Save(d.FileName, Imaging.ImageFormat.Png)
                End Using
            End Using
        End Sub
    End Class
End Namespace

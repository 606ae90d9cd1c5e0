' Base dialog for simple entry windows. Derived windows add rows with Campo, Casilla or Fila into
' a two-column table (label, control) and override Aceptar. The Aceptar button, which is also the
' Enter key, sets OK only when Aceptar returns True, so False keeps the dialog open. Cancelar
' closes with Cancel through its DialogResult and Esc.
Namespace StrTrazabilidad
    ''' <summary>
    ''' The plain dialog that the program's simple entry windows derive from: labelled
    ''' fields one under another, Aceptar and Cancelar. Aceptar closes with OK when
    ''' the derived window's Aceptar accepts.
    ''' </summary>
    Public Class FDialogoCampos
        Inherits Form
        Protected ReadOnly Panel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True, .Padding = New Padding(8)}
        Protected ReadOnly Pie As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 38, .FlowDirection = FlowDirection.RightToLeft}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(460, 320)
            ' The first column shrinks to the widest label, and the second column takes all the
            ' remaining width.
            Panel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            Dim bCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim bAceptar As New Button With {.Text = "Aceptar"}
            AddHandler bAceptar.Click, Sub()
                                           ' Setting DialogResult on a modal form closes it, so a
                                           ' False from Aceptar leaves the dialog open for
                                           ' corrections.
                                           If Aceptar() Then DialogResult = DialogResult.OK
                                       End Sub
            ' The footer flows right to left, so Cancelar, added first, sits at the right edge
            ' with Aceptar to its left.
            Pie.Controls.AddRange({bCancelar, bAceptar})
            AcceptButton = bAceptar
            CancelButton = bCancelar
            ' The panel that fills the form is added before the footer, so the footer docks first
            ' and the fields do not cover it.
            Controls.Add(Panel)
            Controls.Add(Pie)
        End Sub

        Protected Function Campo(etiqueta As String, Optional valor As String = "", Optional ancho As Integer = 200) As TextBox
            Dim t As New TextBox With {.Text = valor, .Width = ancho}
            Fila(etiqueta, t)
            Return t
        End Function

        Protected Function Casilla(texto As String, Optional marcada As Boolean = False) As CheckBox
            Dim c As New CheckBox With {.Text = texto, .Checked = marcada, .AutoSize = True}
            ' The empty label takes the first column, so the check box lines up with the other
            ' fields in the second column.
            Fila("", c)
            Return c
        End Function

        Protected Sub Fila(etiqueta As String, c As Control)
            ' With two columns, each label-then-control pair fills exactly one row. A label
            ' anchored only Left is centred vertically in its cell.
            Panel.Controls.Add(New Label With {.Text = etiqueta, .AutoSize = True, .Anchor = AnchorStyles.Left})
            Panel.Controls.Add(c)
        End Sub

        ''' <summary>Does the dialog's work; True closes it with OK.</summary>
        Protected Overridable Function Aceptar() As Boolean
            ' By default the dialog accepts unconditionally.
            Return True
        End Function
    End Class
End Namespace

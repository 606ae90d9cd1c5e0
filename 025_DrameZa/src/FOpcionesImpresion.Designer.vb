<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FOpcionesImpresion
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CoImpresora As System.Windows.Forms.ComboBox
    Friend WithEvents NCopias As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChVistaPrevia As System.Windows.Forms.CheckBox
    Friend WithEvents ChMostrarEstado As System.Windows.Forms.CheckBox
    Friend WithEvents ChBuffer As System.Windows.Forms.CheckBox
    Friend WithEvents ChGenerarPdf As System.Windows.Forms.CheckBox
    Friend WithEvents TArchivoPdf As System.Windows.Forms.TextBox
    Friend WithEvents BArchivoPdf As System.Windows.Forms.Button
    Friend WithEvents ChAbrirPdf As System.Windows.Forms.CheckBox
    Friend WithEvents ChEnviarMail As System.Windows.Forms.CheckBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Panel = New System.Windows.Forms.TableLayoutPanel()
        Me.CoImpresora = New System.Windows.Forms.ComboBox()
        Me.NCopias = New System.Windows.Forms.NumericUpDown()
        Me.ChVistaPrevia = New System.Windows.Forms.CheckBox() With {.Text = "Vista previa", .AutoSize = True}
        Me.ChMostrarEstado = New System.Windows.Forms.CheckBox() With {.Text = "Mostrar el estado de la impresión", .AutoSize = True}
        Me.ChBuffer = New System.Windows.Forms.CheckBox() With {.Text = "Imprimir en el buffer", .AutoSize = True}
        Me.ChGenerarPdf = New System.Windows.Forms.CheckBox() With {.Text = "Generar PDF", .AutoSize = True}
        Me.TArchivoPdf = New System.Windows.Forms.TextBox() With {.Dock = DockStyle.Fill}
        Me.BArchivoPdf = New System.Windows.Forms.Button() With {.Text = "...", .Width = 30}
        Me.ChAbrirPdf = New System.Windows.Forms.CheckBox() With {.Text = "Abrir el PDF", .AutoSize = True}
        Me.ChEnviarMail = New System.Windows.Forms.CheckBox() With {.Text = "Enviar el PDF por correo", .AutoSize = True}
        Me.BAceptar = New System.Windows.Forms.Button() With {.Text = "Aceptar"}
        Me.BCancelar = New System.Windows.Forms.Button() With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
        Me.CoImpresora.Dock = DockStyle.Fill
        Me.NCopias.Minimum = 0
        Me.NCopias.Maximum = 999
        Me.Panel.Dock = DockStyle.Fill
        Me.Panel.ColumnCount = 3
        Me.Panel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Me.Panel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.Panel.Controls.Add(New Label() With {.Text = "Impresora", .AutoSize = True}, 0, 0)
        Me.Panel.Controls.Add(Me.CoImpresora, 1, 0)
        Me.Panel.Controls.Add(New Label() With {.Text = "Copias (0: las del informe)", .AutoSize = True}, 0, 1)
        Me.Panel.Controls.Add(Me.NCopias, 1, 1)
        Me.Panel.Controls.Add(Me.ChVistaPrevia, 1, 2)
        Me.Panel.Controls.Add(Me.ChMostrarEstado, 1, 3)
        Me.Panel.Controls.Add(Me.ChBuffer, 1, 4)
        Me.Panel.Controls.Add(Me.ChGenerarPdf, 0, 5)
        Me.Panel.Controls.Add(Me.TArchivoPdf, 1, 5)
        Me.Panel.Controls.Add(Me.BArchivoPdf, 2, 5)
        Me.Panel.Controls.Add(Me.ChAbrirPdf, 1, 6)
        Me.Panel.Controls.Add(Me.ChEnviarMail, 1, 7)
        Me.Panel.Controls.Add(Me.BCancelar, 2, 8)
        Me.Panel.Controls.Add(Me.BAceptar, 1, 8)
        Me.BAceptar.Anchor = AnchorStyles.Right
        Me.Controls.Add(Me.Panel)
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(480, 290)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Opciones de impresión"
    End Sub
End Class

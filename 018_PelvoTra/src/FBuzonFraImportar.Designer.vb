<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FBuzonFraImportar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_ImportarAlbV = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImportarFraV = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSPB_Info = New System.Windows.Forms.ToolStripProgressBar()
        Me.TSL_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_InfoN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GrOpciones = New System.Windows.Forms.GroupBox()
        Me.ChImportarClientes = New System.Windows.Forms.CheckBox()
        Me.ChInfoLineas = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GrOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ImportarAlbV, Me.TSB_ImportarFraV, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(426, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_ImportarAlbV
        '
        Me.TSB_ImportarAlbV.Image = Global.PelvoTra.My.Resources.Resources.Entrar_16
        Me.TSB_ImportarAlbV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImportarAlbV.Name = "TSB_ImportarAlbV"
        Me.TSB_ImportarAlbV.Size = New System.Drawing.Size(126, 22)
        Me.TSB_ImportarAlbV.Text = "Importar albaranes"
        '
        'TSB_ImportarFraV
        '
        Me.TSB_ImportarFraV.Image = Global.PelvoTra.My.Resources.Resources.Entrar_16
        Me.TSB_ImportarFraV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImportarFraV.Name = "TSB_ImportarFraV"
        Me.TSB_ImportarFraV.Size = New System.Drawing.Size(118, 22)
        Me.TSB_ImportarFraV.Text = "&Importar facturas"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = Global.PelvoTra.My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPB_Info, Me.TSL_Info, Me.TSL_InfoN})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 156)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(426, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSPB_Info
        '
        Me.TSPB_Info.Name = "TSPB_Info"
        Me.TSPB_Info.Size = New System.Drawing.Size(200, 16)
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(13, 17)
        Me.TSL_Info.Text = ".."
        '
        'TSL_InfoN
        '
        Me.TSL_InfoN.Name = "TSL_InfoN"
        Me.TSL_InfoN.Size = New System.Drawing.Size(24, 17)
        Me.TSL_InfoN.Text = "../.."
        '
        'GrOpciones
        '
        Me.GrOpciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrOpciones.Controls.Add(Me.ChImportarClientes)
        Me.GrOpciones.Controls.Add(Me.ChInfoLineas)
        Me.GrOpciones.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrOpciones.Location = New System.Drawing.Point(12, 28)
        Me.GrOpciones.Name = "GrOpciones"
        Me.GrOpciones.Size = New System.Drawing.Size(399, 80)
        Me.GrOpciones.TabIndex = 2
        Me.GrOpciones.TabStop = False
        Me.GrOpciones.Text = "Opciones"
        '
        'ChImportarClientes
        '
        Me.ChImportarClientes.AutoSize = True
        Me.ChImportarClientes.Checked = True
        Me.ChImportarClientes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChImportarClientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChImportarClientes.Location = New System.Drawing.Point(50, 22)
        Me.ChImportarClientes.Name = "ChImportarClientes"
        Me.ChImportarClientes.Size = New System.Drawing.Size(217, 17)
        Me.ChImportarClientes.TabIndex = 5
        Me.ChImportarClientes.Text = "Importar antes buzón de nuevos clientes"
        Me.ChImportarClientes.UseVisualStyleBackColor = True
        '
        'ChInfoLineas
        '
        Me.ChInfoLineas.AutoSize = True
        Me.ChInfoLineas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChInfoLineas.Location = New System.Drawing.Point(50, 44)
        Me.ChInfoLineas.Name = "ChInfoLineas"
        Me.ChInfoLineas.Size = New System.Drawing.Size(275, 17)
        Me.ChInfoLineas.TabIndex = 4
        Me.ChInfoLineas.Text = "Mostrar información valores de cada línea de factura"
        Me.ChInfoLineas.UseVisualStyleBackColor = True
        '
        'FBuzonFraImportar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 178)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrOpciones)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FBuzonFraImportar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importación de albaranes y facturas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GrOpciones.ResumeLayout(False)
        Me.GrOpciones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_ImportarFraV As ToolStripButton
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents TSPB_Info As ToolStripProgressBar
    Friend WithEvents TSL_Info As ToolStripStatusLabel
    Friend WithEvents GrOpciones As GroupBox
    Friend WithEvents ChInfoLineas As CheckBox
    Friend WithEvents ChImportarClientes As CheckBox
    Friend WithEvents TSL_InfoN As ToolStripStatusLabel
    Friend WithEvents TSB_ImportarAlbV As ToolStripButton
End Class

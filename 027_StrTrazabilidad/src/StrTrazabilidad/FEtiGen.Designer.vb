Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEtiGen
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEtiGen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPausa = New System.Windows.Forms.TextBox()
        Me.GrNEti = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TNEti = New System.Windows.Forms.TextBox()
        Me.GrContador = New System.Windows.Forms.GroupBox()
        Me.THasta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TDesde = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RaNEti = New System.Windows.Forms.RadioButton()
        Me.RaContador = New System.Windows.Forms.RadioButton()
        Me.BEtiquetas = New System.Windows.Forms.Button()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Contadores = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StrEtiquetado1 = New CalriRia.StrEtiquetado()
        Me.GroupBox1.SuspendLayout()
        Me.GrNEti.SuspendLayout()
        Me.GrContador.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TPausa)
        Me.GroupBox1.Controls.Add(Me.GrNEti)
        Me.GroupBox1.Controls.Add(Me.GrContador)
        Me.GroupBox1.Controls.Add(Me.RaNEti)
        Me.GroupBox1.Controls.Add(Me.RaContador)
        Me.GroupBox1.Controls.Add(Me.BEtiquetas)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(582, 174)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(529, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "ms"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(414, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Pausa"
        '
        'TPausa
        '
        Me.TPausa.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPausa.Location = New System.Drawing.Point(457, 132)
        Me.TPausa.Name = "TPausa"
        Me.TPausa.Size = New System.Drawing.Size(67, 26)
        Me.TPausa.TabIndex = 16
        '
        'GrNEti
        '
        Me.GrNEti.Controls.Add(Me.Label1)
        Me.GrNEti.Controls.Add(Me.TNEti)
        Me.GrNEti.Location = New System.Drawing.Point(178, 54)
        Me.GrNEti.Name = "GrNEti"
        Me.GrNEti.Size = New System.Drawing.Size(388, 63)
        Me.GrNEti.TabIndex = 15
        Me.GrNEti.TabStop = False
        Me.GrNEti.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Nº etiquetas"
        '
        'TNEti
        '
        Me.TNEti.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNEti.Location = New System.Drawing.Point(150, 18)
        Me.TNEti.Name = "TNEti"
        Me.TNEti.Size = New System.Drawing.Size(100, 32)
        Me.TNEti.TabIndex = 12
        '
        'GrContador
        '
        Me.GrContador.Controls.Add(Me.THasta)
        Me.GrContador.Controls.Add(Me.Label3)
        Me.GrContador.Controls.Add(Me.TDesde)
        Me.GrContador.Controls.Add(Me.Label2)
        Me.GrContador.Location = New System.Drawing.Point(178, 19)
        Me.GrContador.Name = "GrContador"
        Me.GrContador.Size = New System.Drawing.Size(388, 73)
        Me.GrContador.TabIndex = 11
        Me.GrContador.TabStop = False
        Me.GrContador.Text = "Contador"
        '
        'THasta
        '
        Me.THasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THasta.Location = New System.Drawing.Point(239, 23)
        Me.THasta.Name = "THasta"
        Me.THasta.Size = New System.Drawing.Size(100, 32)
        Me.THasta.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(184, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Hasta"
        '
        'TDesde
        '
        Me.TDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDesde.Location = New System.Drawing.Point(76, 23)
        Me.TDesde.Name = "TDesde"
        Me.TDesde.Size = New System.Drawing.Size(100, 32)
        Me.TDesde.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Desde"
        '
        'RaNEti
        '
        Me.RaNEti.AutoSize = True
        Me.RaNEti.Location = New System.Drawing.Point(35, 79)
        Me.RaNEti.Name = "RaNEti"
        Me.RaNEti.Size = New System.Drawing.Size(115, 17)
        Me.RaNEti.TabIndex = 14
        Me.RaNEti.Text = "Por nº de etiquetas"
        Me.RaNEti.UseVisualStyleBackColor = True
        '
        'RaContador
        '
        Me.RaContador.AutoSize = True
        Me.RaContador.Checked = True
        Me.RaContador.Location = New System.Drawing.Point(35, 42)
        Me.RaContador.Name = "RaContador"
        Me.RaContador.Size = New System.Drawing.Size(86, 17)
        Me.RaContador.TabIndex = 13
        Me.RaContador.TabStop = True
        Me.RaContador.Text = "Por contador"
        Me.RaContador.UseVisualStyleBackColor = True
        '
        'BEtiquetas
        '
        Me.BEtiquetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEtiquetas.Image = My.Resources.Imagenes.Etiquetas
        Me.BEtiquetas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEtiquetas.Location = New System.Drawing.Point(178, 123)
        Me.BEtiquetas.Name = "BEtiquetas"
        Me.BEtiquetas.Size = New System.Drawing.Size(192, 45)
        Me.BEtiquetas.TabIndex = 10
        Me.BEtiquetas.Text = "(F3) Sacar etiquetas"
        Me.BEtiquetas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEtiquetas.UseVisualStyleBackColor = True
        '
        'LInfoCom
        '
        Me.LInfoCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.BackColor = System.Drawing.Color.Transparent
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.Location = New System.Drawing.Point(208, 323)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(19, 13)
        Me.LInfoCom.TabIndex = 50
        Me.LInfoCom.Text = "..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Contadores, Me.ToolStripSeparator1, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(616, 25)
        Me.ToolStrip1.TabIndex = 51
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Contadores
        '
        Me.TSB_Contadores.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Contadores.Image = CType(resources.GetObject("TSB_Contadores.Image"), System.Drawing.Image)
        Me.TSB_Contadores.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Contadores.Name = "TSB_Contadores"
        Me.TSB_Contadores.Size = New System.Drawing.Size(102, 22)
        Me.TSB_Contadores.Text = "Otros contadores"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Cerrar.Text = "(F11) Cerrar"
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrEtiquetado1.Caption = "F10-Eti"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(325, 295)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(275, 60)
        Me.StrEtiquetado1.TabIndex = 102
        '
        'FEtiGen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 367)
        Me.Controls.Add(Me.StrEtiquetado1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LInfoCom)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimizeBox = False
        Me.Name = "FEtiGen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Etiquetas genéricas"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrNEti.ResumeLayout(False)
        Me.GrNEti.PerformLayout()
        Me.GrContador.ResumeLayout(False)
        Me.GrContador.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TNEti As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BEtiquetas As Button
    Friend WithEvents LInfoCom As Label
    Friend WithEvents GrContador As GroupBox
    Friend WithEvents THasta As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TDesde As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents GrNEti As GroupBox
    Friend WithEvents RaNEti As RadioButton
    Friend WithEvents RaContador As RadioButton
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Contadores As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TPausa As TextBox
    Friend WithEvents StrEtiquetado1 As CalriRia.StrEtiquetado
End Class
End Namespace

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConexionSeleccionar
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.LV = New System.Windows.Forms.ListView()
        Me.Numero = New System.Windows.Forms.ColumnHeader()
        Me.Conexion = New System.Windows.Forms.ColumnHeader()
        Me.ServidorSQL = New System.Windows.Forms.ColumnHeader()
        Me.BaseDatos = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(544, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'LV
        '
        Me.LV.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Numero, Me.Conexion, Me.ServidorSQL, Me.BaseDatos})
        Me.LV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(8, 33)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(526, 255)
        Me.LV.TabIndex = 1
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'Numero
        '
        Me.Numero.Text = "Nº"
        Me.Numero.Width = 31
        '
        'Conexion
        '
        Me.Conexion.Text = "Nombre de conexión"
        Me.Conexion.Width = 138
        '
        'ServidorSQL
        '
        Me.ServidorSQL.Text = "Servidor SQL"
        Me.ServidorSQL.Width = 178
        '
        'BaseDatos
        '
        Me.BaseDatos.Text = "Base de datos"
        Me.BaseDatos.Width = 136
        '
        'FConexionSeleccionar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 296)
        Me.ControlBox = False
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FConexionSeleccionar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleccionar conexión"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
	Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
	Friend WithEvents LV As System.Windows.Forms.ListView
	Friend WithEvents Conexion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ServidorSQL As System.Windows.Forms.ColumnHeader
    Friend WithEvents BaseDatos As System.Windows.Forms.ColumnHeader
    Friend WithEvents Numero As System.Windows.Forms.ColumnHeader
End Class
End Namespace

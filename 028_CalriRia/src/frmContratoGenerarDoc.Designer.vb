<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContratoGenerarDoc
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
		PanelTop = New DevExpress.XtraEditors.PanelControl()
		DirectCast(PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
		SuspendLayout()
		' 
		' PanelTop
		' 
		PanelTop.Dock = DockStyle.Top
		PanelTop.Location = New Point(0, 0)
		PanelTop.Name = "PanelTop"
		PanelTop.Size = New Size(837, 67)
		PanelTop.TabIndex = 0
		' 
		' FrmContratoGenerarDoc
		' 
		AutoScaleDimensions = New SizeF(6F, 13F)
		AutoScaleMode = AutoScaleMode.Font
		ClientSize = New Size(837, 524)
		Controls.Add(PanelTop)
		Name = "FrmContratoGenerarDoc"
		Text = "Generar documento desde contrato"
		DirectCast(PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
		ResumeLayout(False)
	End Sub

	Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
End Class

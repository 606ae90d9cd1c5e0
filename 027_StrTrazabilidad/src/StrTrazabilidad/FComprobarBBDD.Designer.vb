Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FComprobarBBDD
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Friend WithEvents BAceptar As System.Windows.Forms.Button
	Friend WithEvents BCancelar As System.Windows.Forms.Button
	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListaLog = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListaLogResumen = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(78, 429)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(234, 44)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "(F3) Comprobar base de datos"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = True
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Image = My.Resources.Imagenes.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(352, 429)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(174, 44)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Omitir comprobación"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'ListaLog
        '
        Me.ListaLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaLog.FormattingEnabled = True
        Me.ListaLog.HorizontalScrollbar = True
        Me.ListaLog.ItemHeight = 14
        Me.ListaLog.Location = New System.Drawing.Point(55, 222)
        Me.ListaLog.Name = "ListaLog"
        Me.ListaLog.ScrollAlwaysVisible = True
        Me.ListaLog.Size = New System.Drawing.Size(495, 130)
        Me.ListaLog.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(52, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(434, 29)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Se comprobará la estructura de todas las empresas definidas (y que no tengan la o" & _
            "pción de comprobar BBDD desactivada)"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(52, 370)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(507, 56)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "SI NO CONOCE ESTA PANTALLA, SIMPLEMENTE PULSE OMITIR COMPROBACION"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListaLogResumen
        '
        Me.ListaLogResumen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaLogResumen.FormattingEnabled = True
        Me.ListaLogResumen.HorizontalScrollbar = True
        Me.ListaLogResumen.ItemHeight = 14
        Me.ListaLogResumen.Location = New System.Drawing.Point(55, 50)
        Me.ListaLogResumen.Name = "ListaLogResumen"
        Me.ListaLogResumen.ScrollAlwaysVisible = True
        Me.ListaLogResumen.Size = New System.Drawing.Size(495, 158)
        Me.ListaLogResumen.TabIndex = 5
        '
        'FComprobarBBDD
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(608, 493)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListaLogResumen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListaLog)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FComprobarBBDD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comprobar estructura de la base de datos"
        Me.ResumeLayout(False)

	End Sub
#End Region 
    Friend WithEvents ListaLog As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListaLogResumen As System.Windows.Forms.ListBox
End Class
End Namespace

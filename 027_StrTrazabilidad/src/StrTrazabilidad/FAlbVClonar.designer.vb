Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVClonar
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
        Me.GrDocumento = New System.Windows.Forms.GroupBox()
        Me.LNombreTercero = New System.Windows.Forms.Label()
        Me.LCodTercero = New System.Windows.Forms.Label()
        Me.LLCodTercero = New System.Windows.Forms.Label()
        Me.LCodPedido = New System.Windows.Forms.Label()
        Me.LLCodPedido = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrNuevoDoc = New System.Windows.Forms.GroupBox()
        Me.ChActualizarPrecios = New System.Windows.Forms.CheckBox()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.ChGenerarPedido = New System.Windows.Forms.CheckBox()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.ChAbrir = New System.Windows.Forms.CheckBox()
        Me.GrAcciones = New System.Windows.Forms.GroupBox()
        Me.ChImprimir = New System.Windows.Forms.CheckBox()
        Me.ChCambiarSigno = New System.Windows.Forms.CheckBox()
        Me.GrDocumento.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GrNuevoDoc.SuspendLayout()
        Me.GrAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDocumento
        '
        Me.GrDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDocumento.Controls.Add(Me.LNombreTercero)
        Me.GrDocumento.Controls.Add(Me.LCodTercero)
        Me.GrDocumento.Controls.Add(Me.LLCodTercero)
        Me.GrDocumento.Controls.Add(Me.LCodPedido)
        Me.GrDocumento.Controls.Add(Me.LLCodPedido)
        Me.GrDocumento.Location = New System.Drawing.Point(12, 42)
        Me.GrDocumento.Name = "GrDocumento"
        Me.GrDocumento.Size = New System.Drawing.Size(580, 87)
        Me.GrDocumento.TabIndex = 0
        Me.GrDocumento.TabStop = False
        Me.GrDocumento.Text = "Documento"
        '
        'LNombreTercero
        '
        Me.LNombreTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreTercero.Location = New System.Drawing.Point(283, 47)
        Me.LNombreTercero.Name = "LNombreTercero"
        Me.LNombreTercero.Size = New System.Drawing.Size(291, 23)
        Me.LNombreTercero.TabIndex = 4
        Me.LNombreTercero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCodTercero
        '
        Me.LCodTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodTercero.Location = New System.Drawing.Point(123, 47)
        Me.LCodTercero.Name = "LCodTercero"
        Me.LCodTercero.Size = New System.Drawing.Size(154, 23)
        Me.LCodTercero.TabIndex = 3
        Me.LCodTercero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLCodTercero
        '
        Me.LLCodTercero.AutoSize = True
        Me.LLCodTercero.Location = New System.Drawing.Point(17, 52)
        Me.LLCodTercero.Name = "LLCodTercero"
        Me.LLCodTercero.Size = New System.Drawing.Size(39, 13)
        Me.LLCodTercero.TabIndex = 2
        Me.LLCodTercero.Text = "Cliente"
        '
        'LCodPedido
        '
        Me.LCodPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodPedido.Location = New System.Drawing.Point(123, 23)
        Me.LCodPedido.Name = "LCodPedido"
        Me.LCodPedido.Size = New System.Drawing.Size(154, 23)
        Me.LCodPedido.TabIndex = 1
        Me.LCodPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLCodPedido
        '
        Me.LLCodPedido.AutoSize = True
        Me.LLCodPedido.Location = New System.Drawing.Point(17, 28)
        Me.LLCodPedido.Name = "LLCodPedido"
        Me.LLCodPedido.Size = New System.Drawing.Size(90, 13)
        Me.LLCodPedido.TabIndex = 0
        Me.LLCodPedido.Text = "Código de pedido"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(604, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GrNuevoDoc
        '
        Me.GrNuevoDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrNuevoDoc.Controls.Add(Me.ChCambiarSigno)
        Me.GrNuevoDoc.Controls.Add(Me.ChActualizarPrecios)
        Me.GrNuevoDoc.Controls.Add(Me.BFecha)
        Me.GrNuevoDoc.Controls.Add(Me.TFecha)
        Me.GrNuevoDoc.Controls.Add(Me.ChGenerarPedido)
        Me.GrNuevoDoc.Controls.Add(Me.LFecha)
        Me.GrNuevoDoc.Location = New System.Drawing.Point(12, 135)
        Me.GrNuevoDoc.Name = "GrNuevoDoc"
        Me.GrNuevoDoc.Size = New System.Drawing.Size(580, 83)
        Me.GrNuevoDoc.TabIndex = 1
        Me.GrNuevoDoc.TabStop = False
        Me.GrNuevoDoc.Text = "Datos del nuevo documento"
        '
        'ChActualizarPrecios
        '
        Me.ChActualizarPrecios.AutoSize = True
        Me.ChActualizarPrecios.Location = New System.Drawing.Point(271, 27)
        Me.ChActualizarPrecios.Name = "ChActualizarPrecios"
        Me.ChActualizarPrecios.Size = New System.Drawing.Size(233, 17)
        Me.ChActualizarPrecios.TabIndex = 1
        Me.ChActualizarPrecios.Text = "Actualizar precios por los de la tarifa vigente"
        Me.ChActualizarPrecios.UseVisualStyleBackColor = True
        '
        'BFecha
        '
        Me.BFecha.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha.Location = New System.Drawing.Point(168, 50)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha.Size = New System.Drawing.Size(33, 21)
        Me.BFecha.TabIndex = 4
        Me.BFecha.TabStop = False
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = False
        '
        'TFecha
        '
        Me.TFecha.AcceptsReturn = True
        Me.TFecha.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha.Location = New System.Drawing.Point(75, 50)
        Me.TFecha.MaxLength = 0
        Me.TFecha.Name = "TFecha"
        Me.TFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha.Size = New System.Drawing.Size(92, 20)
        Me.TFecha.TabIndex = 3
        '
        'ChGenerarPedido
        '
        Me.ChGenerarPedido.AutoSize = True
        Me.ChGenerarPedido.Location = New System.Drawing.Point(20, 27)
        Me.ChGenerarPedido.Name = "ChGenerarPedido"
        Me.ChGenerarPedido.Size = New System.Drawing.Size(237, 17)
        Me.ChGenerarPedido.TabIndex = 0
        Me.ChGenerarPedido.Text = "Generar el nuevo documento como PEDIDO"
        Me.ChGenerarPedido.UseVisualStyleBackColor = True
        '
        'LFecha
        '
        Me.LFecha.AutoSize = True
        Me.LFecha.Location = New System.Drawing.Point(17, 53)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(37, 13)
        Me.LFecha.TabIndex = 2
        Me.LFecha.Text = "Fecha"
        '
        'ChAbrir
        '
        Me.ChAbrir.AutoSize = True
        Me.ChAbrir.Checked = True
        Me.ChAbrir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAbrir.Location = New System.Drawing.Point(20, 39)
        Me.ChAbrir.Name = "ChAbrir"
        Me.ChAbrir.Size = New System.Drawing.Size(47, 17)
        Me.ChAbrir.TabIndex = 0
        Me.ChAbrir.Text = "Abrir"
        Me.ChAbrir.UseVisualStyleBackColor = True
        '
        'GrAcciones
        '
        Me.GrAcciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrAcciones.Controls.Add(Me.ChAbrir)
        Me.GrAcciones.Controls.Add(Me.ChImprimir)
        Me.GrAcciones.Location = New System.Drawing.Point(12, 224)
        Me.GrAcciones.Name = "GrAcciones"
        Me.GrAcciones.Size = New System.Drawing.Size(580, 83)
        Me.GrAcciones.TabIndex = 2
        Me.GrAcciones.TabStop = False
        Me.GrAcciones.Text = "Acciones a realizar con el nuevo documento"
        '
        'ChImprimir
        '
        Me.ChImprimir.AutoSize = True
        Me.ChImprimir.Location = New System.Drawing.Point(89, 39)
        Me.ChImprimir.Name = "ChImprimir"
        Me.ChImprimir.Size = New System.Drawing.Size(61, 17)
        Me.ChImprimir.TabIndex = 1
        Me.ChImprimir.Text = "Imprimir"
        Me.ChImprimir.UseVisualStyleBackColor = True
        '
        'ChCambiarSigno
        '
        Me.ChCambiarSigno.AutoSize = True
        Me.ChCambiarSigno.Location = New System.Drawing.Point(271, 52)
        Me.ChCambiarSigno.Name = "ChCambiarSigno"
        Me.ChCambiarSigno.Size = New System.Drawing.Size(297, 17)
        Me.ChCambiarSigno.TabIndex = 5
        Me.ChCambiarSigno.Text = "Cambiar el signo de las unidades (para generar un abono)"
        Me.ChCambiarSigno.UseVisualStyleBackColor = True
        '
        'FAlbVClonar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 317)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrAcciones)
        Me.Controls.Add(Me.GrNuevoDoc)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrDocumento)
        Me.KeyPreview = True
        Me.Name = "FAlbVClonar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clonar documento"
        Me.GrDocumento.ResumeLayout(False)
        Me.GrDocumento.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrNuevoDoc.ResumeLayout(False)
        Me.GrNuevoDoc.PerformLayout()
        Me.GrAcciones.ResumeLayout(False)
        Me.GrAcciones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrDocumento As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LLCodPedido As System.Windows.Forms.Label
    Friend WithEvents LNombreTercero As System.Windows.Forms.Label
    Friend WithEvents LCodTercero As System.Windows.Forms.Label
    Friend WithEvents LLCodTercero As System.Windows.Forms.Label
    Friend WithEvents LCodPedido As System.Windows.Forms.Label
    Friend WithEvents GrNuevoDoc As System.Windows.Forms.GroupBox
    Friend WithEvents LFecha As System.Windows.Forms.Label
    Friend WithEvents ChGenerarPedido As System.Windows.Forms.CheckBox
    Friend WithEvents ChActualizarPrecios As System.Windows.Forms.CheckBox
    Public WithEvents BFecha As System.Windows.Forms.Button
    Public WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents ChAbrir As System.Windows.Forms.CheckBox
    Friend WithEvents GrAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents ChImprimir As System.Windows.Forms.CheckBox
    Friend WithEvents ChCambiarSigno As System.Windows.Forms.CheckBox

End Class
End Namespace

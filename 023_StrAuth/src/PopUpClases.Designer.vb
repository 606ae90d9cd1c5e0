<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PopUpClases
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.LabelControlMemo = New DevExpress.XtraEditors.LabelControl()
        Me.BT_Cancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BT_Aceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.LUE_ListaValores = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.LUE_ListaValores.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControlMemo
        '
        Me.LabelControlMemo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControlMemo.Appearance.Options.UseFont = True
        Me.LabelControlMemo.Location = New System.Drawing.Point(56, 8)
        Me.LabelControlMemo.Name = "LabelControlMemo"
        Me.LabelControlMemo.Size = New System.Drawing.Size(185, 19)
        Me.LabelControlMemo.TabIndex = 5
        Me.LabelControlMemo.Text = "SELECCIONE LA CLASE"
        '
        'BT_Cancelar
        '
        Me.BT_Cancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Cancelar.Appearance.Options.UseFont = True
        Me.BT_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BT_Cancelar.Location = New System.Drawing.Point(581, 69)
        Me.BT_Cancelar.Name = "BT_Cancelar"
        Me.BT_Cancelar.Size = New System.Drawing.Size(158, 63)
        Me.BT_Cancelar.TabIndex = 7
        Me.BT_Cancelar.Text = "CANCELAR"
        '
        'BT_Aceptar
        '
        Me.BT_Aceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Aceptar.Appearance.Options.UseFont = True
        Me.BT_Aceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BT_Aceptar.Location = New System.Drawing.Point(56, 72)
        Me.BT_Aceptar.Name = "BT_Aceptar"
        Me.BT_Aceptar.Size = New System.Drawing.Size(158, 63)
        Me.BT_Aceptar.TabIndex = 6
        Me.BT_Aceptar.Text = "ACEPTAR"
        '
        'LUE_ListaValores
        '
        Me.LUE_ListaValores.Location = New System.Drawing.Point(59, 33)
        Me.LUE_ListaValores.Name = "LUE_ListaValores"
        Me.LUE_ListaValores.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.LUE_ListaValores.Properties.Appearance.Options.UseFont = True
        Me.LUE_ListaValores.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LUE_ListaValores.Properties.PopupView = Me.SearchLookUpEdit2View
        Me.LUE_ListaValores.Size = New System.Drawing.Size(680, 30)
        Me.LUE_ListaValores.TabIndex = 10
        '
        'SearchLookUpEdit2View
        '
        Me.SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        Me.SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'popUpClases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 153)
        Me.Controls.Add(Me.BT_Cancelar)
        Me.Controls.Add(Me.BT_Aceptar)
        Me.Controls.Add(Me.LabelControlMemo)
        Me.Controls.Add(Me.LUE_ListaValores)
        Me.Name = "popUpClases"
        Me.Text = "Introducción de datos"
        CType(Me.LUE_ListaValores.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BT_Cancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_Aceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControlMemo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_ListaValores As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView
End Class

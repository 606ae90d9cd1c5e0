<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PopUpMetodos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        LabelControlMemo = New DevExpress.XtraEditors.LabelControl()
        BT_Cancelar = New DevExpress.XtraEditors.SimpleButton()
        BT_Aceptar = New DevExpress.XtraEditors.SimpleButton()
        LUE_ListaValores = New DevExpress.XtraEditors.SearchLookUpEdit()
        SearchLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(LUE_ListaValores.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(SearchLookUpEdit2View, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' LabelControlMemo
        ' 
        LabelControlMemo.Appearance.Font = New Drawing.Font("Tahoma", 12F, Drawing.FontStyle.Bold)
        LabelControlMemo.Appearance.Options.UseFont = True
        LabelControlMemo.Location = New Drawing.Point(56, 8)
        LabelControlMemo.Name = "LabelControlMemo"
        LabelControlMemo.Size = New Drawing.Size(202, 19)
        LabelControlMemo.TabIndex = 5
        LabelControlMemo.Text = "SELECCIONE EL MÉTODO"
        ' 
        ' BT_Cancelar
        ' 
        BT_Cancelar.Appearance.Font = New Drawing.Font("Tahoma", 15.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(0))
        BT_Cancelar.Appearance.Options.UseFont = True
        BT_Cancelar.DialogResult = DialogResult.Cancel
        BT_Cancelar.Location = New Drawing.Point(581, 69)
        BT_Cancelar.Name = "BT_Cancelar"
        BT_Cancelar.Size = New Drawing.Size(158, 63)
        BT_Cancelar.TabIndex = 7
        BT_Cancelar.Text = "CANCELAR"
        ' 
        ' BT_Aceptar
        ' 
        BT_Aceptar.Appearance.Font = New Drawing.Font("Tahoma", 15.75F, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CByte(0))
        BT_Aceptar.Appearance.Options.UseFont = True
        BT_Aceptar.DialogResult = DialogResult.OK
        BT_Aceptar.Location = New Drawing.Point(56, 72)
        BT_Aceptar.Name = "BT_Aceptar"
        BT_Aceptar.Size = New Drawing.Size(158, 63)
        BT_Aceptar.TabIndex = 6
        BT_Aceptar.Text = "ACEPTAR"
        ' 
        ' LUE_ListaValores
        ' 
        LUE_ListaValores.Location = New Drawing.Point(59, 33)
        LUE_ListaValores.Name = "LUE_ListaValores"
        LUE_ListaValores.Properties.Appearance.Font = New Drawing.Font("Tahoma", 14F)
        LUE_ListaValores.Properties.Appearance.Options.UseFont = True
        LUE_ListaValores.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LUE_ListaValores.Properties.PopupView = SearchLookUpEdit2View
        LUE_ListaValores.Size = New Drawing.Size(680, 30)
        LUE_ListaValores.TabIndex = 10
        ' 
        ' SearchLookUpEdit2View
        ' 
        SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        ' 
        ' PopUpMetodos
        ' 
        AutoScaleDimensions = New Drawing.SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Drawing.Size(801, 153)
        Controls.Add(BT_Cancelar)
        Controls.Add(BT_Aceptar)
        Controls.Add(LabelControlMemo)
        Controls.Add(LUE_ListaValores)
        Name = "PopUpMetodos"
        Text = "Introducción de datos"
        CType(LUE_ListaValores.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(SearchLookUpEdit2View, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents BT_Cancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_Aceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControlMemo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUE_ListaValores As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView
End Class

Imports SW


Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFichaCalidad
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
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BAplicarValorDefecto = New System.Windows.Forms.Button()
        Me.LArticuloNombre = New System.Windows.Forms.Label()
        Me.LCodArticulo = New System.Windows.Forms.Label()
        Me.LLinea = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LAlbaran = New System.Windows.Forms.Label()
        Me.LLAlbaran = New System.Windows.Forms.Label()
        Me.BFinalizar = New System.Windows.Forms.Button()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.LLObligatorio = New System.Windows.Forms.Label()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TKgs = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TUds = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoApto = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CoValor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LObligatorio = New System.Windows.Forms.Label()
        Me.LDescripcion = New System.Windows.Forms.Label()
        Me.LConcepto = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTop.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BAplicarValorDefecto)
        Me.PanelTop.Controls.Add(Me.LArticuloNombre)
        Me.PanelTop.Controls.Add(Me.LCodArticulo)
        Me.PanelTop.Controls.Add(Me.LLinea)
        Me.PanelTop.Controls.Add(Me.Label2)
        Me.PanelTop.Controls.Add(Me.LAlbaran)
        Me.PanelTop.Controls.Add(Me.LLAlbaran)
        Me.PanelTop.Controls.Add(Me.BFinalizar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(748, 59)
        Me.PanelTop.TabIndex = 0
        '
        'BAplicarValorDefecto
        '
        Me.BAplicarValorDefecto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAplicarValorDefecto.Location = New System.Drawing.Point(429, 12)
        Me.BAplicarValorDefecto.Name = "BAplicarValorDefecto"
        Me.BAplicarValorDefecto.Size = New System.Drawing.Size(133, 35)
        Me.BAplicarValorDefecto.TabIndex = 7
        Me.BAplicarValorDefecto.Text = "APLICAR VALORES POR DEFECTO"
        Me.BAplicarValorDefecto.UseVisualStyleBackColor = True
        '
        'LArticuloNombre
        '
        Me.LArticuloNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArticuloNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArticuloNombre.Location = New System.Drawing.Point(205, 32)
        Me.LArticuloNombre.Name = "LArticuloNombre"
        Me.LArticuloNombre.Size = New System.Drawing.Size(340, 15)
        Me.LArticuloNombre.TabIndex = 6
        Me.LArticuloNombre.Text = "..."
        '
        'LCodArticulo
        '
        Me.LCodArticulo.AutoSize = True
        Me.LCodArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodArticulo.Location = New System.Drawing.Point(128, 32)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.Size = New System.Drawing.Size(19, 15)
        Me.LCodArticulo.TabIndex = 5
        Me.LCodArticulo.Text = "..."
        '
        'LLinea
        '
        Me.LLinea.AutoSize = True
        Me.LLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLinea.Location = New System.Drawing.Point(89, 32)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.Size = New System.Drawing.Size(19, 15)
        Me.LLinea.TabIndex = 4
        Me.LLinea.Text = "..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "LINEA"
        '
        'LAlbaran
        '
        Me.LAlbaran.AutoSize = True
        Me.LAlbaran.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAlbaran.Location = New System.Drawing.Point(89, 9)
        Me.LAlbaran.Name = "LAlbaran"
        Me.LAlbaran.Size = New System.Drawing.Size(19, 15)
        Me.LAlbaran.TabIndex = 2
        Me.LAlbaran.Text = "..."
        '
        'LLAlbaran
        '
        Me.LLAlbaran.AutoSize = True
        Me.LLAlbaran.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLAlbaran.Location = New System.Drawing.Point(12, 9)
        Me.LLAlbaran.Name = "LLAlbaran"
        Me.LLAlbaran.Size = New System.Drawing.Size(68, 15)
        Me.LLAlbaran.TabIndex = 1
        Me.LLAlbaran.Text = "ALBARAN"
        '
        'BFinalizar
        '
        Me.BFinalizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFinalizar.Location = New System.Drawing.Point(583, 12)
        Me.BFinalizar.Name = "BFinalizar"
        Me.BFinalizar.Size = New System.Drawing.Size(139, 35)
        Me.BFinalizar.TabIndex = 1
        Me.BFinalizar.Text = "FINALIZAR Y GRABAR"
        Me.BFinalizar.UseVisualStyleBackColor = True
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.LLObligatorio)
        Me.GrDatos.Controls.Add(Me.BGrabar)
        Me.GrDatos.Controls.Add(Me.TObservacion)
        Me.GrDatos.Controls.Add(Me.Label7)
        Me.GrDatos.Controls.Add(Me.TKgs)
        Me.GrDatos.Controls.Add(Me.Label6)
        Me.GrDatos.Controls.Add(Me.TUds)
        Me.GrDatos.Controls.Add(Me.Label5)
        Me.GrDatos.Controls.Add(Me.CoApto)
        Me.GrDatos.Controls.Add(Me.Label4)
        Me.GrDatos.Controls.Add(Me.CoValor)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.LObligatorio)
        Me.GrDatos.Controls.Add(Me.LDescripcion)
        Me.GrDatos.Controls.Add(Me.LConcepto)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Location = New System.Drawing.Point(12, 65)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(725, 125)
        Me.GrDatos.TabIndex = 2
        Me.GrDatos.TabStop = False
        Me.GrDatos.Visible = False
        '
        'LLObligatorio
        '
        Me.LLObligatorio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLObligatorio.AutoSize = True
        Me.LLObligatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLObligatorio.Location = New System.Drawing.Point(611, 26)
        Me.LLObligatorio.Name = "LLObligatorio"
        Me.LLObligatorio.Size = New System.Drawing.Size(68, 13)
        Me.LLObligatorio.TabIndex = 15
        Me.LLObligatorio.Text = "Obligatorio"
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.Location = New System.Drawing.Point(571, 81)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(139, 34)
        Me.BGrabar.TabIndex = 14
        Me.BGrabar.Text = "APLICAR"
        Me.BGrabar.UseVisualStyleBackColor = True
        Me.BGrabar.Visible = False
        '
        'TObservacion
        '
        Me.TObservacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TObservacion.Location = New System.Drawing.Point(121, 85)
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(429, 26)
        Me.TObservacion.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "OBSERVACION"
        '
        'TKgs
        '
        Me.TKgs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKgs.Location = New System.Drawing.Point(627, 45)
        Me.TKgs.Name = "TKgs"
        Me.TKgs.Size = New System.Drawing.Size(68, 26)
        Me.TKgs.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(588, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "KGS"
        '
        'TUds
        '
        Me.TUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUds.Location = New System.Drawing.Point(482, 47)
        Me.TUds.Name = "TUds"
        Me.TUds.Size = New System.Drawing.Size(68, 26)
        Me.TUds.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(443, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "UDS"
        '
        'CoApto
        '
        Me.CoApto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoApto.FormattingEnabled = True
        Me.CoApto.Location = New System.Drawing.Point(358, 45)
        Me.CoApto.Name = "CoApto"
        Me.CoApto.Size = New System.Drawing.Size(54, 28)
        Me.CoApto.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(312, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "APTO"
        '
        'CoValor
        '
        Me.CoValor.DropDownWidth = 400
        Me.CoValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoValor.FormattingEnabled = True
        Me.CoValor.Location = New System.Drawing.Point(121, 47)
        Me.CoValor.Name = "CoValor"
        Me.CoValor.Size = New System.Drawing.Size(181, 28)
        Me.CoValor.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "VALOR"
        '
        'LObligatorio
        '
        Me.LObligatorio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LObligatorio.AutoSize = True
        Me.LObligatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LObligatorio.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LObligatorio.Location = New System.Drawing.Point(686, 26)
        Me.LObligatorio.Name = "LObligatorio"
        Me.LObligatorio.Size = New System.Drawing.Size(19, 13)
        Me.LObligatorio.TabIndex = 3
        Me.LObligatorio.Text = "..."
        '
        'LDescripcion
        '
        Me.LDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDescripcion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDescripcion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDescripcion.Location = New System.Drawing.Point(208, 26)
        Me.LDescripcion.Name = "LDescripcion"
        Me.LDescripcion.Size = New System.Drawing.Size(460, 13)
        Me.LDescripcion.TabIndex = 2
        Me.LDescripcion.Text = "..."
        '
        'LConcepto
        '
        Me.LConcepto.AutoSize = True
        Me.LConcepto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LConcepto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LConcepto.Location = New System.Drawing.Point(118, 26)
        Me.LConcepto.Name = "LConcepto"
        Me.LConcepto.Size = New System.Drawing.Size(19, 13)
        Me.LConcepto.TabIndex = 1
        Me.LConcepto.Text = "..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CONCEPTO"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl1.Location = New System.Drawing.Point(12, 196)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(724, 286)
        Me.GridControl1.TabIndex = 7
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'FFichaCalidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 486)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FFichaCalidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FICHA DE CALIDAD"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As Panel
    Friend WithEvents LArticuloNombre As Label
    Friend WithEvents LCodArticulo As Label
    Friend WithEvents LLinea As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LAlbaran As Label
    Friend WithEvents LLAlbaran As Label
    Friend WithEvents BFinalizar As Button
    Friend WithEvents GrDatos As GroupBox
    Friend WithEvents LDescripcion As Label
    Friend WithEvents LConcepto As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CoApto As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents CoValor As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents LObligatorio As Label
    Friend WithEvents TKgs As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TUds As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TObservacion As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents BGrabar As Button
    Friend WithEvents BAplicarValorDefecto As Button
    Friend WithEvents LLObligatorio As Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
End Namespace

#Region "Imports"

Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports StrControles
Imports DrameZa
Imports StrLib
Imports NorsaNia
Imports StrMenuDesign
Imports StrPrint
Imports CalriRia
Imports SW

#End Region

Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponentPart3()
        Me.ChDatos_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDatos_6.Size = New System.Drawing.Size(77, 17)
        Me.ChDatos_6.TabIndex = 28
        Me.ChDatos_6.Tag = "CH_PORCIONADO"
        Me.ChDatos_6.Text = "Porcionado"
        Me.ChDatos_6.UseVisualStyleBackColor = False
        '
        'ChDatos_1
        '
        Me.ChDatos_1.AutoSize = True
        Me.ChDatos_1.BackColor = System.Drawing.Color.Transparent
        Me.ChDatos_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDatos_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChDatos_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDatos_1.Location = New System.Drawing.Point(9, 47)
        Me.ChDatos_1.Name = "ChDatos_1"
        Me.ChDatos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDatos_1.Size = New System.Drawing.Size(64, 17)
        Me.ChDatos_1.TabIndex = 23
        Me.ChDatos_1.Tag = "CH_RECEPCION"
        Me.ChDatos_1.Text = "Compras"
        Me.ChDatos_1.UseVisualStyleBackColor = False
        '
        'ChPedidosVenta
        '
        Me.ChPedidosVenta.AutoSize = True
        Me.ChPedidosVenta.BackColor = System.Drawing.Color.Transparent
        Me.ChPedidosVenta.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPedidosVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChPedidosVenta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPedidosVenta.Location = New System.Drawing.Point(9, 65)
        Me.ChPedidosVenta.Name = "ChPedidosVenta"
        Me.ChPedidosVenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPedidosVenta.Size = New System.Drawing.Size(56, 17)
        Me.ChPedidosVenta.TabIndex = 248
        Me.ChPedidosVenta.Tag = "CH_VENTAS"
        Me.ChPedidosVenta.Text = "Ventas"
        Me.ChPedidosVenta.UseVisualStyleBackColor = False
        '
        'ChDatos_0
        '
        Me.ChDatos_0.AutoSize = True
        Me.ChDatos_0.BackColor = System.Drawing.Color.Transparent
        Me.ChDatos_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDatos_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChDatos_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDatos_0.Location = New System.Drawing.Point(9, 29)
        Me.ChDatos_0.Name = "ChDatos_0"
        Me.ChDatos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDatos_0.Size = New System.Drawing.Size(66, 17)
        Me.ChDatos_0.TabIndex = 22
        Me.ChDatos_0.Tag = "CH_MAQUILA"
        Me.ChDatos_0.Text = "Sacrificio"
        Me.ChDatos_0.UseVisualStyleBackColor = False
        '
        'TDato_72
        '
        Me.TDato_72.AcceptsReturn = True
        Me.TDato_72.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDato_72.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_72.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_72.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_72.Location = New System.Drawing.Point(76, 16)
        Me.TDato_72.MaxLength = 0
        Me.TDato_72.Name = "TDato_72"
        Me.TDato_72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_72.Size = New System.Drawing.Size(661, 20)
        Me.TDato_72.TabIndex = 188
        Me.TDato_72.Tag = "DESCRIPCION"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(8, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(63, 13)
        Me.Label76.TabIndex = 189
        Me.Label76.Text = "Descripción"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TabControl1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(756, 486)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Producción"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabPage6.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabProduccion1)
        Me.TabControl1.Controls.Add(Me.TabEtiquetado1)
        Me.TabControl1.Controls.Add(Me.TabTextos)
        Me.TabControl1.Controls.Add(Me.TabPagePaletizado)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(750, 463)
        Me.TabControl1.TabIndex = 186
        '
        'TabProduccion1
        '
        Me.TabProduccion1.Controls.Add(Me.FrProduccion)
        Me.TabProduccion1.Location = New System.Drawing.Point(4, 22)
        Me.TabProduccion1.Name = "TabProduccion1"
        Me.TabProduccion1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProduccion1.Size = New System.Drawing.Size(742, 437)
        Me.TabProduccion1.TabIndex = 0
        Me.TabProduccion1.Text = "Producción"
        Me.TabProduccion1.UseVisualStyleBackColor = True
        '
        'FrProduccion
        '
        Me.FrProduccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrProduccion.BackColor = System.Drawing.Color.Transparent
        Me.FrProduccion.Controls.Add(Me.GroupBox24)
        Me.FrProduccion.Controls.Add(Me.Label153)
        Me.FrProduccion.Controls.Add(Me.TextBox32)
        Me.FrProduccion.Controls.Add(Me.BUdProd)
        Me.FrProduccion.Controls.Add(Me.LUdProd)
        Me.FrProduccion.Controls.Add(Me.TUdProd)
        Me.FrProduccion.Controls.Add(Me.SL_SerieProduccion)
        Me.FrProduccion.Controls.Add(Me.GrControlEntrTransf)
        Me.FrProduccion.Controls.Add(Me.GrOrdenesProduccion)
        Me.FrProduccion.Controls.Add(Me.GroupBox16)
        Me.FrProduccion.Controls.Add(Me.Frame2)
        Me.FrProduccion.Controls.Add(Me.TDato_49)
        Me.FrProduccion.Controls.Add(Me.TDato_50)
        Me.FrProduccion.Controls.Add(Me.Label49)
        Me.FrProduccion.Controls.Add(Me.Label50)
        Me.FrProduccion.Controls.Add(Me.Label52)
        Me.FrProduccion.Controls.Add(Me.Label53)
        Me.FrProduccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrProduccion.Location = New System.Drawing.Point(6, 6)
        Me.FrProduccion.Name = "FrProduccion"
        Me.FrProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrProduccion.Size = New System.Drawing.Size(730, 425)
        Me.FrProduccion.TabIndex = 0
        Me.FrProduccion.TabStop = False
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Ch_CYE_GenerarLotes)
        Me.GroupBox24.Controls.Add(Me.SL_CYE_CriterioCambioLote)
        Me.GroupBox24.Controls.Add(Me.TextBox1)
        Me.GroupBox24.Controls.Add(Me.ChProduccionAStock)
        Me.GroupBox24.Controls.Add(Me.Label62)
        Me.GroupBox24.Controls.Add(Me.TPorcProdAdicional)
        Me.GroupBox24.Controls.Add(Me.Label158)
        Me.GroupBox24.Controls.Add(Me.Label157)
        Me.GroupBox24.Controls.Add(Me.TextBox35)
        Me.GroupBox24.Controls.Add(Me.SL_LineaPr)
        Me.GroupBox24.Controls.Add(Me.Label103)
        Me.GroupBox24.Controls.Add(Me.TextBox3)
        Me.GroupBox24.Controls.Add(Me.TextBox2)
        Me.GroupBox24.Controls.Add(Me.Label102)
        Me.GroupBox24.Controls.Add(Me.Label156)
        Me.GroupBox24.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox24.Location = New System.Drawing.Point(248, 19)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(476, 162)
        Me.GroupBox24.TabIndex = 256
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "CYE"
        '
        'Ch_CYE_GenerarLotes
        '
        Me.Ch_CYE_GenerarLotes.Location = New System.Drawing.Point(15, 113)
        Me.Ch_CYE_GenerarLotes.Name = "Ch_CYE_GenerarLotes"
        Me.Ch_CYE_GenerarLotes.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ch_CYE_GenerarLotes.Properties.Appearance.Options.UseForeColor = True
        Me.Ch_CYE_GenerarLotes.Properties.Caption = "Generar lotes en la entrada a transformación"
        Me.Ch_CYE_GenerarLotes.Size = New System.Drawing.Size(295, 19)
        Me.Ch_CYE_GenerarLotes.TabIndex = 257
        Me.Ch_CYE_GenerarLotes.Tag = "CYE_GenerarLotes"
        '
        'SL_CYE_CriterioCambioLote
        '
        Me.SL_CYE_CriterioCambioLote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_CYE_CriterioCambioLote.AnchoTitulo = 0
        Me.SL_CYE_CriterioCambioLote.BackColor = System.Drawing.Color.Transparent
        Me.SL_CYE_CriterioCambioLote.campoCodigo = Nothing
        Me.SL_CYE_CriterioCambioLote.campoId = Nothing
        Me.SL_CYE_CriterioCambioLote.campoNombre = Nothing
        Me.SL_CYE_CriterioCambioLote.db = Nothing
        Me.SL_CYE_CriterioCambioLote.dt = Nothing
        Me.SL_CYE_CriterioCambioLote.EditValue = Nothing
        Me.SL_CYE_CriterioCambioLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_CYE_CriterioCambioLote.instruccionSql = Nothing
        Me.SL_CYE_CriterioCambioLote.Location = New System.Drawing.Point(15, 136)
        Me.SL_CYE_CriterioCambioLote.Name = "SL_CYE_CriterioCambioLote"
        Me.SL_CYE_CriterioCambioLote.Size = New System.Drawing.Size(455, 20)
        Me.SL_CYE_CriterioCambioLote.TabIndex = 256
        Me.SL_CYE_CriterioCambioLote.Tag = "CYE_CriterioCambioLote"
        Me.SL_CYE_CriterioCambioLote.Titulo = "Criterio cambio lote"
        Me.SL_CYE_CriterioCambioLote.ValorId = 0
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(166, 43)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(73, 20)
        Me.TextBox1.TabIndex = 180
        Me.TextBox1.Tag = "UTIL_CORTE"
        '
        'ChProduccionAStock
        '
        Me.ChProduccionAStock.AutoSize = True
        Me.ChProduccionAStock.BackColor = System.Drawing.Color.Transparent
        Me.ChProduccionAStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChProduccionAStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChProduccionAStock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChProduccionAStock.Location = New System.Drawing.Point(256, 20)
        Me.ChProduccionAStock.Name = "ChProduccionAStock"
        Me.ChProduccionAStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChProduccionAStock.Size = New System.Drawing.Size(130, 17)
        Me.ChProduccionAStock.TabIndex = 255
        Me.ChProduccionAStock.Tag = "CH_PROD_STOCK"
        Me.ChProduccionAStock.Text = "Producción para stock"
        Me.ChProduccionAStock.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(12, 46)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(164, 17)
        Me.Label62.TabIndex = 181
        Me.Label62.Text = "Utilidad tras corte (de 0 a 1)"
        '
        'TPorcProdAdicional
        '
        Me.TPorcProdAdicional.AcceptsReturn = True
        Me.TPorcProdAdicional.BackColor = System.Drawing.SystemColors.Window
        Me.TPorcProdAdicional.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPorcProdAdicional.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPorcProdAdicional.Location = New System.Drawing.Point(166, 91)
        Me.TPorcProdAdicional.MaxLength = 0
        Me.TPorcProdAdicional.Name = "TPorcProdAdicional"
        Me.TPorcProdAdicional.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPorcProdAdicional.Size = New System.Drawing.Size(73, 20)
        Me.TPorcProdAdicional.TabIndex = 253
        Me.TPorcProdAdicional.Tag = "PorcProdAdicional"
        Me.ToolTip1.SetToolTip(Me.TPorcProdAdicional, "Líneas posibles separadas por ;")
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.Transparent
        Me.Label158.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label158.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label158.Location = New System.Drawing.Point(7, 94)
        Me.Label158.Name = "Label158"
        Me.Label158.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label158.Size = New System.Drawing.Size(161, 13)
        Me.Label158.TabIndex = 254
        Me.Label158.Text = "% fabricación adicional al pedido"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label157.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label157.Location = New System.Drawing.Point(249, 50)
        Me.Label157.Name = "Label157"
        Me.Label157.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label157.Size = New System.Drawing.Size(61, 13)
        Me.Label157.TabIndex = 249
        Me.Label157.Text = "kg / minuto"
        '
        'TextBox35
        '
        Me.TextBox35.AcceptsReturn = True
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox35.Location = New System.Drawing.Point(329, 43)
        Me.TextBox35.MaxLength = 0
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox35.Size = New System.Drawing.Size(73, 20)
        Me.TextBox35.TabIndex = 248
        Me.TextBox35.Tag = "kg_Minuto"
        '
        'SL_LineaPr
        '
        Me.SL_LineaPr.Location = New System.Drawing.Point(166, 66)
        Me.SL_LineaPr.Name = "SL_LineaPr"
        Me.SL_LineaPr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_LineaPr.Properties.PopupView = Me.GridView7
        Me.SL_LineaPr.Size = New System.Drawing.Size(73, 20)
        Me.SL_LineaPr.TabIndex = 252
        Me.SL_LineaPr.Tag = "LINEA_PR"
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label103.Location = New System.Drawing.Point(18, 70)
        Me.Label103.Name = "Label103"
        Me.Label103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label103.Size = New System.Drawing.Size(150, 13)
        Me.Label103.TabIndex = 185
        Me.Label103.Text = "Línea de producción preferida"
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(329, 66)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(73, 20)
        Me.TextBox3.TabIndex = 250
        Me.TextBox3.Tag = "LINEAS_PR"
        Me.ToolTip1.SetToolTip(Me.TextBox3, "Líneas posibles separadas por ;")
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(166, 19)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(73, 20)
        Me.TextBox2.TabIndex = 182
        Me.TextBox2.Tag = "UTIL_LIMPIEZA"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label102.Location = New System.Drawing.Point(12, 23)
        Me.Label102.Name = "Label102"
        Me.Label102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label102.Size = New System.Drawing.Size(164, 17)
        Me.Label102.TabIndex = 183
        Me.Label102.Text = "Utilidad tras limpieza (de 0 a 1)"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label156.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label156.Location = New System.Drawing.Point(245, 69)
        Me.Label156.Name = "Label156"
        Me.Label156.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label156.Size = New System.Drawing.Size(81, 13)
        Me.Label156.TabIndex = 251
        Me.Label156.Text = "Líneas posibles"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.BackColor = System.Drawing.Color.Transparent
        Me.Label153.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label153.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label153.Location = New System.Drawing.Point(525, 313)
        Me.Label153.Name = "Label153"
        Me.Label153.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label153.Size = New System.Drawing.Size(140, 13)
        Me.Label153.TabIndex = 245
        Me.Label153.Text = "Factor conversión a ud fact."
        '
        'TextBox32
        '
        Me.TextBox32.AcceptsReturn = True
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox32.Location = New System.Drawing.Point(665, 309)
        Me.TextBox32.MaxLength = 0
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox32.Size = New System.Drawing.Size(43, 20)
        Me.TextBox32.TabIndex = 244
        Me.TextBox32.Tag = "FACTOR_UD_PROD"
        '
        'BUdProd
        '
        Me.BUdProd.BackColor = System.Drawing.SystemColors.Control
        Me.BUdProd.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUdProd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUdProd.Location = New System.Drawing.Point(486, 308)
        Me.BUdProd.Name = "BUdProd"
        Me.BUdProd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUdProd.Size = New System.Drawing.Size(33, 21)
        Me.BUdProd.TabIndex = 243
        Me.BUdProd.Text = "..."
        Me.BUdProd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUdProd.UseVisualStyleBackColor = False
        '
        'LUdProd
        '
        Me.LUdProd.AutoSize = True
        Me.LUdProd.BackColor = System.Drawing.Color.Transparent
        Me.LUdProd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdProd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdProd.Location = New System.Drawing.Point(355, 312)
        Me.LUdProd.Name = "LUdProd"
        Me.LUdProd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUdProd.Size = New System.Drawing.Size(80, 13)
        Me.LUdProd.TabIndex = 242
        Me.LUdProd.Text = "Ud. producción"
        '
        'TUdProd
        '
        Me.TUdProd.AcceptsReturn = True
        Me.TUdProd.BackColor = System.Drawing.SystemColors.Window
        Me.TUdProd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUdProd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUdProd.Location = New System.Drawing.Point(441, 309)
        Me.TUdProd.MaxLength = 0
        Me.TUdProd.Name = "TUdProd"
        Me.TUdProd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUdProd.Size = New System.Drawing.Size(39, 20)
        Me.TUdProd.TabIndex = 241
        Me.TUdProd.Tag = "UD_PROD"
        '
        'SL_SerieProduccion
        '
        Me.SL_SerieProduccion.Location = New System.Drawing.Point(106, 33)
        Me.SL_SerieProduccion.Name = "SL_SerieProduccion"
        Me.SL_SerieProduccion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_SerieProduccion.Properties.PopupView = Me.GridView4
        Me.SL_SerieProduccion.Size = New System.Drawing.Size(115, 20)
        Me.SL_SerieProduccion.TabIndex = 240
        Me.SL_SerieProduccion.Tag = "SERIE_PR"
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'GrControlEntrTransf
        '
        Me.GrControlEntrTransf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrControlEntrTransf.Controls.Add(Me.BMarcasPosibles)
        Me.GrControlEntrTransf.Controls.Add(Me.BMatPrimaPosibles)
        Me.GrControlEntrTransf.Controls.Add(Me.Label143)
        Me.GrControlEntrTransf.Controls.Add(Me.TMarcasPosibles)
        Me.GrControlEntrTransf.Controls.Add(Me.Label144)
        Me.GrControlEntrTransf.Controls.Add(Me.TMatPrimaPosibles)
        Me.GrControlEntrTransf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrControlEntrTransf.Location = New System.Drawing.Point(9, 347)
        Me.GrControlEntrTransf.Name = "GrControlEntrTransf"
        Me.GrControlEntrTransf.Size = New System.Drawing.Size(659, 74)
        Me.GrControlEntrTransf.TabIndex = 190
        Me.GrControlEntrTransf.TabStop = False
        Me.GrControlEntrTransf.Text = "Control de entrada a transformación para fabricar este producto (separar valores " &
    "con punto y coma)"
        '
        'BMarcasPosibles
        '
        Me.BMarcasPosibles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMarcasPosibles.BackColor = System.Drawing.SystemColors.Control
        Me.BMarcasPosibles.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMarcasPosibles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMarcasPosibles.Location = New System.Drawing.Point(613, 44)
        Me.BMarcasPosibles.Name = "BMarcasPosibles"
        Me.BMarcasPosibles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMarcasPosibles.Size = New System.Drawing.Size(33, 21)
        Me.BMarcasPosibles.TabIndex = 192
        Me.BMarcasPosibles.Text = "..."
        Me.BMarcasPosibles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BMarcasPosibles.UseVisualStyleBackColor = False
        '
        'BMatPrimaPosibles
        '
        Me.BMatPrimaPosibles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMatPrimaPosibles.BackColor = System.Drawing.SystemColors.Control
        Me.BMatPrimaPosibles.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMatPrimaPosibles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMatPrimaPosibles.Location = New System.Drawing.Point(613, 23)
        Me.BMatPrimaPosibles.Name = "BMatPrimaPosibles"
        Me.BMatPrimaPosibles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMatPrimaPosibles.Size = New System.Drawing.Size(33, 21)
        Me.BMatPrimaPosibles.TabIndex = 191
        Me.BMatPrimaPosibles.Text = "..."
        Me.BMatPrimaPosibles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BMatPrimaPosibles.UseVisualStyleBackColor = False
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label143.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label143.Location = New System.Drawing.Point(15, 48)
        Me.Label143.Name = "Label143"
        Me.Label143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label143.Size = New System.Drawing.Size(174, 13)
        Me.Label143.TabIndex = 190
        Me.Label143.Text = "Marcas de la materia prima posibles"
        Me.ToolTip1.SetToolTip(Me.Label143, "OJO: Sólo se utiliza en los artículos en los que no se ha indicado la marca")
        '
        'TMarcasPosibles
        '
        Me.TMarcasPosibles.AcceptsReturn = True
        Me.TMarcasPosibles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMarcasPosibles.BackColor = System.Drawing.SystemColors.Window
        Me.TMarcasPosibles.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMarcasPosibles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMarcasPosibles.Location = New System.Drawing.Point(191, 45)
        Me.TMarcasPosibles.MaxLength = 0
        Me.TMarcasPosibles.Name = "TMarcasPosibles"
        Me.TMarcasPosibles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMarcasPosibles.Size = New System.Drawing.Size(421, 20)
        Me.TMarcasPosibles.TabIndex = 189
        Me.TMarcasPosibles.Tag = "MP_Marca"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.BackColor = System.Drawing.Color.Transparent
        Me.Label144.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label144.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label144.Location = New System.Drawing.Point(15, 27)
        Me.Label144.Name = "Label144"
        Me.Label144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label144.Size = New System.Drawing.Size(170, 13)
        Me.Label144.TabIndex = 188
        Me.Label144.Text = "Artículos de materia prima posibles"
        Me.ToolTip1.SetToolTip(Me.Label144, "Código1[marca1;marca2;..]; codigo2[marca3;marca4;...]")
        '
        'TMatPrimaPosibles
        '
        Me.TMatPrimaPosibles.AcceptsReturn = True
        Me.TMatPrimaPosibles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMatPrimaPosibles.BackColor = System.Drawing.SystemColors.Window
        Me.TMatPrimaPosibles.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMatPrimaPosibles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMatPrimaPosibles.Location = New System.Drawing.Point(191, 24)
        Me.TMatPrimaPosibles.MaxLength = 0
        Me.TMatPrimaPosibles.Name = "TMatPrimaPosibles"
        Me.TMatPrimaPosibles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMatPrimaPosibles.Size = New System.Drawing.Size(421, 20)
        Me.TMatPrimaPosibles.TabIndex = 186
        Me.TMatPrimaPosibles.Tag = "MP_CodArticulo"
        '
        'GrOrdenesProduccion
        '
        Me.GrOrdenesProduccion.Controls.Add(Me.CheckBox5)
        Me.GrOrdenesProduccion.Controls.Add(Me.CheckBox4)
        Me.GrOrdenesProduccion.Controls.Add(Me.SL_TipoAnimal)
        Me.GrOrdenesProduccion.Controls.Add(Me.LTipoAnimal)
        Me.GrOrdenesProduccion.Controls.Add(Me.LComandoVoz)
        Me.GrOrdenesProduccion.Controls.Add(Me.TComandoVoz)
        Me.GrOrdenesProduccion.Controls.Add(Me.Label142)
        Me.GrOrdenesProduccion.Controls.Add(Me.BArtGenerico)
        Me.GrOrdenesProduccion.Controls.Add(Me.TArtGenerico)
        Me.GrOrdenesProduccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrOrdenesProduccion.Location = New System.Drawing.Point(248, 193)
        Me.GrOrdenesProduccion.Name = "GrOrdenesProduccion"
        Me.GrOrdenesProduccion.Size = New System.Drawing.Size(476, 91)
        Me.GrOrdenesProduccion.TabIndex = 189
        Me.GrOrdenesProduccion.TabStop = False
        Me.GrOrdenesProduccion.Text = "Ordenes de producción"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox5.Location = New System.Drawing.Point(315, 49)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox5.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox5.TabIndex = 294
        Me.CheckBox5.Tag = "ArtDefecto"
        Me.CheckBox5.Text = "Por defecto"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox4.Location = New System.Drawing.Point(315, 69)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox4.Size = New System.Drawing.Size(47, 17)
        Me.CheckBox4.TabIndex = 293
        Me.CheckBox4.Tag = "Halal"
        Me.CheckBox4.Text = "Halal"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'SL_TipoAnimal
        '
        Me.SL_TipoAnimal.Location = New System.Drawing.Point(140, 68)
        Me.SL_TipoAnimal.Name = "SL_TipoAnimal"
        Me.SL_TipoAnimal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_TipoAnimal.Properties.PopupView = Me.GridView10
        Me.SL_TipoAnimal.Size = New System.Drawing.Size(137, 20)
        Me.SL_TipoAnimal.TabIndex = 240
        Me.SL_TipoAnimal.Tag = "TipoAnimal"
        '
        'GridView10
        '
        Me.GridView10.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView10.OptionsView.ShowGroupPanel = False
        '
        'LTipoAnimal
        '
        Me.LTipoAnimal.AutoSize = True
        Me.LTipoAnimal.BackColor = System.Drawing.Color.Transparent
        Me.LTipoAnimal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoAnimal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoAnimal.Location = New System.Drawing.Point(15, 71)
        Me.LTipoAnimal.Name = "LTipoAnimal"
        Me.LTipoAnimal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoAnimal.Size = New System.Drawing.Size(76, 13)
        Me.LTipoAnimal.TabIndex = 193
        Me.LTipoAnimal.Text = "Tipo de animal"
        '
        'LComandoVoz
        '
        Me.LComandoVoz.AutoSize = True
        Me.LComandoVoz.BackColor = System.Drawing.Color.Transparent
        Me.LComandoVoz.Cursor = System.Windows.Forms.Cursors.Default
        Me.LComandoVoz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LComandoVoz.Location = New System.Drawing.Point(15, 49)
        Me.LComandoVoz.Name = "LComandoVoz"
        Me.LComandoVoz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LComandoVoz.Size = New System.Drawing.Size(87, 13)
        Me.LComandoVoz.TabIndex = 190
        Me.LComandoVoz.Text = "Comando de voz"
        '
        'TComandoVoz
        '
        Me.TComandoVoz.AcceptsReturn = True
        Me.TComandoVoz.BackColor = System.Drawing.SystemColors.Window
        Me.TComandoVoz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TComandoVoz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TComandoVoz.Location = New System.Drawing.Point(140, 46)
        Me.TComandoVoz.MaxLength = 0
        Me.TComandoVoz.Name = "TComandoVoz"
        Me.TComandoVoz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TComandoVoz.Size = New System.Drawing.Size(137, 20)
        Me.TComandoVoz.TabIndex = 189
        Me.TComandoVoz.Tag = "VOZ"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.BackColor = System.Drawing.Color.Transparent
        Me.Label142.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label142.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label142.Location = New System.Drawing.Point(15, 27)
        Me.Label142.Name = "Label142"
        Me.Label142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label142.Size = New System.Drawing.Size(88, 13)
        Me.Label142.TabIndex = 188
        Me.Label142.Text = "Artículo genérico"
        '
        'BArtGenerico
        '
        Me.BArtGenerico.BackColor = System.Drawing.SystemColors.Control
        Me.BArtGenerico.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArtGenerico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArtGenerico.Location = New System.Drawing.Point(244, 23)
        Me.BArtGenerico.Name = "BArtGenerico"
        Me.BArtGenerico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArtGenerico.Size = New System.Drawing.Size(33, 21)
        Me.BArtGenerico.TabIndex = 187
        Me.BArtGenerico.Text = "..."
        Me.BArtGenerico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BArtGenerico.UseVisualStyleBackColor = False
        '
        'TArtGenerico
        '
        Me.TArtGenerico.AcceptsReturn = True
        Me.TArtGenerico.BackColor = System.Drawing.SystemColors.Window
        Me.TArtGenerico.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArtGenerico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArtGenerico.Location = New System.Drawing.Point(140, 24)
        Me.TArtGenerico.MaxLength = 0
        Me.TArtGenerico.Name = "TArtGenerico"
        Me.TArtGenerico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArtGenerico.Size = New System.Drawing.Size(98, 20)
        Me.TArtGenerico.TabIndex = 186
        Me.TArtGenerico.Tag = "ArtGen"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.GroupBox17)
        Me.GroupBox16.Controls.Add(Me.TextBox22)
        Me.GroupBox16.Controls.Add(Me.Label130)
        Me.GroupBox16.Controls.Add(Me.TDato_29)
        Me.GroupBox16.Controls.Add(Me.Label28)
        Me.GroupBox16.Controls.Add(Me.Label25)
        Me.GroupBox16.Controls.Add(Me.Label27)
        Me.GroupBox16.Controls.Add(Me.TDato_30)
        Me.GroupBox16.Controls.Add(Me.TDato_32)
        Me.GroupBox16.Controls.Add(Me.TDato_31)
        Me.GroupBox16.Controls.Add(Me.Label26)
        Me.GroupBox16.Location = New System.Drawing.Point(11, 102)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(189, 177)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Rangos de pesos"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label131)
        Me.GroupBox17.Controls.Add(Me.TRango)
        Me.GroupBox17.Controls.Add(Me.BRango)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(174, 47)
        Me.GroupBox17.TabIndex = 10
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Avanzado"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.Color.Transparent
        Me.Label131.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label131.Location = New System.Drawing.Point(9, 23)
        Me.Label131.Name = "Label131"
        Me.Label131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label131.Size = New System.Drawing.Size(39, 13)
        Me.Label131.TabIndex = 1
        Me.Label131.Text = "Rango"
        '
        'TRango
        '
        Me.TRango.AcceptsReturn = True
        Me.TRango.BackColor = System.Drawing.SystemColors.Window
        Me.TRango.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRango.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRango.Location = New System.Drawing.Point(54, 19)
        Me.TRango.MaxLength = 0
        Me.TRango.Name = "TRango"
        Me.TRango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRango.Size = New System.Drawing.Size(80, 20)
        Me.TRango.TabIndex = 2
        Me.TRango.Tag = "RANGO"
        '
        'BRango
        '
        Me.BRango.BackColor = System.Drawing.SystemColors.Control
        Me.BRango.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRango.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRango.Location = New System.Drawing.Point(134, 19)
        Me.BRango.Name = "BRango"
        Me.BRango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRango.Size = New System.Drawing.Size(33, 21)
        Me.BRango.TabIndex = 0
        Me.BRango.Text = "..."
        Me.BRango.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRango.UseVisualStyleBackColor = False
        '
        'TextBox22
        '
        Me.TextBox22.AcceptsReturn = True
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox22.Enabled = False
        Me.TextBox22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox22.Location = New System.Drawing.Point(107, 17)
        Me.TextBox22.MaxLength = 0
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox22.Size = New System.Drawing.Size(73, 20)
        Me.TextBox22.TabIndex = 1
        Me.TextBox22.Tag = ""
        Me.TextBox22.Text = "0"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label130.Location = New System.Drawing.Point(3, 22)
        Me.Label130.Name = "Label130"
        Me.Label130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label130.Size = New System.Drawing.Size(102, 13)
        Me.Label130.TabIndex = 0
        Me.Label130.Text = "Peso clasificación A"
        '
        'TDato_29
        '
        Me.TDato_29.AcceptsReturn = True
        Me.TDato_29.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_29.Location = New System.Drawing.Point(107, 38)
        Me.TDato_29.MaxLength = 0
        Me.TDato_29.Name = "TDato_29"
        Me.TDato_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_29.Size = New System.Drawing.Size(73, 20)
        Me.TDato_29.TabIndex = 3
        Me.TDato_29.Tag = "PESO_CLASE_B"
        Me.TDato_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(3, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(102, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Peso clasificación E"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(3, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Peso clasificación B"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(3, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(103, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Peso clasificación D"
        '
        'TDato_30
        '
        Me.TDato_30.AcceptsReturn = True
        Me.TDato_30.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_30.Location = New System.Drawing.Point(107, 59)
        Me.TDato_30.MaxLength = 0
        Me.TDato_30.Name = "TDato_30"
        Me.TDato_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_30.Size = New System.Drawing.Size(73, 20)
        Me.TDato_30.TabIndex = 5
        Me.TDato_30.Tag = "PESO_CLASE_C"
        Me.TDato_30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_32
        '
        Me.TDato_32.AcceptsReturn = True
        Me.TDato_32.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_32.Location = New System.Drawing.Point(107, 101)
        Me.TDato_32.MaxLength = 0
        Me.TDato_32.Name = "TDato_32"
        Me.TDato_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_32.Size = New System.Drawing.Size(73, 20)
        Me.TDato_32.TabIndex = 9
        Me.TDato_32.Tag = "PESO_CLASE_E"
        Me.TDato_32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_31
        '
        Me.TDato_31.AcceptsReturn = True
        Me.TDato_31.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_31.Location = New System.Drawing.Point(107, 80)
        Me.TDato_31.MaxLength = 0
        Me.TDato_31.Name = "TDato_31"
        Me.TDato_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_31.Size = New System.Drawing.Size(73, 20)
        Me.TDato_31.TabIndex = 7
        Me.TDato_31.Tag = "PESO_CLASE_D"
        Me.TDato_31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(3, 62)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(102, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Peso clasificación C"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.TDato_95)
        Me.Frame2.Controls.Add(Me.TDato_92)
        Me.Frame2.Controls.Add(Me.Label97)
        Me.Frame2.Controls.Add(Me.Label100)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(9, 290)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(319, 51)
        Me.Frame2.TabIndex = 135
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Pesadas importadas de etiquetado continuo"
        '
        'TDato_95
        '
        Me.TDato_95.AcceptsReturn = True
        Me.TDato_95.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_95.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_95.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_95.Location = New System.Drawing.Point(239, 21)
        Me.TDato_95.MaxLength = 0
        Me.TDato_95.Name = "TDato_95"
        Me.TDato_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_95.Size = New System.Drawing.Size(73, 20)
        Me.TDato_95.TabIndex = 139
        Me.TDato_95.Tag = "UBICA_DEFECTO"
        '
        'TDato_92
        '
        Me.TDato_92.AcceptsReturn = True
        Me.TDato_92.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_92.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_92.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_92.Location = New System.Drawing.Point(69, 21)
        Me.TDato_92.MaxLength = 0
        Me.TDato_92.Name = "TDato_92"
        Me.TDato_92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_92.Size = New System.Drawing.Size(73, 20)
        Me.TDato_92.TabIndex = 137
        Me.TDato_92.Tag = "LOTE_ETI_CONT"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Location = New System.Drawing.Point(6, 24)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(83, 17)
        Me.Label97.TabIndex = 136
        Me.Label97.Text = "Lote interno"
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label100.Location = New System.Drawing.Point(144, 24)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label100.Size = New System.Drawing.Size(132, 17)
        Me.Label100.TabIndex = 138
        Me.Label100.Text = "Ubicación defecto"
        '
        'TDato_49
        '
        Me.TDato_49.AcceptsReturn = True
        Me.TDato_49.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_49.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_49.Location = New System.Drawing.Point(148, 76)
        Me.TDato_49.MaxLength = 0
        Me.TDato_49.Name = "TDato_49"
        Me.TDato_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_49.Size = New System.Drawing.Size(73, 20)
        Me.TDato_49.TabIndex = 132
        Me.TDato_49.Tag = "PRECIO_MIN_VENTA"
        Me.TDato_49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_50
        '
        Me.TDato_50.AcceptsReturn = True
        Me.TDato_50.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_50.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_50.Location = New System.Drawing.Point(148, 55)
        Me.TDato_50.MaxLength = 0
        Me.TDato_50.Name = "TDato_50"
        Me.TDato_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_50.Size = New System.Drawing.Size(73, 20)
        Me.TDato_50.TabIndex = 131
        Me.TDato_50.Tag = "PRECIO_COSTE_TRANSF"
        Me.TDato_50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(8, 36)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(87, 13)
        Me.Label49.TabIndex = 143
        Me.Label49.Text = "Serie producción"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label50.Location = New System.Drawing.Point(12, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(117, 17)
        Me.Label50.TabIndex = 142
        Me.Label50.Text = "P R O D U C C I O N"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(8, 59)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(138, 13)
        Me.Label52.TabIndex = 141
        Me.Label52.Text = "Precio coste transformación"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(8, 80)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(119, 13)
        Me.Label53.TabIndex = 140
        Me.Label53.Text = "Precio mínimo de venta"
        '
        'TabEtiquetado1
        '
        Me.TabEtiquetado1.Controls.Add(Me.FrEtiquetado)
        Me.TabEtiquetado1.Location = New System.Drawing.Point(4, 22)
        Me.TabEtiquetado1.Name = "TabEtiquetado1"
        Me.TabEtiquetado1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEtiquetado1.Size = New System.Drawing.Size(742, 437)
        Me.TabEtiquetado1.TabIndex = 1
        Me.TabEtiquetado1.Text = "Etiquetado"
        Me.TabEtiquetado1.UseVisualStyleBackColor = True
        '
        'FrEtiquetado
        '
        Me.FrEtiquetado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrEtiquetado.BackColor = System.Drawing.Color.Transparent
        Me.FrEtiquetado.Controls.Add(Me.TEtiquetaPale)
        Me.FrEtiquetado.Controls.Add(Me.Label159)
        Me.FrEtiquetado.Controls.Add(Me.TextBox28)
        Me.FrEtiquetado.Controls.Add(Me.Label138)
        Me.FrEtiquetado.Controls.Add(Me.TextBox27)
        Me.FrEtiquetado.Controls.Add(Me.Label4)
        Me.FrEtiquetado.Controls.Add(Me.GroupBox2)
        Me.FrEtiquetado.Controls.Add(Me.GrEstructura)
        Me.FrEtiquetado.Controls.Add(Me.Frame3)
        Me.FrEtiquetado.Controls.Add(Me.TDato_57)
        Me.FrEtiquetado.Controls.Add(Me.TDato_16)
        Me.FrEtiquetado.Controls.Add(Me.TDato_15)
        Me.FrEtiquetado.Controls.Add(Me.TDato_96)
        Me.FrEtiquetado.Controls.Add(Me.TDato_78)
        Me.FrEtiquetado.Controls.Add(Me.TDato_53)
        Me.FrEtiquetado.Controls.Add(Me.TDato_44)
        Me.FrEtiquetado.Controls.Add(Me.TDato_35)
        Me.FrEtiquetado.Controls.Add(Me.TDato_34)
        Me.FrEtiquetado.Controls.Add(Me.TDato_33)
        Me.FrEtiquetado.Controls.Add(Me.TDato_14)
        Me.FrEtiquetado.Controls.Add(Me.Label101)
        Me.FrEtiquetado.Controls.Add(Me.Label83)
        Me.FrEtiquetado.Controls.Add(Me.Label56)
        Me.FrEtiquetado.Controls.Add(Me.Label60)
        Me.FrEtiquetado.Controls.Add(Me.Label45)
        Me.FrEtiquetado.Controls.Add(Me.Label31)
        Me.FrEtiquetado.Controls.Add(Me.Label30)
        Me.FrEtiquetado.Controls.Add(Me.Label29)
        Me.FrEtiquetado.Controls.Add(Me.Label12)
        Me.FrEtiquetado.Controls.Add(Me.Label11)
        Me.FrEtiquetado.Controls.Add(Me.Label10)
        Me.FrEtiquetado.Controls.Add(Me.Label61)
        Me.FrEtiquetado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrEtiquetado.Location = New System.Drawing.Point(3, 3)
        Me.FrEtiquetado.Name = "FrEtiquetado"
        Me.FrEtiquetado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrEtiquetado.Size = New System.Drawing.Size(745, 459)
        Me.FrEtiquetado.TabIndex = 41
        Me.FrEtiquetado.TabStop = False
        '
        'TEtiquetaPale
        '
        Me.TEtiquetaPale.AcceptsReturn = True
        Me.TEtiquetaPale.BackColor = System.Drawing.SystemColors.Window
        Me.TEtiquetaPale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEtiquetaPale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEtiquetaPale.Location = New System.Drawing.Point(382, 244)
        Me.TEtiquetaPale.MaxLength = 0
        Me.TEtiquetaPale.Name = "TEtiquetaPale"
        Me.TEtiquetaPale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEtiquetaPale.Size = New System.Drawing.Size(113, 20)
        Me.TEtiquetaPale.TabIndex = 280
        Me.TEtiquetaPale.Tag = "EtiquetaPale"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.Transparent
        Me.Label159.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label159.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label159.Location = New System.Drawing.Point(272, 248)
        Me.Label159.Name = "Label159"
        Me.Label159.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label159.Size = New System.Drawing.Size(104, 13)
        Me.Label159.TabIndex = 279
        Me.Label159.Text = "Código etiqueta palé"
        '
        'TextBox28
        '
        Me.TextBox28.AcceptsReturn = True
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox28.Location = New System.Drawing.Point(128, 58)
        Me.TextBox28.MaxLength = 0
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox28.Size = New System.Drawing.Size(113, 20)
        Me.TextBox28.TabIndex = 278
        Me.TextBox28.Tag = "COD_EAN3"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label138.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label138.Location = New System.Drawing.Point(8, 60)
        Me.Label138.Name = "Label138"
        Me.Label138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label138.Size = New System.Drawing.Size(91, 13)
        Me.Label138.TabIndex = 277
        Me.Label138.Text = "Código EAN palet"
        '
        'TextBox27
        '
        Me.TextBox27.AcceptsReturn = True
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox27.Location = New System.Drawing.Point(128, 37)
        Me.TextBox27.MaxLength = 0
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox27.Size = New System.Drawing.Size(113, 20)
        Me.TextBox27.TabIndex = 276
        Me.TextBox27.Tag = "COD_EAN2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 275
        Me.Label4.Text = "Código EAN agrupación"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BClasePeso)
        Me.GroupBox2.Controls.Add(Me.Label129)
        Me.GroupBox2.Controls.Add(Me.TClasePeso)
        Me.GroupBox2.Location = New System.Drawing.Point(266, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 55)
    End Sub

End Class
End Namespace

Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports NorsaNia.DxUtiles
Imports CalriRia

Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Label170.Text = "M.P."
        '
        'SL_TipoEscPT
        '
        Me.SL_TipoEscPT.Location = New System.Drawing.Point(49, 51)
        Me.SL_TipoEscPT.Name = "SL_TipoEscPT"
        Me.SL_TipoEscPT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.SL_TipoEscPT.Properties.PopupView = Me.GridView9
        Me.SL_TipoEscPT.Size = New System.Drawing.Size(143, 20)
        Me.SL_TipoEscPT.TabIndex = 213
        Me.SL_TipoEscPT.Tag = "TipoEscPT"
        '
        'GridView9
        '
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        '
        'SL_TipoEscMP
        '
        Me.SL_TipoEscMP.Location = New System.Drawing.Point(49, 25)
        Me.SL_TipoEscMP.Name = "SL_TipoEscMP"
        Me.SL_TipoEscMP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.SL_TipoEscMP.Properties.PopupView = Me.GridView8
        Me.SL_TipoEscMP.Size = New System.Drawing.Size(143, 20)
        Me.SL_TipoEscMP.TabIndex = 212
        Me.SL_TipoEscMP.Tag = "TipoEscMP"
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.SL_TipoAux)
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox19.Location = New System.Drawing.Point(540, 227)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(199, 53)
        Me.GroupBox19.TabIndex = 264
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Tipo de auxiliar"
        '
        'SL_TipoAux
        '
        Me.SL_TipoAux.Location = New System.Drawing.Point(7, 21)
        Me.SL_TipoAux.Name = "SL_TipoAux"
        Me.SL_TipoAux.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.SL_TipoAux.Properties.PopupView = Me.GridView6
        Me.SL_TipoAux.Size = New System.Drawing.Size(185, 20)
        Me.SL_TipoAux.TabIndex = 212
        Me.SL_TipoAux.Tag = "TipoAux"
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'GrTerceroInterno
        '
        Me.GrTerceroInterno.Controls.Add(Me.BTerceroInterno)
        Me.GrTerceroInterno.Controls.Add(Me.TTerceroInterno)
        Me.GrTerceroInterno.Controls.Add(Me.LTerceroInterno)
        Me.GrTerceroInterno.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrTerceroInterno.Location = New System.Drawing.Point(496, 140)
        Me.GrTerceroInterno.Name = "GrTerceroInterno"
        Me.GrTerceroInterno.Size = New System.Drawing.Size(243, 53)
        Me.GrTerceroInterno.TabIndex = 263
        Me.GrTerceroInterno.TabStop = False
        Me.GrTerceroInterno.Text = "Tercero interno"
        '
        'BTerceroInterno
        '
        Me.BTerceroInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTerceroInterno.Location = New System.Drawing.Point(203, 18)
        Me.BTerceroInterno.Name = "BTerceroInterno"
        Me.BTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTerceroInterno.Size = New System.Drawing.Size(33, 21)
        Me.BTerceroInterno.TabIndex = 148
        Me.BTerceroInterno.Text = "..."
        Me.BTerceroInterno.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTerceroInterno.UseVisualStyleBackColor = False
        '
        'TTerceroInterno
        '
        Me.TTerceroInterno.AcceptsReturn = True
        Me.TTerceroInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TTerceroInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerceroInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTerceroInterno.Location = New System.Drawing.Point(125, 19)
        Me.TTerceroInterno.MaxLength = 0
        Me.TTerceroInterno.Name = "TTerceroInterno"
        Me.TTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTerceroInterno.Size = New System.Drawing.Size(73, 20)
        Me.TTerceroInterno.TabIndex = 30
        Me.TTerceroInterno.Tag = "TERCERO_INTERNO"
        '
        'LTerceroInterno
        '
        Me.LTerceroInterno.AutoSize = True
        Me.LTerceroInterno.BackColor = System.Drawing.Color.Transparent
        Me.LTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTerceroInterno.Location = New System.Drawing.Point(11, 23)
        Me.LTerceroInterno.Name = "LTerceroInterno"
        Me.LTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTerceroInterno.Size = New System.Drawing.Size(100, 13)
        Me.LTerceroInterno.TabIndex = 29
        Me.LTerceroInterno.Text = "Cód. tercero interno"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label150)
        Me.GroupBox12.Controls.Add(Me.Label151)
        Me.GroupBox12.Controls.Add(Me.TextBox31)
        Me.GroupBox12.Controls.Add(Me.Label149)
        Me.GroupBox12.Controls.Add(Me.Label148)
        Me.GroupBox12.Controls.Add(Me.TextBox30)
        Me.GroupBox12.Controls.Add(Me.Label64)
        Me.GroupBox12.Controls.Add(Me.TDato_60)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox12.Location = New System.Drawing.Point(291, 136)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(197, 89)
        Me.GroupBox12.TabIndex = 262
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Conservación"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.BackColor = System.Drawing.Color.Transparent
        Me.Label150.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label150.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label150.Location = New System.Drawing.Point(172, 66)
        Me.Label150.Name = "Label150"
        Me.Label150.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label150.Size = New System.Drawing.Size(19, 14)
        Me.Label150.TabIndex = 172
        Me.Label150.Text = "ºC"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.BackColor = System.Drawing.Color.Transparent
        Me.Label151.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label151.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label151.Location = New System.Drawing.Point(6, 66)
        Me.Label151.Name = "Label151"
        Me.Label151.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label151.Size = New System.Drawing.Size(75, 13)
        Me.Label151.TabIndex = 171
        Me.Label151.Text = "Temp. máxima"
        '
        'TextBox31
        '
        Me.TextBox31.AcceptsReturn = True
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox31.Location = New System.Drawing.Point(84, 63)
        Me.TextBox31.MaxLength = 0
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox31.Size = New System.Drawing.Size(82, 20)
        Me.TextBox31.TabIndex = 170
        Me.TextBox31.Tag = "CONS_TEMP_MAX"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.BackColor = System.Drawing.Color.Transparent
        Me.Label149.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label149.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label149.Location = New System.Drawing.Point(172, 44)
        Me.Label149.Name = "Label149"
        Me.Label149.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label149.Size = New System.Drawing.Size(19, 14)
        Me.Label149.TabIndex = 169
        Me.Label149.Text = "ºC"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.BackColor = System.Drawing.Color.Transparent
        Me.Label148.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label148.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label148.Location = New System.Drawing.Point(6, 44)
        Me.Label148.Name = "Label148"
        Me.Label148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label148.Size = New System.Drawing.Size(74, 13)
        Me.Label148.TabIndex = 168
        Me.Label148.Text = "Temp. mínima"
        '
        'TextBox30
        '
        Me.TextBox30.AcceptsReturn = True
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox30.Location = New System.Drawing.Point(84, 41)
        Me.TextBox30.MaxLength = 0
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox30.Size = New System.Drawing.Size(82, 20)
        Me.TextBox30.TabIndex = 167
        Me.TextBox30.Tag = "CONS_TEMP_MIN"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(6, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(72, 13)
        Me.Label64.TabIndex = 166
        Me.Label64.Text = "Conservación"
        '
        'TDato_60
        '
        Me.TDato_60.AcceptsReturn = True
        Me.TDato_60.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_60.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_60.Location = New System.Drawing.Point(84, 19)
        Me.TDato_60.MaxLength = 0
        Me.TDato_60.Name = "TDato_60"
        Me.TDato_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_60.Size = New System.Drawing.Size(106, 20)
        Me.TDato_60.TabIndex = 165
        Me.TDato_60.Tag = "CONSERVACION"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TCodigoEq)
        Me.GroupBox13.Controls.Add(Me.Label126)
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox13.Location = New System.Drawing.Point(540, 396)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(199, 57)
        Me.GroupBox13.TabIndex = 261
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Conexión remota"
        '
        'TCodigoEq
        '
        Me.TCodigoEq.AcceptsReturn = True
        Me.TCodigoEq.BackColor = System.Drawing.SystemColors.Window
        Me.TCodigoEq.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodigoEq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodigoEq.Location = New System.Drawing.Point(92, 19)
        Me.TCodigoEq.MaxLength = 0
        Me.TCodigoEq.Name = "TCodigoEq"
        Me.TCodigoEq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodigoEq.Size = New System.Drawing.Size(73, 20)
        Me.TCodigoEq.TabIndex = 30
        Me.TCodigoEq.Tag = "CODIGO_REMOTO"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label126.Location = New System.Drawing.Point(11, 23)
        Me.Label126.Name = "Label126"
        Me.Label126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label126.Size = New System.Drawing.Size(75, 13)
        Me.Label126.TabIndex = 29
        Me.Label126.Text = "Código remoto"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TTiposCaja)
        Me.GroupBox8.Controls.Add(Me.BTiposCaja)
        Me.GroupBox8.Controls.Add(Me.LTiposCaja)
        Me.GroupBox8.Controls.Add(Me.TCajasPale)
        Me.GroupBox8.Controls.Add(Me.Label141)
        Me.GroupBox8.Controls.Add(Me.TEnvase)
        Me.GroupBox8.Controls.Add(Me.BEnvase)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.TDato_18)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.TDato_65)
        Me.GroupBox8.Controls.Add(Me.TDato_62)
        Me.GroupBox8.Controls.Add(Me.TDato_63)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.GroupBox8.Controls.Add(Me.TTipoCaja)
        Me.GroupBox8.Controls.Add(Me.BTipoCaja)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(291, 227)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(243, 233)
        Me.GroupBox8.TabIndex = 259
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Envases"
        '
        'TTiposCaja
        '
        Me.TTiposCaja.AcceptsReturn = True
        Me.TTiposCaja.BackColor = System.Drawing.SystemColors.Window
        Me.TTiposCaja.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTiposCaja.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTiposCaja.Location = New System.Drawing.Point(125, 135)
        Me.TTiposCaja.MaxLength = 0
        Me.TTiposCaja.Name = "TTiposCaja"
        Me.TTiposCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTiposCaja.Size = New System.Drawing.Size(73, 20)
        Me.TTiposCaja.TabIndex = 257
        Me.TTiposCaja.Tag = "TIPOS_CAJA"
        '
        'BTiposCaja
        '
        Me.BTiposCaja.BackColor = System.Drawing.SystemColors.Control
        Me.BTiposCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTiposCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTiposCaja.Location = New System.Drawing.Point(199, 135)
        Me.BTiposCaja.Name = "BTiposCaja"
        Me.BTiposCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTiposCaja.Size = New System.Drawing.Size(33, 21)
        Me.BTiposCaja.TabIndex = 259
        Me.BTiposCaja.Text = "..."
        Me.BTiposCaja.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTiposCaja.UseVisualStyleBackColor = False
        '
        'LTiposCaja
        '
        Me.LTiposCaja.AutoSize = True
        Me.LTiposCaja.BackColor = System.Drawing.Color.Transparent
        Me.LTiposCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTiposCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTiposCaja.Location = New System.Drawing.Point(13, 139)
        Me.LTiposCaja.Name = "LTiposCaja"
        Me.LTiposCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTiposCaja.Size = New System.Drawing.Size(97, 13)
        Me.LTiposCaja.TabIndex = 258
        Me.LTiposCaja.Text = "Tipos caja posibles"
        '
        'TCajasPale
        '
        Me.TCajasPale.AcceptsReturn = True
        Me.TCajasPale.BackColor = System.Drawing.SystemColors.Window
        Me.TCajasPale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCajasPale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCajasPale.Location = New System.Drawing.Point(125, 201)
        Me.TCajasPale.MaxLength = 0
        Me.TCajasPale.Name = "TCajasPale"
        Me.TCajasPale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCajasPale.Size = New System.Drawing.Size(73, 20)
        Me.TCajasPale.TabIndex = 255
        Me.TCajasPale.Tag = "CAJAS_PALET"
        Me.TCajasPale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.Transparent
        Me.Label141.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label141.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label141.Location = New System.Drawing.Point(13, 205)
        Me.Label141.Name = "Label141"
        Me.Label141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label141.Size = New System.Drawing.Size(61, 13)
        Me.Label141.TabIndex = 256
        Me.Label141.Text = "Cajas/palet"
        '
        'TEnvase
        '
        Me.TEnvase.AcceptsReturn = True
        Me.TEnvase.BackColor = System.Drawing.SystemColors.Window
        Me.TEnvase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEnvase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEnvase.Location = New System.Drawing.Point(125, 15)
        Me.TEnvase.MaxLength = 0
        Me.TEnvase.Name = "TEnvase"
        Me.TEnvase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEnvase.Size = New System.Drawing.Size(73, 20)
        Me.TEnvase.TabIndex = 168
        Me.TEnvase.Tag = "ENVASE"
        '
        'BEnvase
        '
        Me.BEnvase.BackColor = System.Drawing.SystemColors.Control
        Me.BEnvase.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEnvase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEnvase.Location = New System.Drawing.Point(199, 15)
        Me.BEnvase.Name = "BEnvase"
        Me.BEnvase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEnvase.Size = New System.Drawing.Size(33, 21)
        Me.BEnvase.TabIndex = 254
        Me.BEnvase.Text = "..."
        Me.BEnvase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEnvase.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(13, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(43, 13)
        Me.Label65.TabIndex = 169
        Me.Label65.Text = "Envase"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(13, 40)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(66, 13)
        Me.Label66.TabIndex = 171
        Me.Label66.Text = "Uds/envase"
        '
        'TDato_18
        '
        Me.TDato_18.AcceptsReturn = True
        Me.TDato_18.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_18.Location = New System.Drawing.Point(125, 114)
        Me.TDato_18.MaxLength = 0
        Me.TDato_18.Name = "TDato_18"
        Me.TDato_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_18.Size = New System.Drawing.Size(73, 20)
        Me.TDato_18.TabIndex = 35
        Me.TDato_18.Tag = "UDS_CAJA"
        Me.TDato_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(13, 61)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(71, 13)
        Me.Label67.TabIndex = 173
        Me.Label67.Text = "Peso/envase"
        '
        'TDato_65
        '
        Me.TDato_65.AcceptsReturn = True
        Me.TDato_65.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_65.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_65.Location = New System.Drawing.Point(125, 180)
        Me.TDato_65.MaxLength = 0
        Me.TDato_65.Name = "TDato_65"
        Me.TDato_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_65.Size = New System.Drawing.Size(73, 20)
        Me.TDato_65.TabIndex = 176
        Me.TDato_65.Tag = "TIPO_PALET"
        '
        'TDato_62
        '
        Me.TDato_62.AcceptsReturn = True
        Me.TDato_62.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_62.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_62.Location = New System.Drawing.Point(125, 36)
        Me.TDato_62.MaxLength = 0
        Me.TDato_62.Name = "TDato_62"
        Me.TDato_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_62.Size = New System.Drawing.Size(73, 20)
        Me.TDato_62.TabIndex = 170
        Me.TDato_62.Tag = "UDS_ENVASE"
        Me.TDato_62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_63
        '
        Me.TDato_63.AcceptsReturn = True
        Me.TDato_63.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_63.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_63.Location = New System.Drawing.Point(125, 57)
        Me.TDato_63.MaxLength = 0
        Me.TDato_63.Name = "TDato_63"
        Me.TDato_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_63.Size = New System.Drawing.Size(73, 20)
        Me.TDato_63.TabIndex = 172
        Me.TDato_63.Tag = "PESO_ENVASE"
        Me.TDato_63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(13, 184)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(54, 13)
        Me.Label69.TabIndex = 177
        Me.Label69.Text = "Tipo palet"
        '
        'TTipoCaja
        '
        Me.TTipoCaja.AcceptsReturn = True
        Me.TTipoCaja.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoCaja.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoCaja.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoCaja.Location = New System.Drawing.Point(125, 93)
        Me.TTipoCaja.MaxLength = 0
        Me.TTipoCaja.Name = "TTipoCaja"
        Me.TTipoCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoCaja.Size = New System.Drawing.Size(73, 20)
        Me.TTipoCaja.TabIndex = 174
        Me.TTipoCaja.Tag = "TIPO_CAJA"
        '
        'BTipoCaja
        '
        Me.BTipoCaja.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoCaja.Location = New System.Drawing.Point(199, 93)
        Me.BTipoCaja.Name = "BTipoCaja"
        Me.BTipoCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoCaja.Size = New System.Drawing.Size(33, 21)
        Me.BTipoCaja.TabIndex = 252
        Me.BTipoCaja.Text = "..."
        Me.BTipoCaja.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoCaja.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(13, 97)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(51, 13)
        Me.Label68.TabIndex = 175
        Me.Label68.Text = "Tipo caja"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(13, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Uds/caja"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TFactorCalculoUd)
        Me.GroupBox7.Controls.Add(Me.TextBox21)
        Me.GroupBox7.Controls.Add(Me.Label125)
        Me.GroupBox7.Controls.Add(Me.TextBox20)
        Me.GroupBox7.Controls.Add(Me.Label124)
        Me.GroupBox7.Controls.Add(Me.TDato_17)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.ChPesoFijo1)
        Me.GroupBox7.Controls.Add(Me.TDato_54)
        Me.GroupBox7.Controls.Add(Me.TDato_36)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox7.Location = New System.Drawing.Point(6, 330)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(274, 130)
        Me.GroupBox7.TabIndex = 258
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Pesos y taras"
        '
        'TFactorCalculoUd
        '
        Me.TFactorCalculoUd.AcceptsReturn = True
        Me.TFactorCalculoUd.BackColor = System.Drawing.SystemColors.Window
        Me.TFactorCalculoUd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFactorCalculoUd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFactorCalculoUd.Location = New System.Drawing.Point(216, 38)
        Me.TFactorCalculoUd.MaxLength = 0
        Me.TFactorCalculoUd.Name = "TFactorCalculoUd"
        Me.TFactorCalculoUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFactorCalculoUd.Size = New System.Drawing.Size(54, 20)
        Me.TFactorCalculoUd.TabIndex = 256
        Me.TFactorCalculoUd.Tag = "FactorCalculoUd"
        Me.TFactorCalculoUd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TFactorCalculoUd, "Factor para calcular las unidades de pedido, dados los kg de pedido. Normalmente " &
        "será F = 1/peso medio")
        Me.TFactorCalculoUd.Visible = False
        '
        'TextBox21
        '
        Me.TextBox21.AcceptsReturn = True
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox21.Location = New System.Drawing.Point(186, 102)
        Me.TextBox21.MaxLength = 0
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox21.Size = New System.Drawing.Size(47, 20)
        Me.TextBox21.TabIndex = 255
        Me.TextBox21.Tag = "PESO_MAX"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label125.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label125.Location = New System.Drawing.Point(137, 105)
        Me.Label125.Name = "Label125"
        Me.Label125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label125.Size = New System.Drawing.Size(43, 13)
        Me.Label125.TabIndex = 254
        Me.Label125.Text = "Máximo"
        '
        'TextBox20
        '
        Me.TextBox20.AcceptsReturn = True
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox20.Location = New System.Drawing.Point(87, 103)
        Me.TextBox20.MaxLength = 0
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox20.Size = New System.Drawing.Size(44, 20)
        Me.TextBox20.TabIndex = 253
        Me.TextBox20.Tag = "PESO_MIN"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label124.Location = New System.Drawing.Point(18, 106)
        Me.Label124.Name = "Label124"
        Me.Label124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label124.Size = New System.Drawing.Size(68, 13)
        Me.Label124.TabIndex = 252
        Me.Label124.Text = "Peso mínimo"
        '
        'TDato_17
        '
        Me.TDato_17.AcceptsReturn = True
        Me.TDato_17.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_17.Location = New System.Drawing.Point(137, 38)
        Me.TDato_17.MaxLength = 0
        Me.TDato_17.Name = "TDato_17"
        Me.TDato_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_17.Size = New System.Drawing.Size(73, 20)
        Me.TDato_17.TabIndex = 33
        Me.TDato_17.Tag = "PESO_MEDIO"
        Me.TDato_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(18, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Peso medio (kg/pieza)"
        '
        'ChPesoFijo1
        '
        Me.ChPesoFijo1.AutoSize = True
        Me.ChPesoFijo1.BackColor = System.Drawing.Color.Transparent
        Me.ChPesoFijo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPesoFijo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPesoFijo1.Location = New System.Drawing.Point(20, 19)
        Me.ChPesoFijo1.Name = "ChPesoFijo1"
        Me.ChPesoFijo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPesoFijo1.Size = New System.Drawing.Size(146, 17)
        Me.ChPesoFijo1.TabIndex = 251
        Me.ChPesoFijo1.Text = "Peso Fijo (ver etiquetado)"
        Me.ChPesoFijo1.UseVisualStyleBackColor = False
        '
        'TDato_54
        '
        Me.TDato_54.AcceptsReturn = True
        Me.TDato_54.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_54.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_54.Location = New System.Drawing.Point(137, 81)
        Me.TDato_54.MaxLength = 0
        Me.TDato_54.Name = "TDato_54"
        Me.TDato_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_54.Size = New System.Drawing.Size(73, 20)
        Me.TDato_54.TabIndex = 39
        Me.TDato_54.Tag = "TARA_BQTA"
        Me.TDato_54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDato_36
        '
        Me.TDato_36.AcceptsReturn = True
        Me.TDato_36.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_36.Location = New System.Drawing.Point(137, 60)
        Me.TDato_36.MaxLength = 0
        Me.TDato_36.Name = "TDato_36"
        Me.TDato_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_36.Size = New System.Drawing.Size(73, 20)
        Me.TDato_36.TabIndex = 37
        Me.TDato_36.Tag = "TARA"
        Me.TDato_36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(17, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(105, 13)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "Tara predefinida (kg)"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(18, 84)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(95, 13)
        Me.Label57.TabIndex = 38
        Me.Label57.Text = "Tara barqueta (kg)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label152)
        Me.GroupBox6.Controls.Add(Me.TDiasRetirada)
        Me.GroupBox6.Controls.Add(Me.TArtEqCong)
        Me.GroupBox6.Controls.Add(Me.Label147)
        Me.GroupBox6.Controls.Add(Me.TArtEqFresco)
        Me.GroupBox6.Controls.Add(Me.Label146)
        Me.GroupBox6.Controls.Add(Me.TDato_11)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.LDiasPref)
        Me.GroupBox6.Controls.Add(Me.TDato_12)
        Me.GroupBox6.Controls.Add(Me.TDiasPref)
        Me.GroupBox6.Controls.Add(Me.CoEstado)
        Me.GroupBox6.Controls.Add(Me.Label82)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox6.Location = New System.Drawing.Point(6, 136)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(274, 190)
        Me.GroupBox6.TabIndex = 257
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Caducidades"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.BackColor = System.Drawing.Color.Transparent
        Me.Label152.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label152.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label152.Location = New System.Drawing.Point(18, 86)
        Me.Label152.Name = "Label152"
        Me.Label152.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label152.Size = New System.Drawing.Size(83, 13)
        Me.Label152.TabIndex = 260
        Me.Label152.Text = "Días de retirada"
        '
        'TDiasRetirada
        '
        Me.TDiasRetirada.AcceptsReturn = True
        Me.TDiasRetirada.BackColor = System.Drawing.SystemColors.Window
        Me.TDiasRetirada.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDiasRetirada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDiasRetirada.Location = New System.Drawing.Point(186, 82)
        Me.TDiasRetirada.MaxLength = 0
        Me.TDiasRetirada.Name = "TDiasRetirada"
        Me.TDiasRetirada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDiasRetirada.Size = New System.Drawing.Size(73, 20)
        Me.TDiasRetirada.TabIndex = 259
        Me.TDiasRetirada.Tag = "DiasRetirada"
        Me.TDiasRetirada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TArtEqCong
        '
        Me.TArtEqCong.Location = New System.Drawing.Point(153, 162)
        Me.TArtEqCong.Name = "TArtEqCong"
        Me.TArtEqCong.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArtEqCong.Size = New System.Drawing.Size(106, 20)
        Me.TArtEqCong.TabIndex = 258
        Me.TArtEqCong.Tag = "ArtEqCong"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.BackColor = System.Drawing.Color.Transparent
        Me.Label147.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label147.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label147.Location = New System.Drawing.Point(17, 165)
        Me.Label147.Name = "Label147"
        Me.Label147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label147.Size = New System.Drawing.Size(134, 13)
        Me.Label147.TabIndex = 257
        Me.Label147.Text = "Art. equivalente congelado"
        '
        'TArtEqFresco
        '
        Me.TArtEqFresco.Location = New System.Drawing.Point(153, 136)
        Me.TArtEqFresco.Name = "TArtEqFresco"
        Me.TArtEqFresco.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArtEqFresco.Size = New System.Drawing.Size(106, 20)
        Me.TArtEqFresco.TabIndex = 256
        Me.TArtEqFresco.Tag = "ArtEqFresco"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.BackColor = System.Drawing.Color.Transparent
        Me.Label146.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label146.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label146.Location = New System.Drawing.Point(17, 139)
        Me.Label146.Name = "Label146"
        Me.Label146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label146.Size = New System.Drawing.Size(113, 13)
        Me.Label146.TabIndex = 255
        Me.Label146.Text = "Art. equivalente fresco"
        '
        'TDato_11
        '
        Me.TDato_11.AcceptsReturn = True
        Me.TDato_11.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_11.Location = New System.Drawing.Point(186, 19)
        Me.TDato_11.MaxLength = 0
        Me.TDato_11.Name = "TDato_11"
        Me.TDato_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_11.Size = New System.Drawing.Size(73, 20)
        Me.TDato_11.TabIndex = 19
        Me.TDato_11.Tag = "DIAS_CADUCIDAD_FRESCO"
        Me.TDato_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(18, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(130, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Días de caducidad fresco"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(18, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(159, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Meses de caducidad congelado"
        '
        'LDiasPref
        '
        Me.LDiasPref.AutoSize = True
        Me.LDiasPref.BackColor = System.Drawing.Color.Transparent
        Me.LDiasPref.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDiasPref.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDiasPref.Location = New System.Drawing.Point(18, 65)
        Me.LDiasPref.Name = "LDiasPref"
        Me.LDiasPref.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDiasPref.Size = New System.Drawing.Size(142, 13)
        Me.LDiasPref.TabIndex = 206
        Me.LDiasPref.Text = "Días de consumo preferente"
        Me.LDiasPref.Visible = False
        '
        'TDato_12
        '
        Me.TDato_12.AcceptsReturn = True
        Me.TDato_12.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_12.Location = New System.Drawing.Point(186, 40)
        Me.TDato_12.MaxLength = 0
        Me.TDato_12.Name = "TDato_12"
        Me.TDato_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_12.Size = New System.Drawing.Size(73, 20)
        Me.TDato_12.TabIndex = 21
        Me.TDato_12.Tag = "MESES_CADUCIDAD_CONG"
        Me.TDato_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TDiasPref
        '
        Me.TDiasPref.AcceptsReturn = True
        Me.TDiasPref.BackColor = System.Drawing.SystemColors.Window
        Me.TDiasPref.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDiasPref.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDiasPref.Location = New System.Drawing.Point(186, 61)
        Me.TDiasPref.MaxLength = 0
        Me.TDiasPref.Name = "TDiasPref"
        Me.TDiasPref.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDiasPref.Size = New System.Drawing.Size(73, 20)
        Me.TDiasPref.TabIndex = 205
        Me.TDiasPref.Tag = "DIAS_PREF"
        Me.TDiasPref.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TDiasPref.Visible = False
        '
        'CoEstado
        '
        Me.CoEstado.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstado.Location = New System.Drawing.Point(153, 110)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstado.Size = New System.Drawing.Size(106, 21)
        Me.CoEstado.TabIndex = 236
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(18, 113)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(95, 13)
        Me.Label82.TabIndex = 40
        Me.Label82.Text = "Estado predefinido"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChMaquila)
        Me.GroupBox3.Controls.Add(Me.EsEnvase)
        Me.GroupBox3.Controls.Add(Me.ChInterno)
        Me.GroupBox3.Controls.Add(Me.ChIntermedio)
        Me.GroupBox3.Controls.Add(Me.ChInversion)
        Me.GroupBox3.Controls.Add(Me.GroupBox18)
        Me.GroupBox3.Controls.Add(Me.GroupBox10)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.ChDatos_1)
        Me.GroupBox3.Controls.Add(Me.ChPedidosVenta)
        Me.GroupBox3.Controls.Add(Me.ChDatos_0)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(731, 92)
        Me.GroupBox3.TabIndex = 256
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Usar el artículo en:"
        '
        'ChMaquila
        '
        Me.ChMaquila.AutoSize = True
        Me.ChMaquila.BackColor = System.Drawing.Color.Transparent
        Me.ChMaquila.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMaquila.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChMaquila.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMaquila.Location = New System.Drawing.Point(146, 65)
        Me.ChMaquila.Name = "ChMaquila"
        Me.ChMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMaquila.Size = New System.Drawing.Size(60, 17)
        Me.ChMaquila.TabIndex = 291
        Me.ChMaquila.Tag = "EsMaquila"
        Me.ChMaquila.Text = "Maquila"
        Me.ToolTip1.SetToolTip(Me.ChMaquila, "Indique en Ventas-Artículo de facturación el artículo para facturar la maquila")
        Me.ChMaquila.UseVisualStyleBackColor = False
        '
        'EsEnvase
        '
        Me.EsEnvase.AutoSize = True
        Me.EsEnvase.BackColor = System.Drawing.Color.Transparent
        Me.EsEnvase.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEnvase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EsEnvase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEnvase.Location = New System.Drawing.Point(75, 65)
        Me.EsEnvase.Name = "EsEnvase"
        Me.EsEnvase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEnvase.Size = New System.Drawing.Size(59, 17)
        Me.EsEnvase.TabIndex = 294
        Me.EsEnvase.Tag = "EsEnvase"
        Me.EsEnvase.Text = "Envase"
        Me.ToolTip1.SetToolTip(Me.EsEnvase, "Envase del tipo caja/palet.. a controlar normalmente por saldos")
        Me.EsEnvase.UseVisualStyleBackColor = False
        '
        'ChInterno
        '
        Me.ChInterno.AutoSize = True
        Me.ChInterno.BackColor = System.Drawing.Color.Transparent
        Me.ChInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChInterno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChInterno.Location = New System.Drawing.Point(146, 47)
        Me.ChInterno.Name = "ChInterno"
        Me.ChInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChInterno.Size = New System.Drawing.Size(77, 17)
        Me.ChInterno.TabIndex = 292
        Me.ChInterno.Tag = "Interno"
        Me.ChInterno.Text = "Uso interno"
        Me.ChInterno.UseVisualStyleBackColor = False
        '
        'ChIntermedio
        '
        Me.ChIntermedio.AutoSize = True
        Me.ChIntermedio.BackColor = System.Drawing.Color.Transparent
        Me.ChIntermedio.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChIntermedio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChIntermedio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChIntermedio.Location = New System.Drawing.Point(75, 47)
        Me.ChIntermedio.Name = "ChIntermedio"
        Me.ChIntermedio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChIntermedio.Size = New System.Drawing.Size(72, 17)
        Me.ChIntermedio.TabIndex = 293
        Me.ChIntermedio.Tag = "Intermedio"
        Me.ChIntermedio.Text = "Intermedio"
        Me.ToolTip1.SetToolTip(Me.ChIntermedio, "Producto intermedio")
        Me.ChIntermedio.UseVisualStyleBackColor = False
        '
        'ChInversion
        '
        Me.ChInversion.AutoSize = True
        Me.ChInversion.BackColor = System.Drawing.Color.Transparent
        Me.ChInversion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChInversion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChInversion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChInversion.Location = New System.Drawing.Point(75, 29)
        Me.ChInversion.Name = "ChInversion"
        Me.ChInversion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChInversion.Size = New System.Drawing.Size(66, 17)
        Me.ChInversion.TabIndex = 254
        Me.ChInversion.Tag = "EsInversion"
        Me.ChInversion.Text = "Inversión"
        Me.ToolTip1.SetToolTip(Me.ChInversion, "Al usarlo en facturas, marca la factura como --Bien de Inversión--")
        Me.ChInversion.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.ChCuarteoEntrada)
        Me.GroupBox18.Controls.Add(Me.ChCuarteoSalida)
        Me.GroupBox18.Location = New System.Drawing.Point(223, 11)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(73, 75)
        Me.GroupBox18.TabIndex = 253
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "CUARTEO"
        '
        'ChCuarteoEntrada
        '
        Me.ChCuarteoEntrada.AutoSize = True
        Me.ChCuarteoEntrada.BackColor = System.Drawing.Color.Transparent
        Me.ChCuarteoEntrada.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCuarteoEntrada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChCuarteoEntrada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCuarteoEntrada.Location = New System.Drawing.Point(6, 36)
        Me.ChCuarteoEntrada.Name = "ChCuarteoEntrada"
        Me.ChCuarteoEntrada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCuarteoEntrada.Size = New System.Drawing.Size(60, 17)
        Me.ChCuarteoEntrada.TabIndex = 27
        Me.ChCuarteoEntrada.Tag = "EntradaCuarteo"
        Me.ChCuarteoEntrada.Text = "Entrada"
        Me.ChCuarteoEntrada.UseVisualStyleBackColor = False
        '
        'ChCuarteoSalida
        '
        Me.ChCuarteoSalida.AutoSize = True
        Me.ChCuarteoSalida.BackColor = System.Drawing.Color.Transparent
        Me.ChCuarteoSalida.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCuarteoSalida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChCuarteoSalida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCuarteoSalida.Location = New System.Drawing.Point(6, 54)
        Me.ChCuarteoSalida.Name = "ChCuarteoSalida"
        Me.ChCuarteoSalida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCuarteoSalida.Size = New System.Drawing.Size(52, 17)
        Me.ChCuarteoSalida.TabIndex = 251
        Me.ChCuarteoSalida.Tag = "SalidaCuarteo"
        Me.ChCuarteoSalida.Text = "Salida"
        Me.ChCuarteoSalida.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChStockPorSaldos)
        Me.GroupBox10.Controls.Add(Me.ChPesajeDeposito)
        Me.GroupBox10.Controls.Add(Me.ChAlmacenMecalux)
        Me.GroupBox10.Location = New System.Drawing.Point(605, 12)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(121, 74)
        Me.GroupBox10.TabIndex = 252
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ALMACEN"
        '
        'ChStockPorSaldos
        '
        Me.ChStockPorSaldos.AutoSize = True
        Me.ChStockPorSaldos.BackColor = System.Drawing.Color.Transparent
        Me.ChStockPorSaldos.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChStockPorSaldos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChStockPorSaldos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChStockPorSaldos.Location = New System.Drawing.Point(6, 53)
        Me.ChStockPorSaldos.Name = "ChStockPorSaldos"
        Me.ChStockPorSaldos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChStockPorSaldos.Size = New System.Drawing.Size(102, 17)
        Me.ChStockPorSaldos.TabIndex = 252
        Me.ChStockPorSaldos.Tag = "StockPorSaldos"
        Me.ChStockPorSaldos.Text = "Stock por saldos"
        Me.ChStockPorSaldos.UseVisualStyleBackColor = False
        '
        'ChPesajeDeposito
        '
        Me.ChPesajeDeposito.AutoSize = True
        Me.ChPesajeDeposito.BackColor = System.Drawing.Color.Transparent
        Me.ChPesajeDeposito.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPesajeDeposito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChPesajeDeposito.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPesajeDeposito.Location = New System.Drawing.Point(6, 17)
        Me.ChPesajeDeposito.Name = "ChPesajeDeposito"
        Me.ChPesajeDeposito.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPesajeDeposito.Size = New System.Drawing.Size(98, 17)
        Me.ChPesajeDeposito.TabIndex = 27
        Me.ChPesajeDeposito.Tag = "CH_DEPOSITO"
        Me.ChPesajeDeposito.Text = "Pesaje depósito"
        Me.ChPesajeDeposito.UseVisualStyleBackColor = False
        '
        'ChAlmacenMecalux
        '
        Me.ChAlmacenMecalux.AutoSize = True
        Me.ChAlmacenMecalux.BackColor = System.Drawing.Color.Transparent
        Me.ChAlmacenMecalux.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAlmacenMecalux.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChAlmacenMecalux.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAlmacenMecalux.Location = New System.Drawing.Point(6, 35)
        Me.ChAlmacenMecalux.Name = "ChAlmacenMecalux"
        Me.ChAlmacenMecalux.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAlmacenMecalux.Size = New System.Drawing.Size(107, 17)
        Me.ChAlmacenMecalux.TabIndex = 251
        Me.ChAlmacenMecalux.Tag = "CH_ALM_MECALUX"
        Me.ChAlmacenMecalux.Text = "Almacen Mecalux"
        Me.ChAlmacenMecalux.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ChMatPrimaEtCont)
        Me.GroupBox5.Controls.Add(Me.ChPLU_EtCont)
        Me.GroupBox5.Location = New System.Drawing.Point(442, 11)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(159, 74)
        Me.GroupBox5.TabIndex = 250
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ETIQUETADO CONTINUO"
        '
        'ChMatPrimaEtCont
        '
        Me.ChMatPrimaEtCont.AutoSize = True
        Me.ChMatPrimaEtCont.BackColor = System.Drawing.Color.Transparent
        Me.ChMatPrimaEtCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMatPrimaEtCont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChMatPrimaEtCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMatPrimaEtCont.Location = New System.Drawing.Point(6, 36)
        Me.ChMatPrimaEtCont.Name = "ChMatPrimaEtCont"
        Me.ChMatPrimaEtCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMatPrimaEtCont.Size = New System.Drawing.Size(86, 17)
        Me.ChMatPrimaEtCont.TabIndex = 255
        Me.ChMatPrimaEtCont.Tag = "CH_MP_ET_CONT"
        Me.ChMatPrimaEtCont.Text = "Materia prima"
        Me.ChMatPrimaEtCont.UseVisualStyleBackColor = False
        '
        'ChPLU_EtCont
        '
        Me.ChPLU_EtCont.AutoSize = True
        Me.ChPLU_EtCont.BackColor = System.Drawing.Color.Transparent
        Me.ChPLU_EtCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPLU_EtCont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChPLU_EtCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPLU_EtCont.Location = New System.Drawing.Point(6, 54)
        Me.ChPLU_EtCont.Name = "ChPLU_EtCont"
        Me.ChPLU_EtCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPLU_EtCont.Size = New System.Drawing.Size(126, 17)
        Me.ChPLU_EtCont.TabIndex = 26
        Me.ChPLU_EtCont.Tag = "CH_ETI_CONTINUO"
        Me.ChPLU_EtCont.Text = "PLU de etiq. continua"
        Me.ChPLU_EtCont.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ChDatos_2)
        Me.GroupBox4.Controls.Add(Me.ChDatos_3)
        Me.GroupBox4.Controls.Add(Me.ChDatos_6)
        Me.GroupBox4.Location = New System.Drawing.Point(301, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(137, 75)
        Me.GroupBox4.TabIndex = 249
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "TRANSFORMACION"
        '
        'ChDatos_2
        '
        Me.ChDatos_2.AutoSize = True
        Me.ChDatos_2.BackColor = System.Drawing.Color.Transparent
        Me.ChDatos_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDatos_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChDatos_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDatos_2.Location = New System.Drawing.Point(6, 18)
        Me.ChDatos_2.Name = "ChDatos_2"
        Me.ChDatos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDatos_2.Size = New System.Drawing.Size(103, 17)
        Me.ChDatos_2.TabIndex = 24
        Me.ChDatos_2.Tag = "CH_PIEZAS"
        Me.ChDatos_2.Text = "Pesaje de piezas"
        Me.ChDatos_2.UseVisualStyleBackColor = False
        '
        'ChDatos_3
        '
        Me.ChDatos_3.AutoSize = True
        Me.ChDatos_3.BackColor = System.Drawing.Color.Transparent
        Me.ChDatos_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDatos_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChDatos_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDatos_3.Location = New System.Drawing.Point(6, 36)
        Me.ChDatos_3.Name = "ChDatos_3"
        Me.ChDatos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDatos_3.Size = New System.Drawing.Size(115, 17)
        Me.ChDatos_3.TabIndex = 25
        Me.ChDatos_3.Tag = "CH_PRODUCTO_TERMINADO"
        Me.ChDatos_3.Text = "Pesaje de producto"
        Me.ChDatos_3.UseVisualStyleBackColor = False
        '
        'ChDatos_6
        '
        Me.ChDatos_6.AutoSize = True
        Me.ChDatos_6.BackColor = System.Drawing.Color.Transparent
        Me.ChDatos_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDatos_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChDatos_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDatos_6.Location = New System.Drawing.Point(6, 54)
        Me.ChDatos_6.Name = "ChDatos_6"
    End Sub

End Class
End Namespace

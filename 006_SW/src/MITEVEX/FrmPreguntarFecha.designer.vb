Namespace MITEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreguntarFecha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPreguntarFecha))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BConfiguracion = New DevExpress.XtraEditors.SimpleButton()
        Me.LPregunta = New DevExpress.XtraEditors.LabelControl()
        Me.ChZoom = New DevExpress.XtraEditors.CheckButton()
        Me.ChTactil = New DevExpress.XtraEditors.CheckButton()
        Me.ChTradicional = New DevExpress.XtraEditors.CheckButton()
        Me.PanelCuerpo = New DevExpress.XtraEditors.PanelControl()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.ChZoomMenos = New DevExpress.XtraEditors.CheckButton()
        Me.LFuentes = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CalendarControl1 = New DevExpress.XtraEditors.Controls.CalendarControl()
        Me.PanelInferior = New DevExpress.XtraEditors.PanelControl()
        Me.BMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.BMas = New DevExpress.XtraEditors.SimpleButton()
        Me.LAviso = New DevExpress.XtraEditors.LabelControl()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.TFecha = New DevExpress.XtraEditors.TextEdit()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PanelCuerpo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCuerpo.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        CType(Me.CalendarControl1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BConfiguracion)
        Me.PanelTop.Controls.Add(Me.LPregunta)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(407, 73)
        Me.PanelTop.TabIndex = 1
        '
        'BConfiguracion
        '
        Me.BConfiguracion.ImageOptions.Image = CType(resources.GetObject("BConfiguracion.ImageOptions.Image"), System.Drawing.Image)
        Me.BConfiguracion.Location = New System.Drawing.Point(12, 19)
        Me.BConfiguracion.Name = "BConfiguracion"
        Me.BConfiguracion.Size = New System.Drawing.Size(41, 40)
        Me.BConfiguracion.TabIndex = 5
        Me.BConfiguracion.ToolTip = "Configuración del calendario"
        '
        'LPregunta
        '
        Me.LPregunta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LPregunta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LPregunta.Appearance.Options.UseFont = True
        Me.LPregunta.Appearance.Options.UseTextOptions = True
        Me.LPregunta.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LPregunta.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPregunta.Location = New System.Drawing.Point(59, 5)
        Me.LPregunta.Name = "LPregunta"
        Me.LPregunta.Size = New System.Drawing.Size(336, 62)
        Me.LPregunta.TabIndex = 1
        Me.LPregunta.Text = "Introduzca la fecha"
        '
        'ChZoom
        '
        Me.ChZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChZoom.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChZoom.Appearance.Options.UseFont = True
        Me.ChZoom.GroupIndex = 2
        Me.ChZoom.ImageOptions.Image = CType(resources.GetObject("ChZoom.ImageOptions.Image"), System.Drawing.Image)
        Me.ChZoom.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.ChZoom.Location = New System.Drawing.Point(124, 128)
        Me.ChZoom.Name = "ChZoom"
        Me.ChZoom.Size = New System.Drawing.Size(116, 40)
        Me.ChZoom.TabIndex = 4
        Me.ChZoom.TabStop = False
        Me.ChZoom.Text = "Grande"
        '
        'ChTactil
        '
        Me.ChTactil.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChTactil.Appearance.Options.UseFont = True
        Me.ChTactil.GroupIndex = 1
        Me.ChTactil.ImageOptions.Image = CType(resources.GetObject("ChTactil.ImageOptions.Image"), System.Drawing.Image)
        Me.ChTactil.Location = New System.Drawing.Point(246, 60)
        Me.ChTactil.Name = "ChTactil"
        Me.ChTactil.Size = New System.Drawing.Size(118, 42)
        Me.ChTactil.TabIndex = 3
        Me.ChTactil.TabStop = False
        Me.ChTactil.Text = "Táctil"
        '
        'ChTradicional
        '
        Me.ChTradicional.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChTradicional.Appearance.Options.UseFont = True
        Me.ChTradicional.Checked = True
        Me.ChTradicional.GroupIndex = 1
        Me.ChTradicional.ImageOptions.Image = CType(resources.GetObject("ChTradicional.ImageOptions.Image"), System.Drawing.Image)
        Me.ChTradicional.Location = New System.Drawing.Point(124, 60)
        Me.ChTradicional.Name = "ChTradicional"
        Me.ChTradicional.Size = New System.Drawing.Size(116, 42)
        Me.ChTradicional.TabIndex = 2
        Me.ChTradicional.Text = "Tradicional"
        '
        'PanelCuerpo
        '
        Me.PanelCuerpo.Controls.Add(Me.FlyoutPanel1)
        Me.PanelCuerpo.Controls.Add(Me.CalendarControl1)
        Me.PanelCuerpo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCuerpo.Location = New System.Drawing.Point(0, 73)
        Me.PanelCuerpo.Name = "PanelCuerpo"
        Me.PanelCuerpo.Size = New System.Drawing.Size(407, 264)
        Me.PanelCuerpo.TabIndex = 1
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(26, 6)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OwnerControl = Me.BConfiguracion
        Me.FlyoutPanel1.Size = New System.Drawing.Size(385, 276)
        Me.FlyoutPanel1.TabIndex = 1
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.BCerrar)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChZoomMenos)
        Me.FlyoutPanelControl1.Controls.Add(Me.LFuentes)
        Me.FlyoutPanelControl1.Controls.Add(Me.LabelControl2)
        Me.FlyoutPanelControl1.Controls.Add(Me.LabelControl1)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChZoom)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChTactil)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChTradicional)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel1
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(385, 276)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'ChZoomMenos
        '
        Me.ChZoomMenos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChZoomMenos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChZoomMenos.Appearance.Options.UseFont = True
        Me.ChZoomMenos.Checked = True
        Me.ChZoomMenos.GroupIndex = 2
        Me.ChZoomMenos.ImageOptions.Image = CType(resources.GetObject("ChZoomMenos.ImageOptions.Image"), System.Drawing.Image)
        Me.ChZoomMenos.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.ChZoomMenos.Location = New System.Drawing.Point(246, 128)
        Me.ChZoomMenos.Name = "ChZoomMenos"
        Me.ChZoomMenos.Size = New System.Drawing.Size(118, 40)
        Me.ChZoomMenos.TabIndex = 8
        Me.ChZoomMenos.Text = "Pequeña"
        '
        'LFuentes
        '
        Me.LFuentes.Location = New System.Drawing.Point(16, 142)
        Me.LFuentes.Name = "LFuentes"
        Me.LFuentes.Size = New System.Drawing.Size(39, 13)
        Me.LFuentes.TabIndex = 7
        Me.LFuentes.Text = "Fuentes"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(16, 74)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Tipo de calendario"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(10, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(375, 26)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Configuración del calendario:"
        '
        'CalendarControl1
        '
        Me.CalendarControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.Appearance.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.Button.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.Button.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.ButtonHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.ButtonHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.ButtonPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.ButtonPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.CalendarHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.CalendarHeader.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCell.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellDisabled.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellDisabled.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellHoliday.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellHoliday.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellInactive.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellInactive.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSelected.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CalendarControl1.CalendarAppearance.DayCellSelected.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecial.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecial.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialSelected.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialSelected.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellToday.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellToday.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.Header.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.HeaderHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.HeaderHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.HeaderPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.HeaderPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.WeekDay.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.WeekDay.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.WeekNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CalendarControl1.CalendarAppearance.WeekNumber.ForeColor = System.Drawing.Color.Blue
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Options.UseBackColor = True
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Options.UseForeColor = True
        Me.CalendarControl1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalendarControl1.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.CalendarControl1.DateTime = New Date(2019, 9, 6, 0, 0, 0, 0)
        Me.CalendarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarControl1.EditValue = New Date(2019, 9, 6, 0, 0, 0, 0)
        Me.CalendarControl1.Location = New System.Drawing.Point(2, 2)
        Me.CalendarControl1.Name = "CalendarControl1"
        Me.CalendarControl1.ShowMonthNavigationButtons = DevExpress.Utils.DefaultBoolean.[True]
        Me.CalendarControl1.ShowWeekNumbers = True
        Me.CalendarControl1.Size = New System.Drawing.Size(403, 260)
        Me.CalendarControl1.TabIndex = 0
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.BMenos)
        Me.PanelInferior.Controls.Add(Me.BMas)
        Me.PanelInferior.Controls.Add(Me.LAviso)
        Me.PanelInferior.Controls.Add(Me.BAceptar)
        Me.PanelInferior.Controls.Add(Me.BCancelar)
        Me.PanelInferior.Controls.Add(Me.TFecha)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 337)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(407, 136)
        Me.PanelInferior.TabIndex = 2
        '
        'BMenos
        '
        Me.BMenos.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BMenos.Appearance.Options.UseFont = True
        Me.BMenos.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.BMenos.ImageOptions.Image = CType(resources.GetObject("BMenos.ImageOptions.Image"), System.Drawing.Image)
        Me.BMenos.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
        Me.BMenos.Location = New System.Drawing.Point(26, 7)
        Me.BMenos.Name = "BMenos"
        Me.BMenos.Size = New System.Drawing.Size(86, 35)
        Me.BMenos.TabIndex = 17
        Me.BMenos.TabStop = False
        '
        'BMas
        '
        Me.BMas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMas.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BMas.Appearance.Options.UseFont = True
        Me.BMas.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.BMas.ImageOptions.Image = CType(resources.GetObject("BMas.ImageOptions.Image"), System.Drawing.Image)
        Me.BMas.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
        Me.BMas.Location = New System.Drawing.Point(288, 6)
        Me.BMas.Name = "BMas"
        Me.BMas.Size = New System.Drawing.Size(86, 35)
        Me.BMas.TabIndex = 16
        Me.BMas.TabStop = False
        '
        'LAviso
        '
        Me.LAviso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LAviso.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LAviso.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LAviso.Appearance.Options.UseFont = True
        Me.LAviso.Appearance.Options.UseForeColor = True
        Me.LAviso.Appearance.Options.UseTextOptions = True
        Me.LAviso.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LAviso.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAviso.Location = New System.Drawing.Point(12, 42)
        Me.LAviso.Name = "LAviso"
        Me.LAviso.Size = New System.Drawing.Size(383, 20)
        Me.LAviso.TabIndex = 15
        '
        'BAceptar
        '
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.ImageOptions.Image = CType(resources.GetObject("BAceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BAceptar.Location = New System.Drawing.Point(49, 70)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(148, 54)
        Me.BAceptar.TabIndex = 5
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.Image = CType(resources.GetObject("BCancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(224, 70)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(136, 54)
        Me.BCancelar.TabIndex = 6
        Me.BCancelar.Text = "&Cancelar"
        '
        'TFecha
        '
        Me.TFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFecha.Location = New System.Drawing.Point(118, 8)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFecha.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.TFecha.Properties.Appearance.Options.UseBackColor = True
        Me.TFecha.Properties.Appearance.Options.UseFont = True
        Me.TFecha.Properties.Appearance.Options.UseTextOptions = True
        Me.TFecha.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TFecha.Size = New System.Drawing.Size(164, 30)
        Me.TFecha.TabIndex = 2
        '
        'BCerrar
        '
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.Location = New System.Drawing.Point(124, 202)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(116, 40)
        Me.BCerrar.TabIndex = 9
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.ToolTip = "Cerrar configuración"
        '
        'FrmPreguntarFecha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 473)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelCuerpo)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(250, 400)
        Me.Name = "FrmPreguntarFecha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "STR - Fecha"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.PanelCuerpo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCuerpo.ResumeLayout(False)
        Me.PanelCuerpo.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.FlyoutPanelControl1.PerformLayout()
        CType(Me.CalendarControl1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelCuerpo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelInferior As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TFecha As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LPregunta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CalendarControl1 As DevExpress.XtraEditors.Controls.CalendarControl
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LAviso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChTactil As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChTradicional As DevExpress.XtraEditors.CheckButton
    Friend WithEvents BMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChZoom As DevExpress.XtraEditors.CheckButton
    Friend WithEvents BConfiguracion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents ChZoomMenos As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LFuentes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace

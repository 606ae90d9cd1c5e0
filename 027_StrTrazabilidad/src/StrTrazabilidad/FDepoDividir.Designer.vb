Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FDepoDividir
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
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.GrDatos = New DevExpress.XtraEditors.GroupControl()
        Me.TLote2 = New DevExpress.XtraEditors.TextEdit()
        Me.TLote = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.TCodArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TIdCorto = New DevExpress.XtraEditors.TextEdit()
        Me.TId = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TUbicacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GrCantidad = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TPesoNeto_S = New DevExpress.XtraEditors.TextEdit()
        Me.ChPesoProporcional = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TNetoFin = New DevExpress.XtraEditors.TextEdit()
        Me.TBrutoFin = New DevExpress.XtraEditors.TextEdit()
        Me.TTaraFin = New DevExpress.XtraEditors.TextEdit()
        Me.TBultosFin = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TNeto = New DevExpress.XtraEditors.TextEdit()
        Me.TBruto = New DevExpress.XtraEditors.TextEdit()
        Me.TTara = New DevExpress.XtraEditors.TextEdit()
        Me.TBultos = New DevExpress.XtraEditors.TextEdit()
        Me.TNetoIni = New DevExpress.XtraEditors.TextEdit()
        Me.TBrutoIni = New DevExpress.XtraEditors.TextEdit()
        Me.TTaraIni = New DevExpress.XtraEditors.TextEdit()
        Me.TBultosIni = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.GrDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDatos.SuspendLayout()
        CType(Me.TLote2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TIdCorto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrCantidad.SuspendLayout()
        CType(Me.TPesoNeto_S.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPesoProporcional.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNetoFin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBrutoFin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraFin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBultosFin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNeto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBruto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTara.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBultos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNetoIni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBrutoIni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraIni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBultosIni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BCancelar)
        Me.PanelTop.Controls.Add(Me.BAceptar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelTop.Location = New System.Drawing.Point(0, 337)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 55)
        Me.PanelTop.TabIndex = 0
        '
        'BCancelar
        '
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.Image = My.Resources.Imagenes.Cancelar
        Me.BCancelar.Location = New System.Drawing.Point(354, 10)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(120, 34)
        Me.BCancelar.TabIndex = 8
        Me.BCancelar.Text = "Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.BAceptar.Location = New System.Drawing.Point(135, 10)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(130, 34)
        Me.BAceptar.TabIndex = 7
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.TLote2)
        Me.GrDatos.Controls.Add(Me.TLote)
        Me.GrDatos.Controls.Add(Me.LabelControl3)
        Me.GrDatos.Controls.Add(Me.TNombre)
        Me.GrDatos.Controls.Add(Me.TCodArticulo)
        Me.GrDatos.Controls.Add(Me.LabelControl2)
        Me.GrDatos.Controls.Add(Me.TIdCorto)
        Me.GrDatos.Controls.Add(Me.TId)
        Me.GrDatos.Controls.Add(Me.LabelControl1)
        Me.GrDatos.Location = New System.Drawing.Point(12, 12)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(760, 122)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.Text = "Datos del elemento en depósito"
        '
        'TLote2
        '
        Me.TLote2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLote2.Enabled = False
        Me.TLote2.Location = New System.Drawing.Point(468, 34)
        Me.TLote2.Name = "TLote2"
        Me.TLote2.Size = New System.Drawing.Size(274, 20)
        Me.TLote2.TabIndex = 8
        '
        'TLote
        '
        Me.TLote.Enabled = False
        Me.TLote.Location = New System.Drawing.Point(388, 34)
        Me.TLote.Name = "TLote"
        Me.TLote.Size = New System.Drawing.Size(74, 20)
        Me.TLote.TabIndex = 7
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(361, 37)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Lote"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Enabled = False
        Me.TNombre.Location = New System.Drawing.Point(163, 60)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(579, 20)
        Me.TNombre.TabIndex = 5
        '
        'TCodArticulo
        '
        Me.TCodArticulo.Enabled = False
        Me.TCodArticulo.Location = New System.Drawing.Point(81, 60)
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.Size = New System.Drawing.Size(76, 20)
        Me.TCodArticulo.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(23, 63)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Artículo"
        '
        'TIdCorto
        '
        Me.TIdCorto.Enabled = False
        Me.TIdCorto.Location = New System.Drawing.Point(259, 34)
        Me.TIdCorto.Name = "TIdCorto"
        Me.TIdCorto.Size = New System.Drawing.Size(67, 20)
        Me.TIdCorto.TabIndex = 2
        '
        'TId
        '
        Me.TId.Enabled = False
        Me.TId.Location = New System.Drawing.Point(81, 34)
        Me.TId.Name = "TId"
        Me.TId.Size = New System.Drawing.Size(172, 20)
        Me.TId.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(23, 37)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Id"
        '
        'TUbicacion
        '
        Me.TUbicacion.Enabled = False
        Me.TUbicacion.Location = New System.Drawing.Point(93, 98)
        Me.TUbicacion.Name = "TUbicacion"
        Me.TUbicacion.Size = New System.Drawing.Size(76, 20)
        Me.TUbicacion.TabIndex = 10
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(35, 101)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = "Ubicación"
        '
        'GrCantidad
        '
        Me.GrCantidad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCantidad.Controls.Add(Me.LabelControl13)
        Me.GrCantidad.Controls.Add(Me.TPesoNeto_S)
        Me.GrCantidad.Controls.Add(Me.ChPesoProporcional)
        Me.GrCantidad.Controls.Add(Me.LabelControl12)
        Me.GrCantidad.Controls.Add(Me.LabelControl11)
        Me.GrCantidad.Controls.Add(Me.TNetoFin)
        Me.GrCantidad.Controls.Add(Me.TBrutoFin)
        Me.GrCantidad.Controls.Add(Me.TTaraFin)
        Me.GrCantidad.Controls.Add(Me.TBultosFin)
        Me.GrCantidad.Controls.Add(Me.LabelControl10)
        Me.GrCantidad.Controls.Add(Me.LabelControl9)
        Me.GrCantidad.Controls.Add(Me.TNeto)
        Me.GrCantidad.Controls.Add(Me.TBruto)
        Me.GrCantidad.Controls.Add(Me.TTara)
        Me.GrCantidad.Controls.Add(Me.TBultos)
        Me.GrCantidad.Controls.Add(Me.TNetoIni)
        Me.GrCantidad.Controls.Add(Me.TBrutoIni)
        Me.GrCantidad.Controls.Add(Me.TTaraIni)
        Me.GrCantidad.Controls.Add(Me.TBultosIni)
        Me.GrCantidad.Controls.Add(Me.LabelControl8)
        Me.GrCantidad.Controls.Add(Me.LabelControl7)
        Me.GrCantidad.Controls.Add(Me.LabelControl6)
        Me.GrCantidad.Controls.Add(Me.LabelControl5)
        Me.GrCantidad.Location = New System.Drawing.Point(12, 140)
        Me.GrCantidad.Name = "GrCantidad"
        Me.GrCantidad.Size = New System.Drawing.Size(760, 177)
        Me.GrCantidad.TabIndex = 11
        Me.GrCantidad.Text = "Cantidad"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(577, 55)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl13.TabIndex = 28
        Me.LabelControl13.Text = "Peso Neto Salida"
        '
        'TPesoNeto_S
        '
        Me.TPesoNeto_S.Location = New System.Drawing.Point(581, 100)
        Me.TPesoNeto_S.Name = "TPesoNeto_S"
        Me.TPesoNeto_S.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPesoNeto_S.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TPesoNeto_S.Properties.Appearance.Options.UseBackColor = True
        Me.TPesoNeto_S.Properties.Appearance.Options.UseFont = True
        Me.TPesoNeto_S.Size = New System.Drawing.Size(76, 24)
        Me.TPesoNeto_S.TabIndex = 27
        '
        'ChPesoProporcional
        '
        Me.ChPesoProporcional.EditValue = True
        Me.ChPesoProporcional.Enabled = False
        Me.ChPesoProporcional.Location = New System.Drawing.Point(307, 24)
        Me.ChPesoProporcional.Name = "ChPesoProporcional"
        Me.ChPesoProporcional.Properties.Caption = "Peso proporcional"
        Me.ChPesoProporcional.Size = New System.Drawing.Size(163, 19)
        Me.ChPesoProporcional.TabIndex = 26
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(32, 132)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(680, 1)
        Me.LabelControl12.TabIndex = 12
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(81, 146)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl11.TabIndex = 25
        Me.LabelControl11.Text = "= Quedan"
        '
        'TNetoFin
        '
        Me.TNetoFin.Enabled = False
        Me.TNetoFin.Location = New System.Drawing.Point(468, 143)
        Me.TNetoFin.Name = "TNetoFin"
        Me.TNetoFin.Size = New System.Drawing.Size(76, 20)
        Me.TNetoFin.TabIndex = 24
        '
        'TBrutoFin
        '
        Me.TBrutoFin.Enabled = False
        Me.TBrutoFin.Location = New System.Drawing.Point(386, 143)
        Me.TBrutoFin.Name = "TBrutoFin"
        Me.TBrutoFin.Size = New System.Drawing.Size(76, 20)
        Me.TBrutoFin.TabIndex = 23
        '
        'TTaraFin
        '
        Me.TTaraFin.Enabled = False
        Me.TTaraFin.Location = New System.Drawing.Point(304, 143)
        Me.TTaraFin.Name = "TTaraFin"
        Me.TTaraFin.Size = New System.Drawing.Size(76, 20)
        Me.TTaraFin.TabIndex = 22
        '
        'TBultosFin
        '
        Me.TBultosFin.Enabled = False
        Me.TBultosFin.Location = New System.Drawing.Point(177, 143)
        Me.TBultosFin.Name = "TBultosFin"
        Me.TBultosFin.Size = New System.Drawing.Size(76, 20)
        Me.TBultosFin.TabIndex = 21
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(81, 107)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "- Nuevos datos"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(81, 77)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "+ Datos actuales"
        '
        'TNeto
        '
        Me.TNeto.Enabled = False
        Me.TNeto.Location = New System.Drawing.Point(468, 100)
        Me.TNeto.Name = "TNeto"
        Me.TNeto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNeto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TNeto.Properties.Appearance.Options.UseBackColor = True
        Me.TNeto.Properties.Appearance.Options.UseFont = True
        Me.TNeto.Size = New System.Drawing.Size(76, 24)
        Me.TNeto.TabIndex = 18
        '
        'TBruto
        '
        Me.TBruto.Enabled = False
        Me.TBruto.Location = New System.Drawing.Point(386, 100)
        Me.TBruto.Name = "TBruto"
        Me.TBruto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBruto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TBruto.Properties.Appearance.Options.UseBackColor = True
        Me.TBruto.Properties.Appearance.Options.UseFont = True
        Me.TBruto.Size = New System.Drawing.Size(76, 24)
        Me.TBruto.TabIndex = 17
        '
        'TTara
        '
        Me.TTara.Enabled = False
        Me.TTara.Location = New System.Drawing.Point(304, 100)
        Me.TTara.Name = "TTara"
        Me.TTara.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTara.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TTara.Properties.Appearance.Options.UseBackColor = True
        Me.TTara.Properties.Appearance.Options.UseFont = True
        Me.TTara.Size = New System.Drawing.Size(76, 24)
        Me.TTara.TabIndex = 16
        '
        'TBultos
        '
        Me.TBultos.Location = New System.Drawing.Point(177, 100)
        Me.TBultos.Name = "TBultos"
        Me.TBultos.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBultos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TBultos.Properties.Appearance.Options.UseBackColor = True
        Me.TBultos.Properties.Appearance.Options.UseFont = True
        Me.TBultos.Size = New System.Drawing.Size(76, 24)
        Me.TBultos.TabIndex = 15
        '
        'TNetoIni
        '
        Me.TNetoIni.Enabled = False
        Me.TNetoIni.Location = New System.Drawing.Point(468, 74)
        Me.TNetoIni.Name = "TNetoIni"
        Me.TNetoIni.Size = New System.Drawing.Size(76, 20)
        Me.TNetoIni.TabIndex = 14
        '
        'TBrutoIni
        '
        Me.TBrutoIni.Enabled = False
        Me.TBrutoIni.Location = New System.Drawing.Point(386, 74)
        Me.TBrutoIni.Name = "TBrutoIni"
        Me.TBrutoIni.Size = New System.Drawing.Size(76, 20)
        Me.TBrutoIni.TabIndex = 13
        '
        'TTaraIni
        '
        Me.TTaraIni.Enabled = False
        Me.TTaraIni.Location = New System.Drawing.Point(304, 74)
        Me.TTaraIni.Name = "TTaraIni"
        Me.TTaraIni.Size = New System.Drawing.Size(76, 20)
        Me.TTaraIni.TabIndex = 12
        '
        'TBultosIni
        '
        Me.TBultosIni.Enabled = False
        Me.TBultosIni.Location = New System.Drawing.Point(177, 74)
        Me.TBultosIni.Name = "TBultosIni"
        Me.TBultosIni.Size = New System.Drawing.Size(76, 20)
        Me.TBultosIni.TabIndex = 11
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(180, 55)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl8.TabIndex = 7
        Me.LabelControl8.Text = "Bultos/piezas"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(485, 55)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Peso Neto"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(398, 55)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl6.TabIndex = 5
        Me.LabelControl6.Text = "Peso bruto"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(335, 55)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Tara"
        '
        'FDepoDividir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.GrCantidad)
        Me.Controls.Add(Me.TUbicacion)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "FDepoDividir"
        Me.Text = "Dividir elemento de depósito"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.GrDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        CType(Me.TLote2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TIdCorto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrCantidad.ResumeLayout(False)
        Me.GrCantidad.PerformLayout()
        CType(Me.TPesoNeto_S.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPesoProporcional.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNetoFin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBrutoFin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraFin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBultosFin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNeto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBruto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTara.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBultos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNetoIni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBrutoIni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraIni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBultosIni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GrDatos As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TIdCorto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TLote2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TLote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TUbicacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrCantidad As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNetoFin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TBrutoFin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTaraFin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TBultosFin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNeto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TBruto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTara As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TBultos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNetoIni As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TBrutoIni As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTaraIni As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TBultosIni As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChPesoProporcional As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPesoNeto_S As DevExpress.XtraEditors.TextEdit
End Class
End Namespace

Imports System.Windows.Forms

Imports SL.CSL_GestionFicheros
Imports SL.CSL_NombreDirectorio
Imports SL.CSL_Ventanas
Imports SL.CSL_Objetos
Imports SL.GSL_Mensajes
Imports SL.CSL_Correo
Imports SL.CSL_Botones_Mantenimiento
Imports SL.CSL_Imagenes
Imports SL.CSL_SintaxBD
Imports SL.CSL_Conversiones

Imports CalriRia
Imports StrTrazabilidad.CTSW_ServiciosWebSol

Imports System.ComponentModel
Imports System.Security
Imports StrPrint.GSTP_Impresion
Imports StrPrint
Imports StrProduccion.CPRO_ComandoEstados
Imports CalriRia.CTRZ_PlanSeg
Imports SL.GSL_Cadenas

Imports SL.CTBD_DB
Imports SL.CF
Imports SL.VF
Imports SL.MF
Imports SL.TF
Imports SL.N_Bd

Imports StrExtensiones.GSE_FuncionesExtension

Namespace StrTrazabilidad
Partial Friend Class FTercero
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTercero))
        Me.Label78.Location = New System.Drawing.Point(6, 40)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(116, 13)
        Me.Label78.TabIndex = 2
        Me.Label78.Text = "Nif receptor mercancía"
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label66.Location = New System.Drawing.Point(4, 19)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(122, 13)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "Ean receptor mercancía"
        Me.Frame5.BackColor = System.Drawing.Color.Transparent
        Me.Frame5.Controls.Add(Me.TextBox65)
        Me.Frame5.Controls.Add(Me.Label206)
        Me.Frame5.Controls.Add(Me.tdato_75)
        Me.Frame5.Controls.Add(Me.tdato_74)
        Me.Frame5.Controls.Add(Me.tdato_73)
        Me.Frame5.Controls.Add(Me.tdato_72)
        Me.Frame5.Controls.Add(Me.tdato_71)
        Me.Frame5.Controls.Add(Me.tdato_70)
        Me.Frame5.Controls.Add(Me.tdato_65)
        Me.Frame5.Controls.Add(Me.Label77)
        Me.Frame5.Controls.Add(Me.Label76)
        Me.Frame5.Controls.Add(Me.Label75)
        Me.Frame5.Controls.Add(Me.Label74)
        Me.Frame5.Controls.Add(Me.Label73)
        Me.Frame5.Controls.Add(Me.Label72)
        Me.Frame5.Controls.Add(Me.Label67)
        Me.Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame5.Location = New System.Drawing.Point(251, 13)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(358, 170)
        Me.Frame5.TabIndex = 12
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "EDI: DATOS DEL COMPRADOR"
        Me.TextBox65.AcceptsReturn = True
        Me.TextBox65.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox65.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox65.Location = New System.Drawing.Point(312, 16)
        Me.TextBox65.MaxLength = 0
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox65.Size = New System.Drawing.Size(40, 20)
        Me.TextBox65.TabIndex = 15
        Me.TextBox65.Tag = "T.EDI_EanCompradorDpto"
        Me.Label206.AutoSize = True
        Me.Label206.BackColor = System.Drawing.Color.Transparent
        Me.Label206.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label206.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label206.Location = New System.Drawing.Point(240, 19)
        Me.Label206.Name = "Label206"
        Me.Label206.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label206.Size = New System.Drawing.Size(74, 13)
        Me.Label206.TabIndex = 14
        Me.Label206.Text = "Departamento"
        Me.tdato_75.AcceptsReturn = True
        Me.tdato_75.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_75.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_75.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_75.Location = New System.Drawing.Point(128, 142)
        Me.tdato_75.MaxLength = 0
        Me.tdato_75.Name = "tdato_75"
        Me.tdato_75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_75.Size = New System.Drawing.Size(224, 20)
        Me.tdato_75.TabIndex = 13
        Me.tdato_75.Tag = "T.EDI_Compr_Nif"
        Me.tdato_74.AcceptsReturn = True
        Me.tdato_74.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_74.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_74.Location = New System.Drawing.Point(128, 121)
        Me.tdato_74.MaxLength = 0
        Me.tdato_74.Name = "tdato_74"
        Me.tdato_74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_74.Size = New System.Drawing.Size(224, 20)
        Me.tdato_74.TabIndex = 11
        Me.tdato_74.Tag = "T.EDI_Compr_CdPostal"
        Me.tdato_73.AcceptsReturn = True
        Me.tdato_73.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_73.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_73.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_73.Location = New System.Drawing.Point(128, 100)
        Me.tdato_73.MaxLength = 0
        Me.tdato_73.Name = "tdato_73"
        Me.tdato_73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_73.Size = New System.Drawing.Size(224, 20)
        Me.tdato_73.TabIndex = 9
        Me.tdato_73.Tag = "T.EDI_Compr_Ciudad"
        Me.tdato_72.AcceptsReturn = True
        Me.tdato_72.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_72.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_72.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_72.Location = New System.Drawing.Point(128, 79)
        Me.tdato_72.MaxLength = 0
        Me.tdato_72.Name = "tdato_72"
        Me.tdato_72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_72.Size = New System.Drawing.Size(224, 20)
        Me.tdato_72.TabIndex = 7
        Me.tdato_72.Tag = "T.EDI_Compr_Direccion"
        Me.tdato_71.AcceptsReturn = True
        Me.tdato_71.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_71.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_71.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_71.Location = New System.Drawing.Point(128, 58)
        Me.tdato_71.MaxLength = 0
        Me.tdato_71.Name = "tdato_71"
        Me.tdato_71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_71.Size = New System.Drawing.Size(224, 20)
        Me.tdato_71.TabIndex = 5
        Me.tdato_71.Tag = "T.EDI_Compr_RegMercantil"
        Me.tdato_70.AcceptsReturn = True
        Me.tdato_70.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_70.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_70.Location = New System.Drawing.Point(128, 37)
        Me.tdato_70.MaxLength = 0
        Me.tdato_70.Name = "tdato_70"
        Me.tdato_70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_70.Size = New System.Drawing.Size(224, 20)
        Me.tdato_70.TabIndex = 3
        Me.tdato_70.Tag = "T.EDI_Compr_RazonSocial"
        Me.tdato_65.AcceptsReturn = True
        Me.tdato_65.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_65.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_65.Location = New System.Drawing.Point(128, 16)
        Me.tdato_65.MaxLength = 0
        Me.tdato_65.Name = "tdato_65"
        Me.tdato_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_65.Size = New System.Drawing.Size(106, 20)
        Me.tdato_65.TabIndex = 1
        Me.tdato_65.Tag = "T.EDI_EanComprador"
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label77.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label77.Location = New System.Drawing.Point(8, 145)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(24, 13)
        Me.Label77.TabIndex = 12
        Me.Label77.Text = "NIF"
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label76.Location = New System.Drawing.Point(8, 121)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(71, 13)
        Me.Label76.TabIndex = 10
        Me.Label76.Text = "Código postal"
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label75.Location = New System.Drawing.Point(8, 100)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(40, 13)
        Me.Label75.TabIndex = 8
        Me.Label75.Text = "Ciudad"
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label74.Location = New System.Drawing.Point(8, 82)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(52, 13)
        Me.Label74.TabIndex = 6
        Me.Label74.Text = "Dirección"
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label73.Location = New System.Drawing.Point(8, 61)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(75, 13)
        Me.Label73.TabIndex = 4
        Me.Label73.Text = "Reg. mercantil"
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label72.Location = New System.Drawing.Point(8, 40)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(68, 13)
        Me.Label72.TabIndex = 2
        Me.Label72.Text = "Razón social"
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label67.Location = New System.Drawing.Point(8, 19)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(79, 13)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Ean comprador"
        Me.tdato_68.AcceptsReturn = True
        Me.tdato_68.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_68.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_68.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_68.Location = New System.Drawing.Point(104, 76)
        Me.tdato_68.MaxLength = 0
        Me.tdato_68.Name = "tdato_68"
        Me.tdato_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_68.Size = New System.Drawing.Size(141, 20)
        Me.tdato_68.TabIndex = 7
        Me.tdato_68.Tag = "T.EDI_EmisorPago_Nif"
        Me.tdato_67.AcceptsReturn = True
        Me.tdato_67.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_67.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_67.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_67.Location = New System.Drawing.Point(104, 55)
        Me.tdato_67.MaxLength = 0
        Me.tdato_67.Name = "tdato_67"
        Me.tdato_67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_67.Size = New System.Drawing.Size(141, 20)
        Me.tdato_67.TabIndex = 5
        Me.tdato_67.Tag = "T.EDI_EanReceptorFra"
        Me.tdato_66.AcceptsReturn = True
        Me.tdato_66.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_66.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_66.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_66.Location = New System.Drawing.Point(104, 34)
        Me.tdato_66.MaxLength = 0
        Me.tdato_66.Name = "tdato_66"
        Me.tdato_66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_66.Size = New System.Drawing.Size(141, 20)
        Me.tdato_66.TabIndex = 3
        Me.tdato_66.Tag = "T.EDI_EanEmisorFra"
        Me.tdato_34.AcceptsReturn = True
        Me.tdato_34.BackColor = System.Drawing.SystemColors.Window
        Me.tdato_34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tdato_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tdato_34.Location = New System.Drawing.Point(104, 13)
        Me.tdato_34.MaxLength = 0
        Me.tdato_34.Name = "tdato_34"
        Me.tdato_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tdato_34.Size = New System.Drawing.Size(141, 20)
        Me.tdato_34.TabIndex = 1
        Me.tdato_34.Tag = "T.EAN"
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label96.Location = New System.Drawing.Point(6, 121)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(138, 13)
        Me.Label96.TabIndex = 10
        Me.Label96.Text = "Tercero desglose albaranes"
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label95.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label95.Location = New System.Drawing.Point(3, 100)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label95.Size = New System.Drawing.Size(89, 13)
        Me.Label95.TabIndex = 8
        Me.Label95.Text = "EAN emisor pago"
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label70.Location = New System.Drawing.Point(3, 79)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(95, 13)
        Me.Label70.TabIndex = 6
        Me.Label70.Text = "Nif emisor de pago"
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label69.Location = New System.Drawing.Point(6, 58)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(83, 13)
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "Ean receptor fra"
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label68.Location = New System.Drawing.Point(6, 37)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(74, 13)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "Ean emisor fra"
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label36.Location = New System.Drawing.Point(6, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(77, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Ean del cliente"
        Me.TabObservaciones.Controls.Add(Me.XtraTabC_Observaciones)
        Me.TabObservaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabObservaciones.Name = "TabObservaciones"
        Me.TabObservaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.TabObservaciones.Size = New System.Drawing.Size(811, 317)
        Me.TabObservaciones.TabIndex = 4
        Me.TabObservaciones.Text = "Observaciones"
        Me.TabObservaciones.UseVisualStyleBackColor = True
        Me.XtraTabC_Observaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC_Observaciones.Location = New System.Drawing.Point(4, 4)
        Me.XtraTabC_Observaciones.Name = "XtraTabC_Observaciones"
        Me.XtraTabC_Observaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabC_Observaciones.SelectedTabPage = Me.XtraTabPageObsPedido
        Me.XtraTabC_Observaciones.Size = New System.Drawing.Size(803, 309)
        Me.XtraTabC_Observaciones.TabIndex = 0
        Me.XtraTabC_Observaciones.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageObsPedido, Me.XtraTabPageObsPreparacion, Me.XtraTabPageObsAlbV, Me.XtraTabPageObsFra1, Me.XtraTabPageObsFra2})
        Me.XtraTabPageObsPedido.Controls.Add(Me.TObsPedV)
        Me.XtraTabPageObsPedido.Name = "XtraTabPageObsPedido"
        Me.XtraTabPageObsPedido.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsPedido.Size = New System.Drawing.Size(801, 284)
        Me.XtraTabPageObsPedido.Text = "Obs. del pedido"
        Me.TObsPedV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsPedV.Location = New System.Drawing.Point(4, 4)
        Me.TObsPedV.Name = "TObsPedV"
        Me.TObsPedV.Size = New System.Drawing.Size(793, 276)
        Me.TObsPedV.TabIndex = 0
        Me.TObsPedV.Tag = "T.OBS_PEDV"
        Me.XtraTabPageObsPreparacion.Controls.Add(Me.TObsPrepPedV)
        Me.XtraTabPageObsPreparacion.Controls.Add(Me.PanelObsPreparacion)
        Me.XtraTabPageObsPreparacion.Name = "XtraTabPageObsPreparacion"
        Me.XtraTabPageObsPreparacion.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsPreparacion.Size = New System.Drawing.Size(801, 284)
        Me.XtraTabPageObsPreparacion.Text = "Obs. preparación"
        Me.TObsPrepPedV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsPrepPedV.Location = New System.Drawing.Point(4, 38)
        Me.TObsPrepPedV.Name = "TObsPrepPedV"
        Me.TObsPrepPedV.Size = New System.Drawing.Size(793, 242)
        Me.TObsPrepPedV.TabIndex = 1
        Me.TObsPrepPedV.Tag = "T.ObsPrepPedV"
        Me.PanelObsPreparacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsPreparacion.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsPreparacion.Name = "PanelObsPreparacion"
        Me.PanelObsPreparacion.Size = New System.Drawing.Size(793, 34)
        Me.PanelObsPreparacion.TabIndex = 0
        Me.XtraTabPageObsAlbV.Controls.Add(Me.TObsAlbV)
        Me.XtraTabPageObsAlbV.Controls.Add(Me.PanelObsAlbV)
        Me.XtraTabPageObsAlbV.Name = "XtraTabPageObsAlbV"
        Me.XtraTabPageObsAlbV.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsAlbV.Size = New System.Drawing.Size(801, 284)
        Me.XtraTabPageObsAlbV.Text = "Obs. albarán"
        Me.TObsAlbV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsAlbV.Location = New System.Drawing.Point(4, 38)
        Me.TObsAlbV.Name = "TObsAlbV"
        Me.TObsAlbV.Size = New System.Drawing.Size(793, 242)
        Me.TObsAlbV.TabIndex = 2
        Me.TObsAlbV.Tag = "T.OBS_ALBV"
        Me.PanelObsAlbV.Controls.Add(Me.BObsAlbV)
        Me.PanelObsAlbV.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsAlbV.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsAlbV.Name = "PanelObsAlbV"
        Me.PanelObsAlbV.Size = New System.Drawing.Size(793, 34)
        Me.PanelObsAlbV.TabIndex = 1
        Me.BObsAlbV.BackColor = System.Drawing.SystemColors.Control
        Me.BObsAlbV.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObsAlbV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObsAlbV.Location = New System.Drawing.Point(5, 5)
        Me.BObsAlbV.Name = "BObsAlbV"
        Me.BObsAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObsAlbV.Size = New System.Drawing.Size(33, 21)
        Me.BObsAlbV.TabIndex = 32
        Me.BObsAlbV.TabStop = False
        Me.BObsAlbV.Text = "..."
        Me.BObsAlbV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObsAlbV.UseVisualStyleBackColor = False
        Me.XtraTabPageObsFra1.Controls.Add(Me.TObsFraV1)
        Me.XtraTabPageObsFra1.Controls.Add(Me.PanelObsFra1)
        Me.XtraTabPageObsFra1.Name = "XtraTabPageObsFra1"
        Me.XtraTabPageObsFra1.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsFra1.Size = New System.Drawing.Size(801, 284)
        Me.XtraTabPageObsFra1.Text = "Obs. factura 1"
        Me.TObsFraV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsFraV1.Location = New System.Drawing.Point(4, 38)
        Me.TObsFraV1.Name = "TObsFraV1"
        Me.TObsFraV1.Size = New System.Drawing.Size(793, 242)
        Me.TObsFraV1.TabIndex = 2
        Me.TObsFraV1.Tag = "T.OBS_FRA1"
        Me.PanelObsFra1.Controls.Add(Me.BObsFraV1)
        Me.PanelObsFra1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsFra1.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsFra1.Name = "PanelObsFra1"
        Me.PanelObsFra1.Size = New System.Drawing.Size(793, 34)
        Me.PanelObsFra1.TabIndex = 1
        Me.BObsFraV1.BackColor = System.Drawing.SystemColors.Control
        Me.BObsFraV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObsFraV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObsFraV1.Location = New System.Drawing.Point(5, 5)
        Me.BObsFraV1.Name = "BObsFraV1"
        Me.BObsFraV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObsFraV1.Size = New System.Drawing.Size(33, 21)
        Me.BObsFraV1.TabIndex = 33
        Me.BObsFraV1.TabStop = False
        Me.BObsFraV1.Text = "..."
        Me.BObsFraV1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObsFraV1.UseVisualStyleBackColor = False
        Me.XtraTabPageObsFra2.Controls.Add(Me.TObsFraV2)
        Me.XtraTabPageObsFra2.Controls.Add(Me.PanelObsFra2)
        Me.XtraTabPageObsFra2.Name = "XtraTabPageObsFra2"
        Me.XtraTabPageObsFra2.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsFra2.Size = New System.Drawing.Size(801, 284)
        Me.XtraTabPageObsFra2.Text = "Obs. factura 2"
        Me.TObsFraV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsFraV2.Location = New System.Drawing.Point(4, 38)
        Me.TObsFraV2.Name = "TObsFraV2"
        Me.TObsFraV2.Size = New System.Drawing.Size(793, 242)
        Me.TObsFraV2.TabIndex = 2
        Me.TObsFraV2.Tag = "T.OBS_FRA2"
        Me.PanelObsFra2.Controls.Add(Me.BObsFraV2)
        Me.PanelObsFra2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsFra2.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsFra2.Name = "PanelObsFra2"
        Me.PanelObsFra2.Size = New System.Drawing.Size(793, 34)
        Me.PanelObsFra2.TabIndex = 1
        Me.BObsFraV2.BackColor = System.Drawing.SystemColors.Control
        Me.BObsFraV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObsFraV2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObsFraV2.Location = New System.Drawing.Point(5, 5)
        Me.BObsFraV2.Name = "BObsFraV2"
        Me.BObsFraV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObsFraV2.Size = New System.Drawing.Size(33, 21)
        Me.BObsFraV2.TabIndex = 34
        Me.BObsFraV2.TabStop = False
        Me.BObsFraV2.Text = "..."
        Me.BObsFraV2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObsFraV2.UseVisualStyleBackColor = False
        Me.TabCentros.Controls.Add(Me.FrCentros)
        Me.TabCentros.Location = New System.Drawing.Point(4, 22)
        Me.TabCentros.Name = "TabCentros"
        Me.TabCentros.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCentros.Size = New System.Drawing.Size(827, 351)
        Me.TabCentros.TabIndex = 3
        Me.TabCentros.Text = "Centros"
        Me.TabCentros.UseVisualStyleBackColor = True
        Me.FrCentros.BackColor = System.Drawing.Color.Transparent
        Me.FrCentros.Controls.Add(Me.GrCentrosDefecto)
        Me.FrCentros.Controls.Add(Me.BCopiar)
        Me.FrCentros.Controls.Add(Me.CoCamposCentros)
        Me.FrCentros.Controls.Add(Me.BCentroBorrar)
        Me.FrCentros.Controls.Add(Me.BCentroEditar)
        Me.FrCentros.Controls.Add(Me.BCentroNuevo)
        Me.FrCentros.Controls.Add(Me.BCentroLista)
        Me.FrCentros.Controls.Add(Me.LVC)
        Me.FrCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrCentros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrCentros.Location = New System.Drawing.Point(4, 4)
        Me.FrCentros.Name = "FrCentros"
        Me.FrCentros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCentros.Size = New System.Drawing.Size(819, 343)
        Me.FrCentros.TabIndex = 0
        Me.FrCentros.TabStop = False
        Me.GrCentrosDefecto.Controls.Add(Me.Label217)
        Me.GrCentrosDefecto.Controls.Add(Me.TCentroPagos)
        Me.GrCentrosDefecto.Controls.Add(Me.TCentroPrincipal)
        Me.GrCentrosDefecto.Controls.Add(Me.LCentroPagos)
        Me.GrCentrosDefecto.Controls.Add(Me.LCentroEntregaDefecto)
        Me.GrCentrosDefecto.Controls.Add(Me.TCentroEntregaDefecto)
        Me.GrCentrosDefecto.Location = New System.Drawing.Point(441, 9)
        Me.GrCentrosDefecto.Name = "GrCentrosDefecto"
        Me.GrCentrosDefecto.Size = New System.Drawing.Size(261, 41)
        Me.GrCentrosDefecto.TabIndex = 26
        Me.GrCentrosDefecto.TabStop = False
        Me.GrCentrosDefecto.Text = "Centros por defecto"
        Me.Label217.AutoSize = True
        Me.Label217.BackColor = System.Drawing.Color.Transparent
        Me.Label217.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label217.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label217.Location = New System.Drawing.Point(3, 16)
        Me.Label217.Name = "Label217"
        Me.Label217.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label217.Size = New System.Drawing.Size(47, 13)
        Me.Label217.TabIndex = 20
        Me.Label217.Text = "Principal"
        Me.TCentroPagos.AcceptsReturn = True
        Me.TCentroPagos.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroPagos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroPagos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroPagos.Location = New System.Drawing.Point(218, 13)
        Me.TCentroPagos.MaxLength = 0
        Me.TCentroPagos.Name = "TCentroPagos"
        Me.TCentroPagos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroPagos.Size = New System.Drawing.Size(38, 20)
        Me.TCentroPagos.TabIndex = 25
        Me.TCentroPagos.Tag = "T.CENTRO_PAGOS"
        Me.TCentroPrincipal.AcceptsReturn = True
        Me.TCentroPrincipal.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroPrincipal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroPrincipal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroPrincipal.Location = New System.Drawing.Point(50, 13)
        Me.TCentroPrincipal.MaxLength = 0
        Me.TCentroPrincipal.Name = "TCentroPrincipal"
        Me.TCentroPrincipal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroPrincipal.Size = New System.Drawing.Size(38, 20)
        Me.TCentroPrincipal.TabIndex = 21
        Me.TCentroPrincipal.Tag = "T.CENTRO_DEFECTO"
        Me.LCentroPagos.AutoSize = True
        Me.LCentroPagos.BackColor = System.Drawing.Color.Transparent
        Me.LCentroPagos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroPagos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentroPagos.Location = New System.Drawing.Point(183, 16)
        Me.LCentroPagos.Name = "LCentroPagos"
        Me.LCentroPagos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroPagos.Size = New System.Drawing.Size(37, 13)
        Me.LCentroPagos.TabIndex = 24
        Me.LCentroPagos.Text = "Pagos"
        Me.LCentroEntregaDefecto.AutoSize = True
        Me.LCentroEntregaDefecto.BackColor = System.Drawing.Color.Transparent
        Me.LCentroEntregaDefecto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroEntregaDefecto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentroEntregaDefecto.Location = New System.Drawing.Point(93, 16)
        Me.LCentroEntregaDefecto.Name = "LCentroEntregaDefecto"
        Me.LCentroEntregaDefecto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroEntregaDefecto.Size = New System.Drawing.Size(44, 13)
        Me.LCentroEntregaDefecto.TabIndex = 22
        Me.LCentroEntregaDefecto.Text = "Entrega"
        Me.TCentroEntregaDefecto.AcceptsReturn = True
        Me.TCentroEntregaDefecto.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroEntregaDefecto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroEntregaDefecto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroEntregaDefecto.Location = New System.Drawing.Point(138, 13)
        Me.TCentroEntregaDefecto.MaxLength = 0
        Me.TCentroEntregaDefecto.Name = "TCentroEntregaDefecto"
        Me.TCentroEntregaDefecto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroEntregaDefecto.Size = New System.Drawing.Size(38, 20)
        Me.TCentroEntregaDefecto.TabIndex = 23
        Me.TCentroEntregaDefecto.Tag = "T.CENTRO_ENTREGA_DEFECTO"
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCopiar.Location = New System.Drawing.Point(395, 11)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(40, 37)
        Me.BCopiar.TabIndex = 5
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCopiar.UseVisualStyleBackColor = False
        Me.CoCamposCentros.BackColor = System.Drawing.SystemColors.Window
        Me.CoCamposCentros.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoCamposCentros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCamposCentros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoCamposCentros.Location = New System.Drawing.Point(8, 15)
        Me.CoCamposCentros.Name = "CoCamposCentros"
        Me.CoCamposCentros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoCamposCentros.Size = New System.Drawing.Size(149, 21)
        Me.CoCamposCentros.TabIndex = 0
        Me.BCentroBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroBorrar.Image = CType(resources.GetObject("BCentroBorrar.Image"), System.Drawing.Image)
        Me.BCentroBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCentroBorrar.Location = New System.Drawing.Point(332, 11)
        Me.BCentroBorrar.Name = "BCentroBorrar"
        Me.BCentroBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroBorrar.Size = New System.Drawing.Size(57, 37)
        Me.BCentroBorrar.TabIndex = 4
        Me.BCentroBorrar.Text = "&Borrar"
        Me.BCentroBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroBorrar.UseVisualStyleBackColor = False
        Me.BCentroEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroEditar.Image = CType(resources.GetObject("BCentroEditar.Image"), System.Drawing.Image)
        Me.BCentroEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCentroEditar.Location = New System.Drawing.Point(272, 11)
        Me.BCentroEditar.Name = "BCentroEditar"
        Me.BCentroEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroEditar.Size = New System.Drawing.Size(57, 37)
        Me.BCentroEditar.TabIndex = 3
        Me.BCentroEditar.Text = "&Editar"
        Me.BCentroEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroEditar.UseVisualStyleBackColor = False
        Me.BCentroNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroNuevo.Image = CType(resources.GetObject("BCentroNuevo.Image"), System.Drawing.Image)
        Me.BCentroNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCentroNuevo.Location = New System.Drawing.Point(216, 11)
        Me.BCentroNuevo.Name = "BCentroNuevo"
        Me.BCentroNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroNuevo.Size = New System.Drawing.Size(53, 37)
        Me.BCentroNuevo.TabIndex = 2
        Me.BCentroNuevo.Text = "&Nuevo"
        Me.BCentroNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroNuevo.UseVisualStyleBackColor = False
        Me.BCentroLista.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroLista.Image = CType(resources.GetObject("BCentroLista.Image"), System.Drawing.Image)
        Me.BCentroLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCentroLista.Location = New System.Drawing.Point(160, 11)
        Me.BCentroLista.Name = "BCentroLista"
        Me.BCentroLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroLista.Size = New System.Drawing.Size(53, 37)
        Me.BCentroLista.TabIndex = 1
        Me.BCentroLista.Text = "&Lista"
        Me.BCentroLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroLista.UseVisualStyleBackColor = False
        Me.LVC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVC.BackColor = System.Drawing.SystemColors.Window
        Me.LVC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVC.FullRowSelect = True
        Me.LVC.GridLines = True
        Me.LVC.HideSelection = False
        Me.LVC.Location = New System.Drawing.Point(4, 56)
        Me.LVC.Name = "LVC"
        Me.LVC.Size = New System.Drawing.Size(813, 281)
        Me.LVC.TabIndex = 6
        Me.LVC.UseCompatibleStateImageBehavior = False
        Me.LVC.View = System.Windows.Forms.View.Details
        Me.TabInfo.Controls.Add(Me.FrInfAdicional)
        Me.TabInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.Padding = New System.Windows.Forms.Padding(4)
        Me.TabInfo.Size = New System.Drawing.Size(827, 351)
        Me.TabInfo.TabIndex = 4
        Me.TabInfo.Text = "Inf.adicional"
        Me.TabInfo.UseVisualStyleBackColor = True
        Me.FrInfAdicional.BackColor = System.Drawing.Color.Transparent
        Me.FrInfAdicional.Controls.Add(Me.TextBox56)
        Me.FrInfAdicional.Controls.Add(Me.CheckBox5)
        Me.FrInfAdicional.Controls.Add(Me.Label193)
        Me.FrInfAdicional.Controls.Add(Me.CheckBox4)
        Me.FrInfAdicional.Controls.Add(Me.GroupBox8)
        Me.FrInfAdicional.Controls.Add(Me.GroupBox7)
        Me.FrInfAdicional.Controls.Add(Me.tdato_87)
        Me.FrInfAdicional.Controls.Add(Me.tdato_86)
        Me.FrInfAdicional.Controls.Add(Me.tdato_85)
        Me.FrInfAdicional.Controls.Add(Me.tdato_84)
        Me.FrInfAdicional.Controls.Add(Me.tdato_83)
        Me.FrInfAdicional.Controls.Add(Me.tdato_82)
        Me.FrInfAdicional.Controls.Add(Me.tdato_81)
        Me.FrInfAdicional.Controls.Add(Me.tdato_80)
        Me.FrInfAdicional.Controls.Add(Me.tdato_79)
        Me.FrInfAdicional.Controls.Add(Me.tdato_78)
        Me.FrInfAdicional.Controls.Add(Me.tdato_77)
        Me.FrInfAdicional.Controls.Add(Me.tdato_69)
        Me.FrInfAdicional.Controls.Add(Me.tdato_37)
        Me.FrInfAdicional.Controls.Add(Me.Label89)
        Me.FrInfAdicional.Controls.Add(Me.Label88)
        Me.FrInfAdicional.Controls.Add(Me.Label87)
        Me.FrInfAdicional.Controls.Add(Me.Label86)
        Me.FrInfAdicional.Controls.Add(Me.Label85)
        Me.FrInfAdicional.Controls.Add(Me.Label84)
        Me.FrInfAdicional.Controls.Add(Me.Label83)
        Me.FrInfAdicional.Controls.Add(Me.Label82)
        Me.FrInfAdicional.Controls.Add(Me.Label81)
        Me.FrInfAdicional.Controls.Add(Me.Label80)
        Me.FrInfAdicional.Controls.Add(Me.Label79)
        Me.FrInfAdicional.Controls.Add(Me.Label71)
        Me.FrInfAdicional.Controls.Add(Me.Label39)
        Me.FrInfAdicional.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrInfAdicional.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrInfAdicional.Location = New System.Drawing.Point(4, 4)
        Me.FrInfAdicional.Name = "FrInfAdicional"
        Me.FrInfAdicional.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrInfAdicional.Size = New System.Drawing.Size(819, 343)
        Me.FrInfAdicional.TabIndex = 0
        Me.FrInfAdicional.TabStop = False
        Me.TextBox56.AcceptsReturn = True
        Me.TextBox56.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox56.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox56.Location = New System.Drawing.Point(370, 17)
        Me.TextBox56.MaxLength = 0
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox56.Size = New System.Drawing.Size(60, 20)
        Me.TextBox56.TabIndex = 46
        Me.TextBox56.Tag = "T.COSTE_UD_TTE"
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox5.Location = New System.Drawing.Point(162, 8)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox5.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox5.TabIndex = 38
        Me.CheckBox5.Tag = "T.CH_TRANSPORTISTA"
        Me.CheckBox5.Text = "Transportista"
        Me.CheckBox5.UseVisualStyleBackColor = False
        Me.Label193.AutoSize = True
        Me.Label193.BackColor = System.Drawing.Color.Transparent
        Me.Label193.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label193.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label193.Location = New System.Drawing.Point(297, 20)
        Me.Label193.Name = "Label193"
        Me.Label193.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label193.Size = New System.Drawing.Size(67, 13)
        Me.Label193.TabIndex = 45
        Me.Label193.Text = "Coste ud tte."
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox4.Location = New System.Drawing.Point(68, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox4.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox4.TabIndex = 37
        Me.CheckBox4.Tag = "T.CH_MATADERO"
        Me.CheckBox4.Text = "Matadero"
        Me.CheckBox4.UseVisualStyleBackColor = False
        Me.GroupBox8.Controls.Add(Me.TMVBon02)
        Me.GroupBox8.Controls.Add(Me.Label224)
        Me.GroupBox8.Controls.Add(Me.TMVBon01)
        Me.GroupBox8.Controls.Add(Me.Label223)
        Me.GroupBox8.Controls.Add(Me.TMVIdTarifa)
        Me.GroupBox8.Controls.Add(Me.Label222)
        Me.GroupBox8.Controls.Add(Me.TMvPlus)
        Me.GroupBox8.Controls.Add(Me.Label221)
        Me.GroupBox8.Controls.Add(Me.BCea)
        Me.GroupBox8.Controls.Add(Me.TextBox55)
        Me.GroupBox8.Controls.Add(Me.Label191)
        Me.GroupBox8.Controls.Add(Me.BTipoExplotacion)
        Me.GroupBox8.Controls.Add(Me.TTipoExplotacion)
        Me.GroupBox8.Controls.Add(Me.Label189)
        Me.GroupBox8.Controls.Add(Me.TextBox54)
        Me.GroupBox8.Controls.Add(Me.Label186)
        Me.GroupBox8.Controls.Add(Me.CheckBox7)
        Me.GroupBox8.Controls.Add(Me.CheckBox6)
        Me.GroupBox8.Controls.Add(Me.CheckBox3)
        Me.GroupBox8.Controls.Add(Me.CheckBox2)
        Me.GroupBox8.Controls.Add(Me.CheckBox1)
        Me.GroupBox8.Controls.Add(Me.TextBox51)
        Me.GroupBox8.Controls.Add(Me.Label183)
        Me.GroupBox8.Controls.Add(Me.TextBox50)
        Me.GroupBox8.Controls.Add(Me.Label181)
        Me.GroupBox8.Controls.Add(Me.TextBox45)
        Me.GroupBox8.Controls.Add(Me.Label173)
        Me.GroupBox8.Location = New System.Drawing.Point(315, 39)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(388, 185)
        Me.GroupBox8.TabIndex = 36
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Ganadero"
        Me.TMVBon02.AcceptsReturn = True
        Me.TMVBon02.BackColor = System.Drawing.SystemColors.Window
        Me.TMVBon02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMVBon02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMVBon02.Location = New System.Drawing.Point(335, 158)
        Me.TMVBon02.MaxLength = 0
        Me.TMVBon02.Name = "TMVBon02"
        Me.TMVBon02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMVBon02.Size = New System.Drawing.Size(47, 20)
        Me.TMVBon02.TabIndex = 52
        Me.TMVBon02.Tag = "T.MV_Bon02"
        Me.Label224.AutoSize = True
        Me.Label224.BackColor = System.Drawing.Color.Transparent
        Me.Label224.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label224.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label224.Location = New System.Drawing.Point(300, 161)
        Me.Label224.Name = "Label224"
        Me.Label224.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label224.Size = New System.Drawing.Size(35, 13)
        Me.Label224.TabIndex = 51
        Me.Label224.Text = "Bon.2"
        Me.TMVBon01.AcceptsReturn = True
        Me.TMVBon01.BackColor = System.Drawing.SystemColors.Window
        Me.TMVBon01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMVBon01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMVBon01.Location = New System.Drawing.Point(246, 158)
        Me.TMVBon01.MaxLength = 0
        Me.TMVBon01.Name = "TMVBon01"
        Me.TMVBon01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMVBon01.Size = New System.Drawing.Size(48, 20)
        Me.TMVBon01.TabIndex = 50
        Me.TMVBon01.Tag = "T.MV_Bon01"
        Me.Label223.AutoSize = True
        Me.Label223.BackColor = System.Drawing.Color.Transparent
        Me.Label223.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label223.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label223.Location = New System.Drawing.Point(213, 161)
        Me.Label223.Name = "Label223"
        Me.Label223.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label223.Size = New System.Drawing.Size(35, 13)
        Me.Label223.TabIndex = 49
        Me.Label223.Text = "Bon.1"
        Me.TMVIdTarifa.AcceptsReturn = True
        Me.TMVIdTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TMVIdTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMVIdTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMVIdTarifa.Location = New System.Drawing.Point(149, 158)
        Me.TMVIdTarifa.MaxLength = 0
        Me.TMVIdTarifa.Name = "TMVIdTarifa"
        Me.TMVIdTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMVIdTarifa.Size = New System.Drawing.Size(49, 20)
        Me.TMVIdTarifa.TabIndex = 48
        Me.TMVIdTarifa.Tag = "T.MV_IdTarifa"
        Me.Label222.AutoSize = True
        Me.Label222.BackColor = System.Drawing.Color.Transparent
        Me.Label222.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label222.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label222.Location = New System.Drawing.Point(107, 161)
        Me.Label222.Name = "Label222"
        Me.Label222.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label222.Size = New System.Drawing.Size(43, 13)
        Me.Label222.TabIndex = 47
        Me.Label222.Text = "IdTarifa"
        Me.TMvPlus.AcceptsReturn = True
        Me.TMvPlus.BackColor = System.Drawing.SystemColors.Window
        Me.TMvPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMvPlus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMvPlus.Location = New System.Drawing.Point(50, 158)
        Me.TMvPlus.MaxLength = 0
        Me.TMvPlus.Name = "TMvPlus"
        Me.TMvPlus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMvPlus.Size = New System.Drawing.Size(45, 20)
        Me.TMvPlus.TabIndex = 46
        Me.TMvPlus.Tag = "T.MV_Plus"
        Me.Label221.AutoSize = True
        Me.Label221.BackColor = System.Drawing.Color.Transparent
        Me.Label221.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label221.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label221.Location = New System.Drawing.Point(17, 161)
        Me.Label221.Name = "Label221"
        Me.Label221.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label221.Size = New System.Drawing.Size(27, 13)
        Me.Label221.TabIndex = 45
        Me.Label221.Text = "Plus"
        Me.BCea.BackColor = System.Drawing.SystemColors.Control
        Me.BCea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCea.Location = New System.Drawing.Point(316, 64)
        Me.BCea.Name = "BCea"
        Me.BCea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCea.Size = New System.Drawing.Size(66, 21)
        Me.BCea.TabIndex = 44
        Me.BCea.TabStop = False
        Me.BCea.Text = "CEA"
        Me.BCea.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCea.UseVisualStyleBackColor = False
        Me.TextBox55.AcceptsReturn = True
        Me.TextBox55.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox55.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox55.Location = New System.Drawing.Point(250, 85)
        Me.TextBox55.MaxLength = 0
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox55.Size = New System.Drawing.Size(60, 20)
        Me.TextBox55.TabIndex = 43
        Me.TextBox55.Tag = "T.N_ANIMALES_EXPL"
        Me.Label191.AutoSize = True
        Me.Label191.BackColor = System.Drawing.Color.Transparent
        Me.Label191.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label191.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label191.Location = New System.Drawing.Point(182, 88)
        Me.Label191.Name = "Label191"
        Me.Label191.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label191.Size = New System.Drawing.Size(63, 13)
        Me.Label191.TabIndex = 42
        Me.Label191.Text = "Nº animales"
        Me.BTipoExplotacion.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoExplotacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoExplotacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoExplotacion.Location = New System.Drawing.Point(175, 105)
        Me.BTipoExplotacion.Name = "BTipoExplotacion"
        Me.BTipoExplotacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoExplotacion.Size = New System.Drawing.Size(33, 21)
        Me.BTipoExplotacion.TabIndex = 41
        Me.BTipoExplotacion.TabStop = False
        Me.BTipoExplotacion.Text = "..."
        Me.BTipoExplotacion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoExplotacion.UseVisualStyleBackColor = False
        Me.TTipoExplotacion.AcceptsReturn = True
        Me.TTipoExplotacion.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoExplotacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoExplotacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoExplotacion.Location = New System.Drawing.Point(114, 106)
        Me.TTipoExplotacion.MaxLength = 0
        Me.TTipoExplotacion.Name = "TTipoExplotacion"
        Me.TTipoExplotacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoExplotacion.Size = New System.Drawing.Size(60, 20)
        Me.TTipoExplotacion.TabIndex = 40
        Me.TTipoExplotacion.Tag = "T.TIPO_EXPLOTACION"
        Me.Label189.AutoSize = True
        Me.Label189.BackColor = System.Drawing.Color.Transparent
        Me.Label189.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label189.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label189.Location = New System.Drawing.Point(11, 109)
        Me.Label189.Name = "Label189"
        Me.Label189.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label189.Size = New System.Drawing.Size(100, 13)
        Me.Label189.TabIndex = 39
        Me.Label189.Text = "Tipo de explotación"
        Me.TextBox54.AcceptsReturn = True
        Me.TextBox54.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox54.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox54.Location = New System.Drawing.Point(114, 85)
        Me.TextBox54.MaxLength = 0
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox54.Size = New System.Drawing.Size(60, 20)
        Me.TextBox54.TabIndex = 38
        Me.TextBox54.Tag = "T.MARCAPELO"
        Me.Label186.AutoSize = True
        Me.Label186.BackColor = System.Drawing.Color.Transparent
        Me.Label186.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label186.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label186.Location = New System.Drawing.Point(11, 88)
        Me.Label186.Name = "Label186"
        Me.Label186.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label186.Size = New System.Drawing.Size(75, 13)
        Me.Label186.TabIndex = 37
        Me.Label186.Text = "Marca de pelo"
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox7.Location = New System.Drawing.Point(106, 38)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox7.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox7.TabIndex = 36
        Me.CheckBox7.Tag = "T.CH_TRATANTE"
        Me.CheckBox7.Text = "Tratante"
        Me.CheckBox7.UseVisualStyleBackColor = False
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox6.Location = New System.Drawing.Point(216, 19)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox6.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox6.TabIndex = 35
        Me.CheckBox6.Tag = "T.CH_COOPERATIVA"
        Me.CheckBox6.Text = "Cooperativa"
        Me.CheckBox6.UseVisualStyleBackColor = False
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(106, 19)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox3.TabIndex = 34
        Me.CheckBox3.Tag = "T.CH_CLIENTE_MAQUILA"
        Me.CheckBox3.Text = "Cliente maquila"
        Me.CheckBox3.UseVisualStyleBackColor = False
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(13, 38)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox2.TabIndex = 33
        Me.CheckBox2.Tag = "T.CH_ENTRADOR"
        Me.CheckBox2.Text = "Entrador"
        Me.CheckBox2.UseVisualStyleBackColor = False
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(13, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox1.TabIndex = 32
        Me.CheckBox1.Tag = "T.CH_GANADERO"
        Me.CheckBox1.Text = "Ganadero"
        Me.CheckBox1.UseVisualStyleBackColor = False
        Me.TextBox51.AcceptsReturn = True
        Me.TextBox51.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox51.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox51.Location = New System.Drawing.Point(335, 135)
        Me.TextBox51.MaxLength = 0
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox51.Size = New System.Drawing.Size(47, 20)
        Me.TextBox51.TabIndex = 31
    End Sub

#End Region
End Class
End Namespace

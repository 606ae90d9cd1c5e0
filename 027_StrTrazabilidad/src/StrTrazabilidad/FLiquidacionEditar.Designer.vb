Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FLiquidacionEditar
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FLiquidacionEditar))
        BPagarLiq = New Button()
        BImprimir = New Button()
        FrOtros = New GroupBox()
        BPagos = New Button()
        LPago_2 = New Label()
        LPago_1 = New Label()
        L_L_9 = New Label()
        LPago_0 = New Label()
        Frame1 = New GroupBox()
        LImporte = New Label()
        LDivisa = New Label()
        LCuotaIVA = New Label()
        LRetencion = New Label()
        LImporteBase = New Label()
        LPorcIva = New Label()
        LPorcRet = New Label()
        L_L_13 = New Label()
        L_L_12 = New Label()
        L_L_8 = New Label()
        L_L_7 = New Label()
        L_L_6 = New Label()
        L_L_5 = New Label()
        LDescuento = New Label()
        LPDto = New Label()
        LBruto = New Label()
        L_L_15 = New Label()
        L_L_14 = New Label()
        FrCab = New GroupBox()
        L_L_10 = New Label()
        LExportada = New Label()
        LFMatanza = New Label()
        L_L_4 = New Label()
        LFCompra = New Label()
        L_L_3 = New Label()
        LPartida = New Label()
        L_L_2 = New Label()
        LTercero_1 = New Label()
        LTercero_0 = New Label()
        L_L_1 = New Label()
        LCodigo = New Label()
        L_L_0 = New Label()
        LV = New ListView()
        BBorrar = New Button()
        BALinea = New Button()
        BEditar = New Button()
        BCerrar = New Button()
        LInfo = New Label()
        BEditarCabecera = New Button()
        FrOtros.SuspendLayout()
        Frame1.SuspendLayout()
        FrCab.SuspendLayout()
        SuspendLayout()
        ' 
        ' BPagarLiq
        ' 
        BPagarLiq.BackColor = SystemColors.Control
        BPagarLiq.Cursor = Cursors.Default
        BPagarLiq.ForeColor = SystemColors.ControlText
        BPagarLiq.Location = New Point(220, 12)
        BPagarLiq.Name = "BPagarLiq"
        BPagarLiq.RightToLeft = RightToLeft.No
        BPagarLiq.Size = New Size(121, 29)
        BPagarLiq.TabIndex = 45
        BPagarLiq.Text = "Pagar liquidación"
        BPagarLiq.UseVisualStyleBackColor = False
        BPagarLiq.Visible = False
        ' 
        ' BImprimir
        ' 
        BImprimir.BackColor = SystemColors.Control
        BImprimir.Cursor = Cursors.Default
        BImprimir.ForeColor = SystemColors.ControlText
        BImprimir.Image = My.Resources.Imagenes.PrintHS
        BImprimir.ImageAlign = ContentAlignment.MiddleLeft
        BImprimir.Location = New Point(12, 12)
        BImprimir.Name = "BImprimir"
        BImprimir.RightToLeft = RightToLeft.No
        BImprimir.Size = New Size(81, 29)
        BImprimir.TabIndex = 44
        BImprimir.Text = "Imprimir"
        BImprimir.TextAlign = ContentAlignment.MiddleRight
        BImprimir.UseVisualStyleBackColor = False
        ' 
        ' FrOtros
        ' 
        FrOtros.BackColor = SystemColors.Control
        FrOtros.Controls.Add(BPagos)
        FrOtros.Controls.Add(LPago_2)
        FrOtros.Controls.Add(LPago_1)
        FrOtros.Controls.Add(L_L_9)
        FrOtros.Controls.Add(LPago_0)
        FrOtros.ForeColor = SystemColors.ControlText
        FrOtros.Location = New Point(356, 156)
        FrOtros.Name = "FrOtros"
        FrOtros.RightToLeft = RightToLeft.No
        FrOtros.Size = New Size(337, 33)
        FrOtros.TabIndex = 42
        FrOtros.TabStop = False
        FrOtros.Visible = False
        ' 
        ' BPagos
        ' 
        BPagos.BackColor = SystemColors.Control
        BPagos.Cursor = Cursors.Default
        BPagos.ForeColor = SystemColors.ControlText
        BPagos.Location = New Point(284, 10)
        BPagos.Name = "BPagos"
        BPagos.RightToLeft = RightToLeft.No
        BPagos.Size = New Size(33, 20)
        BPagos.TabIndex = 32
        BPagos.Text = "..."
        BPagos.UseVisualStyleBackColor = False
        ' 
        ' LPago_2
        ' 
        LPago_2.BackColor = SystemColors.Control
        LPago_2.BorderStyle = BorderStyle.Fixed3D
        LPago_2.Cursor = Cursors.Default
        LPago_2.ForeColor = SystemColors.Highlight
        LPago_2.Location = New Point(208, 12)
        LPago_2.Name = "LPago_2"
        LPago_2.RightToLeft = RightToLeft.No
        LPago_2.Size = New Size(73, 17)
        LPago_2.TabIndex = 28
        ' 
        ' LPago_1
        ' 
        LPago_1.BackColor = SystemColors.Control
        LPago_1.BorderStyle = BorderStyle.Fixed3D
        LPago_1.Cursor = Cursors.Default
        LPago_1.ForeColor = SystemColors.Highlight
        LPago_1.Location = New Point(136, 12)
        LPago_1.Name = "LPago_1"
        LPago_1.RightToLeft = RightToLeft.No
        LPago_1.Size = New Size(73, 17)
        LPago_1.TabIndex = 27
        ' 
        ' L_L_9
        ' 
        L_L_9.BackColor = SystemColors.Control
        L_L_9.Cursor = Cursors.Default
        L_L_9.ForeColor = SystemColors.ControlText
        L_L_9.Location = New Point(4, 12)
        L_L_9.Name = "L_L_9"
        L_L_9.RightToLeft = RightToLeft.No
        L_L_9.Size = New Size(57, 17)
        L_L_9.TabIndex = 26
        L_L_9.Text = "ID Pago"
        ' 
        ' LPago_0
        ' 
        LPago_0.BackColor = SystemColors.Control
        LPago_0.BorderStyle = BorderStyle.Fixed3D
        LPago_0.Cursor = Cursors.Default
        LPago_0.ForeColor = SystemColors.Highlight
        LPago_0.Location = New Point(64, 12)
        LPago_0.Name = "LPago_0"
        LPago_0.RightToLeft = RightToLeft.No
        LPago_0.Size = New Size(73, 17)
        LPago_0.TabIndex = 25
        ' 
        ' Frame1
        ' 
        Frame1.BackColor = SystemColors.Control
        Frame1.Controls.Add(LImporte)
        Frame1.Controls.Add(LDivisa)
        Frame1.Controls.Add(LCuotaIVA)
        Frame1.Controls.Add(LRetencion)
        Frame1.Controls.Add(LImporteBase)
        Frame1.Controls.Add(LPorcIva)
        Frame1.Controls.Add(LPorcRet)
        Frame1.Controls.Add(L_L_13)
        Frame1.Controls.Add(L_L_12)
        Frame1.Controls.Add(L_L_8)
        Frame1.Controls.Add(L_L_7)
        Frame1.Controls.Add(L_L_6)
        Frame1.Controls.Add(L_L_5)
        Frame1.Controls.Add(LDescuento)
        Frame1.Controls.Add(LPDto)
        Frame1.Controls.Add(LBruto)
        Frame1.Controls.Add(L_L_15)
        Frame1.Controls.Add(L_L_14)
        Frame1.ForeColor = SystemColors.Highlight
        Frame1.Location = New Point(356, 44)
        Frame1.Name = "Frame1"
        Frame1.RightToLeft = RightToLeft.No
        Frame1.Size = New Size(253, 109)
        Frame1.TabIndex = 41
        Frame1.TabStop = False
        Frame1.Text = "Importes"
        ' 
        ' LImporte
        ' 
        LImporte.BackColor = SystemColors.Control
        LImporte.BorderStyle = BorderStyle.Fixed3D
        LImporte.Cursor = Cursors.Default
        LImporte.ForeColor = SystemColors.Highlight
        LImporte.Location = New Point(136, 88)
        LImporte.Name = "LImporte"
        LImporte.RightToLeft = RightToLeft.No
        LImporte.Size = New Size(109, 17)
        LImporte.TabIndex = 22
        LImporte.TextAlign = ContentAlignment.TopRight
        ' 
        ' LDivisa
        ' 
        LDivisa.BackColor = SystemColors.Control
        LDivisa.BorderStyle = BorderStyle.Fixed3D
        LDivisa.Cursor = Cursors.Default
        LDivisa.ForeColor = SystemColors.Highlight
        LDivisa.Location = New Point(104, 88)
        LDivisa.Name = "LDivisa"
        LDivisa.RightToLeft = RightToLeft.No
        LDivisa.Size = New Size(33, 17)
        LDivisa.TabIndex = 39
        LDivisa.TextAlign = ContentAlignment.TopRight
        ' 
        ' LCuotaIVA
        ' 
        LCuotaIVA.BackColor = SystemColors.Control
        LCuotaIVA.BorderStyle = BorderStyle.Fixed3D
        LCuotaIVA.Cursor = Cursors.Default
        LCuotaIVA.ForeColor = SystemColors.Highlight
        LCuotaIVA.Location = New Point(136, 72)
        LCuotaIVA.Name = "LCuotaIVA"
        LCuotaIVA.RightToLeft = RightToLeft.No
        LCuotaIVA.Size = New Size(109, 17)
        LCuotaIVA.TabIndex = 20
        LCuotaIVA.TextAlign = ContentAlignment.TopRight
        ' 
        ' LRetencion
        ' 
        LRetencion.BackColor = SystemColors.Control
        LRetencion.BorderStyle = BorderStyle.Fixed3D
        LRetencion.Cursor = Cursors.Default
        LRetencion.ForeColor = SystemColors.Highlight
        LRetencion.Location = New Point(136, 56)
        LRetencion.Name = "LRetencion"
        LRetencion.RightToLeft = RightToLeft.No
        LRetencion.Size = New Size(109, 17)
        LRetencion.TabIndex = 34
        LRetencion.TextAlign = ContentAlignment.TopRight
        ' 
        ' LImporteBase
        ' 
        LImporteBase.BackColor = SystemColors.Control
        LImporteBase.BorderStyle = BorderStyle.Fixed3D
        LImporteBase.Cursor = Cursors.Default
        LImporteBase.ForeColor = SystemColors.Highlight
        LImporteBase.Location = New Point(136, 40)
        LImporteBase.Name = "LImporteBase"
        LImporteBase.RightToLeft = RightToLeft.No
        LImporteBase.Size = New Size(109, 17)
        LImporteBase.TabIndex = 16
        LImporteBase.TextAlign = ContentAlignment.TopRight
        ' 
        ' LPorcIva
        ' 
        LPorcIva.BackColor = SystemColors.Control
        LPorcIva.BorderStyle = BorderStyle.Fixed3D
        LPorcIva.Cursor = Cursors.Default
        LPorcIva.ForeColor = SystemColors.Highlight
        LPorcIva.Location = New Point(40, 72)
        LPorcIva.Name = "LPorcIva"
        LPorcIva.RightToLeft = RightToLeft.No
        LPorcIva.Size = New Size(41, 17)
        LPorcIva.TabIndex = 18
        LPorcIva.TextAlign = ContentAlignment.TopRight
        ' 
        ' LPorcRet
        ' 
        LPorcRet.BackColor = SystemColors.Control
        LPorcRet.BorderStyle = BorderStyle.Fixed3D
        LPorcRet.Cursor = Cursors.Default
        LPorcRet.ForeColor = SystemColors.Highlight
        LPorcRet.Location = New Point(40, 56)
        LPorcRet.Name = "LPorcRet"
        LPorcRet.RightToLeft = RightToLeft.No
        LPorcRet.Size = New Size(41, 17)
        LPorcRet.TabIndex = 36
        LPorcRet.TextAlign = ContentAlignment.TopRight
        ' 
        ' L_L_13
        ' 
        L_L_13.AutoSize = True
        L_L_13.BackColor = SystemColors.Control
        L_L_13.Cursor = Cursors.Default
        L_L_13.ForeColor = SystemColors.ControlText
        L_L_13.Location = New Point(8, 56)
        L_L_13.Name = "L_L_13"
        L_L_13.RightToLeft = RightToLeft.No
        L_L_13.Size = New Size(33, 13)
        L_L_13.TabIndex = 35
        L_L_13.Text = "% ret."
        ' 
        ' L_L_12
        ' 
        L_L_12.AutoSize = True
        L_L_12.BackColor = SystemColors.Control
        L_L_12.Cursor = Cursors.Default
        L_L_12.ForeColor = SystemColors.ControlText
        L_L_12.Location = New Point(80, 56)
        L_L_12.Name = "L_L_12"
        L_L_12.RightToLeft = RightToLeft.No
        L_L_12.Size = New Size(56, 13)
        L_L_12.TabIndex = 33
        L_L_12.Text = "Retención"
        L_L_12.TextAlign = ContentAlignment.TopRight
        ' 
        ' L_L_8
        ' 
        L_L_8.AutoSize = True
        L_L_8.BackColor = SystemColors.Control
        L_L_8.Cursor = Cursors.Default
        L_L_8.ForeColor = SystemColors.ControlText
        L_L_8.Location = New Point(8, 88)
        L_L_8.Name = "L_L_8"
        L_L_8.RightToLeft = RightToLeft.No
        L_L_8.Size = New Size(65, 13)
        L_L_8.TabIndex = 23
        L_L_8.Text = "Importe total"
        L_L_8.TextAlign = ContentAlignment.TopRight
        ' 
        ' L_L_7
        ' 
        L_L_7.AutoSize = True
        L_L_7.BackColor = SystemColors.Control
        L_L_7.Cursor = Cursors.Default
        L_L_7.ForeColor = SystemColors.ControlText
        L_L_7.Location = New Point(80, 72)
        L_L_7.Name = "L_L_7"
        L_L_7.RightToLeft = RightToLeft.No
        L_L_7.Size = New Size(55, 13)
        L_L_7.TabIndex = 21
        L_L_7.Text = "Cuota IVA"
        L_L_7.TextAlign = ContentAlignment.TopRight
        ' 
        ' L_L_6
        ' 
        L_L_6.AutoSize = True
        L_L_6.BackColor = SystemColors.Control
        L_L_6.Cursor = Cursors.Default
        L_L_6.ForeColor = SystemColors.ControlText
        L_L_6.Location = New Point(8, 72)
        L_L_6.Name = "L_L_6"
        L_L_6.RightToLeft = RightToLeft.No
        L_L_6.Size = New Size(35, 13)
        L_L_6.TabIndex = 19
        L_L_6.Text = "% IVA"
        ' 
        ' L_L_5
        ' 
        L_L_5.AutoSize = True
        L_L_5.BackColor = SystemColors.Control
        L_L_5.Cursor = Cursors.Default
        L_L_5.ForeColor = SystemColors.ControlText
        L_L_5.Location = New Point(64, 40)
        L_L_5.Name = "L_L_5"
        L_L_5.RightToLeft = RightToLeft.No
        L_L_5.Size = New Size(68, 13)
        L_L_5.TabIndex = 17
        L_L_5.Text = "Importe base"
        L_L_5.TextAlign = ContentAlignment.TopRight
        ' 
        ' LDescuento
        ' 
        LDescuento.BackColor = SystemColors.Control
        LDescuento.BorderStyle = BorderStyle.Fixed3D
        LDescuento.Cursor = Cursors.Default
        LDescuento.ForeColor = SystemColors.Highlight
        LDescuento.Location = New Point(176, 24)
        LDescuento.Name = "LDescuento"
        LDescuento.RightToLeft = RightToLeft.No
        LDescuento.Size = New Size(69, 17)
        LDescuento.TabIndex = 44
        LDescuento.TextAlign = ContentAlignment.TopRight
        ' 
        ' LPDto
        ' 
        LPDto.BackColor = SystemColors.Control
        LPDto.BorderStyle = BorderStyle.Fixed3D
        LPDto.Cursor = Cursors.Default
        LPDto.ForeColor = SystemColors.Highlight
        LPDto.Location = New Point(136, 24)
        LPDto.Name = "LPDto"
        LPDto.RightToLeft = RightToLeft.No
        LPDto.Size = New Size(41, 17)
        LPDto.TabIndex = 43
        LPDto.TextAlign = ContentAlignment.TopRight
        ' 
        ' LBruto
        ' 
        LBruto.BackColor = SystemColors.Control
        LBruto.BorderStyle = BorderStyle.Fixed3D
        LBruto.Cursor = Cursors.Default
        LBruto.ForeColor = SystemColors.Highlight
        LBruto.Location = New Point(136, 8)
        LBruto.Name = "LBruto"
        LBruto.RightToLeft = RightToLeft.No
        LBruto.Size = New Size(109, 17)
        LBruto.TabIndex = 41
        LBruto.TextAlign = ContentAlignment.TopRight
        ' 
        ' L_L_15
        ' 
        L_L_15.AutoSize = True
        L_L_15.BackColor = SystemColors.Control
        L_L_15.Cursor = Cursors.Default
        L_L_15.ForeColor = SystemColors.ControlText
        L_L_15.Location = New Point(64, 24)
        L_L_15.Name = "L_L_15"
        L_L_15.RightToLeft = RightToLeft.No
        L_L_15.Size = New Size(59, 13)
        L_L_15.TabIndex = 42
        L_L_15.Text = "Descuento"
        L_L_15.TextAlign = ContentAlignment.TopRight
        ' 
        ' L_L_14
        ' 
        L_L_14.AutoSize = True
        L_L_14.BackColor = SystemColors.Control
        L_L_14.Cursor = Cursors.Default
        L_L_14.ForeColor = SystemColors.ControlText
        L_L_14.Location = New Point(64, 8)
        L_L_14.Name = "L_L_14"
        L_L_14.RightToLeft = RightToLeft.No
        L_L_14.Size = New Size(69, 13)
        L_L_14.TabIndex = 40
        L_L_14.Text = "Importe bruto"
        L_L_14.TextAlign = ContentAlignment.TopRight
        ' 
        ' FrCab
        ' 
        FrCab.BackColor = SystemColors.Control
        FrCab.Controls.Add(L_L_10)
        FrCab.Controls.Add(LExportada)
        FrCab.Controls.Add(LFMatanza)
        FrCab.Controls.Add(L_L_4)
        FrCab.Controls.Add(LFCompra)
        FrCab.Controls.Add(L_L_3)
        FrCab.Controls.Add(LPartida)
        FrCab.Controls.Add(L_L_2)
        FrCab.Controls.Add(LTercero_1)
        FrCab.Controls.Add(LTercero_0)
        FrCab.Controls.Add(L_L_1)
        FrCab.Controls.Add(LCodigo)
        FrCab.Controls.Add(L_L_0)
        FrCab.ForeColor = SystemColors.Highlight
        FrCab.Location = New Point(8, 44)
        FrCab.Name = "FrCab"
        FrCab.RightToLeft = RightToLeft.No
        FrCab.Size = New Size(345, 109)
        FrCab.TabIndex = 38
        FrCab.TabStop = False
        FrCab.Text = "Cabecera"
        ' 
        ' L_L_10
        ' 
        L_L_10.AutoSize = True
        L_L_10.BackColor = SystemColors.Control
        L_L_10.Cursor = Cursors.Default
        L_L_10.ForeColor = SystemColors.ControlText
        L_L_10.Location = New Point(194, 16)
        L_L_10.Name = "L_L_10"
        L_L_10.RightToLeft = RightToLeft.No
        L_L_10.Size = New Size(55, 13)
        L_L_10.TabIndex = 48
        L_L_10.Text = "Exportada"
        ' 
        ' LExportada
        ' 
        LExportada.BackColor = SystemColors.Control
        LExportada.BorderStyle = BorderStyle.Fixed3D
        LExportada.Cursor = Cursors.Default
        LExportada.ForeColor = SystemColors.Highlight
        LExportada.Location = New Point(255, 16)
        LExportada.Name = "LExportada"
        LExportada.RightToLeft = RightToLeft.No
        LExportada.Size = New Size(84, 17)
        LExportada.TabIndex = 47
        ' 
        ' LFMatanza
        ' 
        LFMatanza.BackColor = SystemColors.Control
        LFMatanza.BorderStyle = BorderStyle.Fixed3D
        LFMatanza.Cursor = Cursors.Default
        LFMatanza.ForeColor = SystemColors.Highlight
        LFMatanza.Location = New Point(252, 80)
        LFMatanza.Name = "LFMatanza"
        LFMatanza.RightToLeft = RightToLeft.No
        LFMatanza.Size = New Size(89, 17)
        LFMatanza.TabIndex = 12
        ' 
        ' L_L_4
        ' 
        L_L_4.AutoSize = True
        L_L_4.BackColor = SystemColors.Control
        L_L_4.Cursor = Cursors.Default
        L_L_4.ForeColor = SystemColors.ControlText
        L_L_4.Location = New Point(173, 81)
        L_L_4.Name = "L_L_4"
        L_L_4.RightToLeft = RightToLeft.No
        L_L_4.Size = New Size(80, 13)
        L_L_4.TabIndex = 11
        L_L_4.Text = "Fecha matanza"
        ' 
        ' LFCompra
        ' 
        LFCompra.BackColor = SystemColors.Control
        LFCompra.BorderStyle = BorderStyle.Fixed3D
        LFCompra.Cursor = Cursors.Default
        LFCompra.ForeColor = SystemColors.Highlight
        LFCompra.Location = New Point(80, 80)
        LFCompra.Name = "LFCompra"
        LFCompra.RightToLeft = RightToLeft.No
        LFCompra.Size = New Size(73, 17)
        LFCompra.TabIndex = 10
        ' 
        ' L_L_3
        ' 
        L_L_3.AutoSize = True
        L_L_3.BackColor = SystemColors.Control
        L_L_3.Cursor = Cursors.Default
        L_L_3.ForeColor = SystemColors.ControlText
        L_L_3.Location = New Point(8, 80)
        L_L_3.Name = "L_L_3"
        L_L_3.RightToLeft = RightToLeft.No
        L_L_3.Size = New Size(75, 13)
        L_L_3.TabIndex = 9
        L_L_3.Text = "Fecha compra"
        ' 
        ' LPartida
        ' 
        LPartida.BackColor = SystemColors.Control
        LPartida.BorderStyle = BorderStyle.Fixed3D
        LPartida.Cursor = Cursors.Default
        LPartida.ForeColor = SystemColors.Highlight
        LPartida.Location = New Point(80, 60)
        LPartida.Name = "LPartida"
        LPartida.RightToLeft = RightToLeft.No
        LPartida.Size = New Size(73, 17)
        LPartida.TabIndex = 8
        ' 
        ' L_L_2
        ' 
        L_L_2.AutoSize = True
        L_L_2.BackColor = SystemColors.Control
        L_L_2.Cursor = Cursors.Default
        L_L_2.ForeColor = SystemColors.ControlText
        L_L_2.Location = New Point(8, 60)
        L_L_2.Name = "L_L_2"
        L_L_2.RightToLeft = RightToLeft.No
        L_L_2.Size = New Size(40, 13)
        L_L_2.TabIndex = 7
        L_L_2.Text = "Partida"
        ' 
        ' LTercero_1
        ' 
        LTercero_1.BackColor = SystemColors.Control
        LTercero_1.BorderStyle = BorderStyle.Fixed3D
        LTercero_1.Cursor = Cursors.Default
        LTercero_1.ForeColor = SystemColors.Highlight
        LTercero_1.Location = New Point(156, 40)
        LTercero_1.Name = "LTercero_1"
        LTercero_1.RightToLeft = RightToLeft.No
        LTercero_1.Size = New Size(185, 17)
        LTercero_1.TabIndex = 6
        ' 
        ' LTercero_0
        ' 
        LTercero_0.BackColor = SystemColors.Control
        LTercero_0.BorderStyle = BorderStyle.Fixed3D
        LTercero_0.Cursor = Cursors.Default
        LTercero_0.ForeColor = SystemColors.Highlight
        LTercero_0.Location = New Point(80, 40)
        LTercero_0.Name = "LTercero_0"
        LTercero_0.RightToLeft = RightToLeft.No
        LTercero_0.Size = New Size(73, 17)
        LTercero_0.TabIndex = 5
        ' 
        ' L_L_1
        ' 
        L_L_1.AutoSize = True
        L_L_1.BackColor = SystemColors.Control
        L_L_1.Cursor = Cursors.Default
        L_L_1.ForeColor = SystemColors.ControlText
        L_L_1.Location = New Point(8, 40)
        L_L_1.Name = "L_L_1"
        L_L_1.RightToLeft = RightToLeft.No
        L_L_1.Size = New Size(56, 13)
        L_L_1.TabIndex = 4
        L_L_1.Text = "Proveedor"
        ' 
        ' LCodigo
        ' 
        LCodigo.BackColor = SystemColors.Control
        LCodigo.BorderStyle = BorderStyle.Fixed3D
        LCodigo.Cursor = Cursors.Default
        LCodigo.ForeColor = SystemColors.Highlight
        LCodigo.Location = New Point(80, 20)
        LCodigo.Name = "LCodigo"
        LCodigo.RightToLeft = RightToLeft.No
        LCodigo.Size = New Size(73, 17)
        LCodigo.TabIndex = 3
        ' 
        ' L_L_0
        ' 
        L_L_0.AutoSize = True
        L_L_0.BackColor = SystemColors.Control
        L_L_0.Cursor = Cursors.Default
        L_L_0.ForeColor = SystemColors.ControlText
        L_L_0.Location = New Point(8, 20)
        L_L_0.Name = "L_L_0"
        L_L_0.RightToLeft = RightToLeft.No
        L_L_0.Size = New Size(18, 13)
        L_L_0.TabIndex = 2
        L_L_0.Text = "ID"
        ' 
        ' LV
        ' 
        LV.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        LV.BackColor = SystemColors.Window
        LV.ForeColor = SystemColors.WindowText
        LV.FullRowSelect = True
        LV.GridLines = True
        LV.HideSelection = False
        LV.Location = New Point(12, 196)
        LV.Name = "LV"
        LV.Size = New Size(681, 237)
        LV.TabIndex = 46
        LV.UseCompatibleStateImageBehavior = False
        LV.View = View.Details
        ' 
        ' BBorrar
        ' 
        BBorrar.BackColor = SystemColors.Control
        BBorrar.Cursor = Cursors.Default
        BBorrar.ForeColor = SystemColors.ControlText
        BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), Image)
        BBorrar.ImageAlign = ContentAlignment.TopCenter
        BBorrar.Location = New Point(188, 156)
        BBorrar.Name = "BBorrar"
        BBorrar.RightToLeft = RightToLeft.No
        BBorrar.Size = New Size(81, 37)
        BBorrar.TabIndex = 43
        BBorrar.Text = "Borrar línea"
        BBorrar.TextAlign = ContentAlignment.BottomCenter
        BBorrar.UseVisualStyleBackColor = False
        ' 
        ' BALinea
        ' 
        BALinea.BackColor = SystemColors.Control
        BALinea.Cursor = Cursors.Default
        BALinea.ForeColor = SystemColors.ControlText
        BALinea.Image = CType(resources.GetObject("BALinea.Image"), Image)
        BALinea.ImageAlign = ContentAlignment.TopCenter
        BALinea.Location = New Point(12, 156)
        BALinea.Name = "BALinea"
        BALinea.RightToLeft = RightToLeft.No
        BALinea.Size = New Size(81, 37)
        BALinea.TabIndex = 40
        BALinea.Text = "Añadir línea"
        BALinea.TextAlign = ContentAlignment.BottomCenter
        BALinea.UseVisualStyleBackColor = False
        ' 
        ' BEditar
        ' 
        BEditar.BackColor = SystemColors.Control
        BEditar.Cursor = Cursors.Default
        BEditar.ForeColor = SystemColors.ControlText
        BEditar.Image = CType(resources.GetObject("BEditar.Image"), Image)
        BEditar.ImageAlign = ContentAlignment.TopCenter
        BEditar.Location = New Point(100, 156)
        BEditar.Name = "BEditar"
        BEditar.RightToLeft = RightToLeft.No
        BEditar.Size = New Size(81, 37)
        BEditar.TabIndex = 39
        BEditar.Text = "Editar línea"
        BEditar.TextAlign = ContentAlignment.BottomCenter
        BEditar.UseVisualStyleBackColor = False
        ' 
        ' BCerrar
        ' 
        BCerrar.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        BCerrar.BackColor = SystemColors.Control
        BCerrar.Cursor = Cursors.Default
        BCerrar.ForeColor = SystemColors.ControlText
        BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), Image)
        BCerrar.ImageAlign = ContentAlignment.MiddleLeft
        BCerrar.Location = New Point(619, 12)
        BCerrar.Name = "BCerrar"
        BCerrar.RightToLeft = RightToLeft.No
        BCerrar.Size = New Size(73, 29)
        BCerrar.TabIndex = 47
        BCerrar.Text = "&Cerrar"
        BCerrar.TextAlign = ContentAlignment.MiddleRight
        BCerrar.UseVisualStyleBackColor = False
        ' 
        ' LInfo
        ' 
        LInfo.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LInfo.BackColor = SystemColors.Control
        LInfo.BorderStyle = BorderStyle.Fixed3D
        LInfo.Cursor = Cursors.Default
        LInfo.ForeColor = SystemColors.Highlight
        LInfo.Location = New Point(532, 19)
        LInfo.Name = "LInfo"
        LInfo.RightToLeft = RightToLeft.No
        LInfo.Size = New Size(81, 17)
        LInfo.TabIndex = 48
        LInfo.Visible = False
        ' 
        ' BEditarCabecera
        ' 
        BEditarCabecera.BackColor = SystemColors.Control
        BEditarCabecera.Cursor = Cursors.Default
        BEditarCabecera.ForeColor = SystemColors.ControlText
        BEditarCabecera.Image = CType(resources.GetObject("BEditarCabecera.Image"), Image)
        BEditarCabecera.ImageAlign = ContentAlignment.MiddleLeft
        BEditarCabecera.Location = New Point(100, 12)
        BEditarCabecera.Name = "BEditarCabecera"
        BEditarCabecera.RightToLeft = RightToLeft.No
        BEditarCabecera.Size = New Size(114, 29)
        BEditarCabecera.TabIndex = 49
        BEditarCabecera.Text = "Editar cabecera"
        BEditarCabecera.TextAlign = ContentAlignment.MiddleRight
        BEditarCabecera.UseVisualStyleBackColor = False
        ' 
        ' FLiquidacionEditar
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(704, 446)
        Controls.Add(BEditarCabecera)
        Controls.Add(BCerrar)
        Controls.Add(LInfo)
        Controls.Add(BPagarLiq)
        Controls.Add(BImprimir)
        Controls.Add(BBorrar)
        Controls.Add(FrOtros)
        Controls.Add(Frame1)
        Controls.Add(BALinea)
        Controls.Add(BEditar)
        Controls.Add(FrCab)
        Controls.Add(LV)
        Name = "FLiquidacionEditar"
        StartPosition = FormStartPosition.CenterParent
        Text = "Editar liquidación"
        FrOtros.ResumeLayout(False)
        Frame1.ResumeLayout(False)
        Frame1.PerformLayout()
        FrCab.ResumeLayout(False)
        FrCab.PerformLayout()
        ResumeLayout(False)
    End Sub
    Public WithEvents BPagarLiq As Button
    Public WithEvents BImprimir As Button
    Public WithEvents BBorrar As Button
    Public WithEvents FrOtros As GroupBox
    Public WithEvents BPagos As Button
    Public WithEvents LPago_2 As Label
    Public WithEvents LPago_1 As Label
    Public WithEvents L_L_9 As Label
    Public WithEvents LPago_0 As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents LImporte As Label
    Public WithEvents LDivisa As Label
    Public WithEvents LCuotaIVA As Label
    Public WithEvents LRetencion As Label
    Public WithEvents LImporteBase As Label
    Public WithEvents LPorcIva As Label
    Public WithEvents LPorcRet As Label
    Public WithEvents L_L_13 As Label
    Public WithEvents L_L_12 As Label
    Public WithEvents L_L_8 As Label
    Public WithEvents L_L_7 As Label
    Public WithEvents L_L_6 As Label
    Public WithEvents L_L_5 As Label
    Public WithEvents LDescuento As Label
    Public WithEvents LPDto As Label
    Public WithEvents LBruto As Label
    Public WithEvents L_L_15 As Label
    Public WithEvents L_L_14 As Label
    Public WithEvents BALinea As Button
    Public WithEvents BEditar As Button
    Public WithEvents FrCab As GroupBox
    Public WithEvents LFMatanza As Label
    Public WithEvents L_L_4 As Label
    Public WithEvents LFCompra As Label
    Public WithEvents L_L_3 As Label
    Public WithEvents LPartida As Label
    Public WithEvents L_L_2 As Label
    Public WithEvents LTercero_1 As Label
    Public WithEvents LTercero_0 As Label
    Public WithEvents L_L_1 As Label
    Public WithEvents LCodigo As Label
    Public WithEvents L_L_0 As Label
    Public WithEvents LV As ListView
    Public WithEvents BCerrar As Button
    Public WithEvents LInfo As Label
    Public WithEvents BEditarCabecera As Button
    Public WithEvents L_L_10 As Label
    Public WithEvents LExportada As Label
End Class
End Namespace

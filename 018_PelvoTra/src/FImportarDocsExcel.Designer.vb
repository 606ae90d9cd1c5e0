<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FImportarDocsExcel
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageInfo = New System.Windows.Forms.TabPage()
        Me.XtraTabCInstrucciones = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageExcel = New DevExpress.XtraTab.XtraTabPage()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.XtraTabPageOkTicket = New DevExpress.XtraTab.XtraTabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPageImportacion = New System.Windows.Forms.TabPage()
        Me.ChWordWrap = New System.Windows.Forms.CheckBox()
        Me.BProcesar = New DevExpress.XtraEditors.SimpleButton()
        Me.TDatos = New DevExpress.XtraEditors.MemoEdit()
        Me.BImportarCSV = New System.Windows.Forms.Button()
        Me.ChOkTicket = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TCabecera = New System.Windows.Forms.TextBox()
        Me.LCabecera = New System.Windows.Forms.Label()
        Me.TabPageLog = New System.Windows.Forms.TabPage()
        Me.BAbrirDoc = New DevExpress.XtraEditors.SimpleButton()
        Me.BBorrarLog = New DevExpress.XtraEditors.SimpleButton()
        Me.BCopiarLog = New DevExpress.XtraEditors.SimpleButton()
        Me.LvLog = New System.Windows.Forms.ListView()
        Me.ColFechaImp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFecha = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColReferencia = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSerie = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNumero = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColImporte = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColAsiento = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColFechaPago = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColAsientoPago = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColObservacion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColIdA3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageErrores = New System.Windows.Forms.TabPage()
        Me.ListBoxError = New DevExpress.XtraEditors.ListBoxControl()
        Me.PBC = New DevExpress.XtraEditors.ProgressBarControl()
        Me.TabControl1.SuspendLayout()
        Me.TabPageInfo.SuspendLayout()
        CType(Me.XtraTabCInstrucciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabCInstrucciones.SuspendLayout()
        Me.XtraTabPageExcel.SuspendLayout()
        Me.XtraTabPageOkTicket.SuspendLayout()
        Me.TabPageImportacion.SuspendLayout()
        CType(Me.TDatos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageLog.SuspendLayout()
        Me.TabPageErrores.SuspendLayout()
        CType(Me.ListBoxError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageInfo)
        Me.TabControl1.Controls.Add(Me.TabPageImportacion)
        Me.TabControl1.Controls.Add(Me.TabPageLog)
        Me.TabControl1.Controls.Add(Me.TabPageErrores)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(856, 485)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageInfo
        '
        Me.TabPageInfo.Controls.Add(Me.XtraTabCInstrucciones)
        Me.TabPageInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInfo.Name = "TabPageInfo"
        Me.TabPageInfo.Padding = New System.Windows.Forms.Padding(5)
        Me.TabPageInfo.Size = New System.Drawing.Size(848, 459)
        Me.TabPageInfo.TabIndex = 0
        Me.TabPageInfo.Text = "Instrucciones"
        Me.TabPageInfo.UseVisualStyleBackColor = True
        '
        'XtraTabCInstrucciones
        '
        Me.XtraTabCInstrucciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabCInstrucciones.Location = New System.Drawing.Point(5, 5)
        Me.XtraTabCInstrucciones.Name = "XtraTabCInstrucciones"
        Me.XtraTabCInstrucciones.SelectedTabPage = Me.XtraTabPageExcel
        Me.XtraTabCInstrucciones.Size = New System.Drawing.Size(838, 449)
        Me.XtraTabCInstrucciones.TabIndex = 13
        Me.XtraTabCInstrucciones.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageExcel, Me.XtraTabPageOkTicket})
        '
        'XtraTabPageExcel
        '
        Me.XtraTabPageExcel.Controls.Add(Me.Label52)
        Me.XtraTabPageExcel.Controls.Add(Me.Label51)
        Me.XtraTabPageExcel.Controls.Add(Me.Label50)
        Me.XtraTabPageExcel.Controls.Add(Me.Label49)
        Me.XtraTabPageExcel.Controls.Add(Me.Label48)
        Me.XtraTabPageExcel.Controls.Add(Me.Label47)
        Me.XtraTabPageExcel.Controls.Add(Me.Label46)
        Me.XtraTabPageExcel.Controls.Add(Me.Label1)
        Me.XtraTabPageExcel.Controls.Add(Me.Label15)
        Me.XtraTabPageExcel.Controls.Add(Me.Label2)
        Me.XtraTabPageExcel.Controls.Add(Me.Label12)
        Me.XtraTabPageExcel.Controls.Add(Me.Label3)
        Me.XtraTabPageExcel.Controls.Add(Me.Label11)
        Me.XtraTabPageExcel.Controls.Add(Me.Label4)
        Me.XtraTabPageExcel.Controls.Add(Me.Label10)
        Me.XtraTabPageExcel.Controls.Add(Me.Label5)
        Me.XtraTabPageExcel.Controls.Add(Me.Label9)
        Me.XtraTabPageExcel.Controls.Add(Me.Label7)
        Me.XtraTabPageExcel.Controls.Add(Me.Label8)
        Me.XtraTabPageExcel.Controls.Add(Me.Label6)
        Me.XtraTabPageExcel.Name = "XtraTabPageExcel"
        Me.XtraTabPageExcel.Size = New System.Drawing.Size(836, 424)
        Me.XtraTabPageExcel.Text = "Importación desde Excel"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(165, 405)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(651, 13)
        Me.Label52.TabIndex = 19
        Me.Label52.Text = "3º   CIF       En realidad el campo CIF puede incluir el nif, el teléfono, la web, " & _
            "el fax, el nombre,... es para buscar un tercero existente!"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(165, 392)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(695, 13)
        Me.Label51.TabIndex = 18
        Me.Label51.Text = "2º   CLI_CODCLI  //  PRO_CODPRO       creamos o actualizamos el tercero.  Sólo s" & _
            "e usarán los campos CLI_  y PRO_ para crearlo o actualizarlo  "
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(165, 379)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(666, 13)
        Me.Label50.TabIndex = 17
        Me.Label50.Text = "1º   CAB_CODCLI  //  CAB_CODPRO      damos por hecho que el cliente o prov" & _
            "eedor debe existir. Usar esta opción con terceros genéricos"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(12, 379)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(148, 13)
        Me.Label49.TabIndex = 16
        Me.Label49.Text = "Prioridad al buscar al tercero:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(345, 271)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(195, 13)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "LNF_ para campos numéricos decimales"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(344, 235)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(203, 13)
        Me.Label47.TabIndex = 14
        Me.Label47.Text = "CABF_ para campos numéricos decimales"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(12, 341)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(685, 13)
        Me.Label46.TabIndex = 13
        Me.Label46.Text = "En vez de FECHA_PAGO, podemos usar F_PAGO para que el cobro o pago use la función " & _
            "NAX que incluye los centros de coste de la cabecera"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Este módulo le permite la importación  rápida de documentos desde Excel."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 326)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(725, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "En el caso de las facturas, puede registrar también el cobro/pago de la facturas m" & _
            "ediante el campo: FECHA_PAGO, tanto en compras como en ventas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(411, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Si el cliente o proveedor no existe también puede ser creado durante la importació" & _
            "n."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 299)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(403, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Si hay varias líneas deben ir consecutivas con el mismo CIF, FECHA y REFERENCIA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(615, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Existen una serie de campos obligatorios que nos permitirán procesar los document" & _
            "os adecuadamente con unos datos mínimos."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(12, 255)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(792, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Para añadir campos de las líneas del documento, usamos el prefijo LIN, por ejempl" & _
            "o: LIN_CodArt, LIN_DescLin, LIN_Unidades, LIN_Precio, LIN_Desc1, LIN_CtaConL"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(732, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "En documentos de COMPRA:    TIPO, CIF, FECHA, REFERENCIA, IMPORTE         " & _
            "(el IMPORTE sólo es obligatorio si no indicamos el detalle de las líneas)."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Green
        Me.Label10.Location = New System.Drawing.Point(165, 186)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(557, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Para añadir campos de la ficha del cliente, usamos el prefijo CLI_, por ejemplo: " & _
            "   CLI_NomCli, CLI_DirCli, CLI_TelCli"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(165, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(386, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "El tipo puede ser:  OC, PC, AC, FC para ofertas, pedidos, albaranes o facturas"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(165, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(611, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Para añadir campos de la ficha del proveedor, usamos el prefijo PRO_, por ejempl" & _
            "o:    PRO_NomPro, PRO_DirPro, PRO_TelPro"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.Location = New System.Drawing.Point(12, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(663, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "En documentos de VENTA:        TIPO, CIF, FECHA, IMPORTE         (el IMPORTE sól" & _
            "o es obligatorio si no indicamos el detalle de las líneas)."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(550, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Para añadir campos de la cabecera del documento, usamos el prefijo CAB, por ejemp" & _
            "lo: CAB_Serie, CAB_NumDoc"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(165, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(382, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "El tipo puede ser:  OV, PV, AV, FV para ofertas, pedidos, albaranes o facturas"
        '
        'XtraTabPageOkTicket
        '
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label43)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label44)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label45)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label42)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label41)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label38)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label39)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label40)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label35)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label36)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label37)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label32)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label33)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label34)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label29)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label30)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label31)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label28)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label27)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label26)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label25)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label24)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label23)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label22)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label21)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label20)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label19)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label18)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label17)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label16)
        Me.XtraTabPageOkTicket.Controls.Add(Me.Label13)
        Me.XtraTabPageOkTicket.Name = "XtraTabPageOkTicket"
        Me.XtraTabPageOkTicket.Size = New System.Drawing.Size(836, 424)
        Me.XtraTabPageOkTicket.Text = "Importación desde OkTicket"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(406, 262)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 13)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "PARAM1"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(219, 262)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 13)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "OkTicket_ParamArticulo"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(74, 262)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(123, 13)
        Me.Label45.TabIndex = 29
        Me.Label45.Text = "· Parametrizable artículo"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(468, 245)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(197, 13)
        Me.Label42.TabIndex = 28
        Me.Label42.Text = "(4 primeras cifras de las observaciones)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(468, 228)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(197, 13)
        Me.Label41.TabIndex = 27
        Me.Label41.Text = "(4 primeras cifras de las observaciones)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(406, 245)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 13)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "9404"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(219, 245)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(118, 13)
        Me.Label39.TabIndex = 25
        Me.Label39.Text = "OkTicket_BancoTarjeta"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(74, 245)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(79, 13)
        Me.Label40.TabIndex = 24
        Me.Label40.Text = "· Banco tarjeta"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(407, 228)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 13)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "9404"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(220, 228)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(131, 13)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "OkTicket_DocPagoTarjeta"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(75, 228)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 13)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "· Doc.pago tarjeta"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(406, 211)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "0"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(219, 211)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(122, 13)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "OkTicket_BancoEfectivo"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(74, 211)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 13)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "· Banco efectivo"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(406, 194)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "E"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(219, 194)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(135, 13)
        Me.Label30.TabIndex = 16
        Me.Label30.Text = "OkTicket_DocPagoEfectivo"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(74, 194)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(102, 13)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "· Doc.pago efectivo"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(406, 177)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(14, 13)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "C"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(219, 177)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 13)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "OkTicket_FormaPago"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(406, 160)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(219, 160)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "OkTicket_AcreedorGenerico"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(373, 130)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(113, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "VALOR POR DEFECTO"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(219, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 13)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "PARAMETRO"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(74, 130)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "CAMPO"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(24, 325)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(442, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Donde 'empresa' es el nombre de la empresa reemplazando los espacios por guiones b" & _
            "ajos."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(24, 303)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(582, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "En caso de que cada empresa tenga unos valores distintos, podemos indicar los pará" & _
            "metros como 'Parametro_empresa'."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(74, 177)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "· Forma de pago"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(74, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "· Acreedor genérico"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(24, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(432, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Para la importación  se usan la siguiente configuración en el archivo  StrOCR.Exe." & _
            "Config:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(384, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Se importa:   El documento como factura de compra + el pago correspondiente"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(427, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Este módulo le permite la importación  rápida de tickets del CSV generado por Ok " & _
            "Ticket."
        '
        'TabPageImportacion
        '
        Me.TabPageImportacion.Controls.Add(Me.PBC)
        Me.TabPageImportacion.Controls.Add(Me.ChWordWrap)
        Me.TabPageImportacion.Controls.Add(Me.BProcesar)
        Me.TabPageImportacion.Controls.Add(Me.TDatos)
        Me.TabPageImportacion.Controls.Add(Me.BImportarCSV)
        Me.TabPageImportacion.Controls.Add(Me.ChOkTicket)
        Me.TabPageImportacion.Controls.Add(Me.Label14)
        Me.TabPageImportacion.Controls.Add(Me.TCabecera)
        Me.TabPageImportacion.Controls.Add(Me.LCabecera)
        Me.TabPageImportacion.Location = New System.Drawing.Point(4, 22)
        Me.TabPageImportacion.Name = "TabPageImportacion"
        Me.TabPageImportacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageImportacion.Size = New System.Drawing.Size(848, 459)
        Me.TabPageImportacion.TabIndex = 1
        Me.TabPageImportacion.Text = "Proceso de importación"
        Me.TabPageImportacion.UseVisualStyleBackColor = True
        '
        'ChWordWrap
        '
        Me.ChWordWrap.AutoSize = True
        Me.ChWordWrap.Location = New System.Drawing.Point(258, 60)
        Me.ChWordWrap.Name = "ChWordWrap"
        Me.ChWordWrap.Size = New System.Drawing.Size(97, 17)
        Me.ChWordWrap.TabIndex = 10
        Me.ChWordWrap.Text = "Ajuste de línea"
        Me.ChWordWrap.UseVisualStyleBackColor = True
        '
        'BProcesar
        '
        Me.BProcesar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BProcesar.ImageOptions.SvgImage = My.Resources.Resources.parameters
        Me.BProcesar.Location = New System.Drawing.Point(20, 411)
        Me.BProcesar.Name = "BProcesar"
        Me.BProcesar.Size = New System.Drawing.Size(129, 42)
        Me.BProcesar.TabIndex = 9
        Me.BProcesar.Text = "Procesar"
        '
        'TDatos
        '
        Me.TDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDatos.Location = New System.Drawing.Point(20, 80)
        Me.TDatos.Name = "TDatos"
        Me.TDatos.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TDatos.Properties.WordWrap = False
        Me.TDatos.Size = New System.Drawing.Size(809, 325)
        Me.TDatos.TabIndex = 8
        '
        'BImportarCSV
        '
        Me.BImportarCSV.Location = New System.Drawing.Point(643, 6)
        Me.BImportarCSV.Name = "BImportarCSV"
        Me.BImportarCSV.Size = New System.Drawing.Size(105, 23)
        Me.BImportarCSV.TabIndex = 7
        Me.BImportarCSV.Text = "Importar CSV"
        Me.BImportarCSV.UseVisualStyleBackColor = True
        Me.BImportarCSV.Visible = False
        '
        'ChOkTicket
        '
        Me.ChOkTicket.AutoSize = True
        Me.ChOkTicket.Location = New System.Drawing.Point(567, 9)
        Me.ChOkTicket.Name = "ChOkTicket"
        Me.ChOkTicket.Size = New System.Drawing.Size(70, 17)
        Me.ChOkTicket.TabIndex = 6
        Me.ChOkTicket.Text = "OkTicket"
        Me.ChOkTicket.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(194, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Datos  (Pegue aquí los datos del Excel)"
        '
        'TCabecera
        '
        Me.TCabecera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCabecera.Location = New System.Drawing.Point(20, 32)
        Me.TCabecera.Name = "TCabecera"
        Me.TCabecera.Size = New System.Drawing.Size(809, 20)
        Me.TCabecera.TabIndex = 1
        '
        'LCabecera
        '
        Me.LCabecera.AutoSize = True
        Me.LCabecera.Location = New System.Drawing.Point(17, 13)
        Me.LCabecera.Name = "LCabecera"
        Me.LCabecera.Size = New System.Drawing.Size(382, 13)
        Me.LCabecera.TabIndex = 0
        Me.LCabecera.Text = "Cabecera (puede omitir indicarla si la pega como primera fila de la lista de datos" & _
            ")"
        '
        'TabPageLog
        '
        Me.TabPageLog.Controls.Add(Me.BAbrirDoc)
        Me.TabPageLog.Controls.Add(Me.BBorrarLog)
        Me.TabPageLog.Controls.Add(Me.BCopiarLog)
        Me.TabPageLog.Controls.Add(Me.LvLog)
        Me.TabPageLog.Location = New System.Drawing.Point(4, 22)
        Me.TabPageLog.Name = "TabPageLog"
        Me.TabPageLog.Size = New System.Drawing.Size(848, 459)
        Me.TabPageLog.TabIndex = 2
        Me.TabPageLog.Text = "Log"
        Me.TabPageLog.UseVisualStyleBackColor = True
        '
        'BAbrirDoc
        '
        Me.BAbrirDoc.ImageOptions.SvgImage = My.Resources.Resources.imageload
        Me.BAbrirDoc.Location = New System.Drawing.Point(351, 6)
        Me.BAbrirDoc.Name = "BAbrirDoc"
        Me.BAbrirDoc.Size = New System.Drawing.Size(143, 46)
        Me.BAbrirDoc.TabIndex = 6
        Me.BAbrirDoc.Text = "Abrir documento"
        '
        'BBorrarLog
        '
        Me.BBorrarLog.ImageOptions.SvgImage = My.Resources.Resources.cleartablestyle
        Me.BBorrarLog.Location = New System.Drawing.Point(142, 6)
        Me.BBorrarLog.Name = "BBorrarLog"
        Me.BBorrarLog.Size = New System.Drawing.Size(109, 46)
        Me.BBorrarLog.TabIndex = 5
        Me.BBorrarLog.Text = "Borrar log"
        '
        'BCopiarLog
        '
        Me.BCopiarLog.ImageOptions.SvgImage = My.Resources.Resources.copy
        Me.BCopiarLog.Location = New System.Drawing.Point(15, 6)
        Me.BCopiarLog.Name = "BCopiarLog"
        Me.BCopiarLog.Size = New System.Drawing.Size(109, 46)
        Me.BCopiarLog.TabIndex = 4
        Me.BCopiarLog.Text = "Copiar log"
        '
        'LvLog
        '
        Me.LvLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColFechaImp, Me.ColTipo, Me.ColCodigo, Me.ColNombre, Me.ColFecha, Me.ColReferencia, Me.ColSerie, Me.ColNumero, Me.ColImporte, Me.ColAsiento, Me.ColFechaPago, Me.ColAsientoPago, Me.ColObservacion, Me.ColIdA3})
        Me.LvLog.FullRowSelect = True
        Me.LvLog.GridLines = True
        Me.LvLog.HideSelection = False
        Me.LvLog.Location = New System.Drawing.Point(3, 58)
        Me.LvLog.Name = "LvLog"
        Me.LvLog.Size = New System.Drawing.Size(842, 398)
        Me.LvLog.TabIndex = 0
        Me.LvLog.UseCompatibleStateImageBehavior = False
        Me.LvLog.View = System.Windows.Forms.View.Details
        '
        'ColFechaImp
        '
        Me.ColFechaImp.Text = "Fecha importación"
        Me.ColFechaImp.Width = 105
        '
        'ColTipo
        '
        Me.ColTipo.Text = "Tipo"
        Me.ColTipo.Width = 38
        '
        'ColCodigo
        '
        Me.ColCodigo.Text = "Código"
        '
        'ColNombre
        '
        Me.ColNombre.Text = "Nombre"
        Me.ColNombre.Width = 80
        '
        'ColFecha
        '
        Me.ColFecha.Text = "Fecha"
        '
        'ColReferencia
        '
        Me.ColReferencia.Text = "Referencia"
        Me.ColReferencia.Width = 80
        '
        'ColSerie
        '
        Me.ColSerie.Text = "Serie"
        Me.ColSerie.Width = 40
        '
        'ColNumero
        '
        Me.ColNumero.Text = "Número"
        '
        'ColImporte
        '
        Me.ColImporte.Text = "Importe"
        Me.ColImporte.Width = 75
        '
        'ColAsiento
        '
        Me.ColAsiento.Text = "Asiento"
        '
        'ColFechaPago
        '
        Me.ColFechaPago.Text = "Fecha Pago"
        Me.ColFechaPago.Width = 75
        '
        'ColAsientoPago
        '
        Me.ColAsientoPago.Text = "Asiento pago"
        Me.ColAsientoPago.Width = 75
        '
        'ColObservacion
        '
        Me.ColObservacion.Text = "Observación importación"
        Me.ColObservacion.Width = 300
        '
        'ColIdA3
        '
        Me.ColIdA3.Text = "IdA3"
        '
        'TabPageErrores
        '
        Me.TabPageErrores.Controls.Add(Me.ListBoxError)
        Me.TabPageErrores.Location = New System.Drawing.Point(4, 22)
        Me.TabPageErrores.Name = "TabPageErrores"
        Me.TabPageErrores.Size = New System.Drawing.Size(848, 459)
        Me.TabPageErrores.TabIndex = 3
        Me.TabPageErrores.Text = "Errores"
        Me.TabPageErrores.UseVisualStyleBackColor = True
        '
        'ListBoxError
        '
        Me.ListBoxError.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxError.HorizontalScrollbar = True
        Me.ListBoxError.Location = New System.Drawing.Point(3, 3)
        Me.ListBoxError.Name = "ListBoxError"
        Me.ListBoxError.Size = New System.Drawing.Size(842, 453)
        Me.ListBoxError.TabIndex = 0
        '
        'PBC
        '
        Me.PBC.Location = New System.Drawing.Point(518, 426)
        Me.PBC.Name = "PBC"
        Me.PBC.Size = New System.Drawing.Size(311, 18)
        Me.PBC.TabIndex = 11
        Me.PBC.Visible = False
        '
        'FImportarDocsExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 509)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FImportarDocsExcel"
        Me.Text = "Importar documentos desde Excel"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageInfo.ResumeLayout(False)
        CType(Me.XtraTabCInstrucciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabCInstrucciones.ResumeLayout(False)
        Me.XtraTabPageExcel.ResumeLayout(False)
        Me.XtraTabPageExcel.PerformLayout()
        Me.XtraTabPageOkTicket.ResumeLayout(False)
        Me.XtraTabPageOkTicket.PerformLayout()
        Me.TabPageImportacion.ResumeLayout(False)
        Me.TabPageImportacion.PerformLayout()
        CType(Me.TDatos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageLog.ResumeLayout(False)
        Me.TabPageErrores.ResumeLayout(False)
        CType(Me.ListBoxError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabPageImportacion As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPageLog As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TCabecera As System.Windows.Forms.TextBox
    Friend WithEvents LCabecera As System.Windows.Forms.Label
    Friend WithEvents LvLog As System.Windows.Forms.ListView
    Friend WithEvents ColFechaImp As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColTipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColNombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColReferencia As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColNumero As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColImporte As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColAsiento As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColFechaPago As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColAsientoPago As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColObservacion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColFecha As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColIdA3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChOkTicket As System.Windows.Forms.CheckBox
    Friend WithEvents BImportarCSV As System.Windows.Forms.Button
    Friend WithEvents XtraTabCInstrucciones As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageExcel As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageOkTicket As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents BProcesar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TDatos As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BCopiarLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBorrarLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAbrirDoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChWordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TabPageErrores As System.Windows.Forms.TabPage
    Friend WithEvents ListBoxError As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents PBC As DevExpress.XtraEditors.ProgressBarControl
End Class

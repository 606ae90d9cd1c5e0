Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOpDividirElemento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BImprimir As System.Windows.Forms.Button
    Friend WithEvents GrAgrupacion As System.Windows.Forms.GroupBox
    Public WithEvents LAgrupacion As System.Windows.Forms.Label
    Friend WithEvents TClienteTte As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LClienteTte As System.Windows.Forms.Label
    Public WithEvents BClienteTte As System.Windows.Forms.Button
    Friend WithEvents GrTransporte As System.Windows.Forms.GroupBox
    Public WithEvents BLeerIds As System.Windows.Forms.Button
    Friend WithEvents ChRepetirEtiquetaOriginal As System.Windows.Forms.CheckBox
    Friend WithEvents ChFormatoEtiOri As System.Windows.Forms.CheckBox
    Friend WithEvents SL_MotivoDevolucion As DorraLor.StrSearchLookupEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LUdsIni As System.Windows.Forms.Label
    Friend WithEvents LBrutoIni As System.Windows.Forms.Label
    Friend WithEvents LTaraIni As System.Windows.Forms.Label
    Friend WithEvents PanelInferior As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LProcesando As Label
    Friend WithEvents SplitCVisor As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Visor1 As CalriRia.StrVisor
    Friend WithEvents LInfoCom As Label
    Friend WithEvents BGrabar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GrEtiqueta As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StrEtiquetado1 As CalriRia.StrEtiquetado
    Friend WithEvents ChMantenerSSCC As CheckBox
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label8 As Label
    Friend WithEvents LPesoNetoNuevoReg As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LPesoNetoRegOrigen As Label

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOpDividirElemento))
        Me.FrNuevosDatos = New System.Windows.Forms.GroupBox()
        Me.SL_MotivoDevolucion = New DorraLor.StrSearchLookupEdit()
        Me.LArtDestino = New System.Windows.Forms.Label()
        Me.CoArtDestino = New System.Windows.Forms.ComboBox()
        Me.BArtDestino = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CoUbicacion = New System.Windows.Forms.ComboBox()
        Me.BUbicacion = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChFormatoEtiOri = New System.Windows.Forms.CheckBox()
        Me.FrDatosOrigen = New System.Windows.Forms.GroupBox()
        Me.LBrutoIni = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LTaraIni = New System.Windows.Forms.Label()
        Me.LUdsIni = New System.Windows.Forms.Label()
        Me.LArtOrigen = New System.Windows.Forms.Label()
        Me.CoArtOrigen = New System.Windows.Forms.ComboBox()
        Me.BArtOrigen = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LPesoNetoInicial = New System.Windows.Forms.Label()
        Me.LNombreArticulo = New System.Windows.Forms.Label()
        Me.LCodArticulo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lid = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ChMantenerFamilia = New System.Windows.Forms.CheckBox()
        Me.LFamilia = New System.Windows.Forms.Label()
        Me.ChPreguntarUbicacion = New System.Windows.Forms.CheckBox()
        Me.ChPreguntarArticuloFinal = New System.Windows.Forms.CheckBox()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LPesoNetoNuevoReg = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LPesoNetoRegOrigen = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.BDeshacerDivision = New System.Windows.Forms.Button()
        Me.BRepetirEti = New System.Windows.Forms.Button()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ChMantenerSSCC = New System.Windows.Forms.CheckBox()
        Me.ChRepetirEtiquetaOriginal = New System.Windows.Forms.CheckBox()
        Me.ChPreguntarTara = New System.Windows.Forms.CheckBox()
        Me.ChFijarArticuloInicial = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.GrAgrupacion = New System.Windows.Forms.GroupBox()
        Me.BLeerIds = New System.Windows.Forms.Button()
        Me.GrTransporte = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BClienteTte = New System.Windows.Forms.Button()
        Me.TClienteTte = New System.Windows.Forms.TextBox()
        Me.LClienteTte = New System.Windows.Forms.Label()
        Me.LAgrupacion = New System.Windows.Forms.Label()
        Me.PanelInferior = New DevExpress.XtraEditors.PanelControl()
        Me.LProcesando = New System.Windows.Forms.Label()
        Me.SplitCVisor = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Visor1 = New CalriRia.StrVisor()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.BGrabar = New DevExpress.XtraEditors.SimpleButton()
        Me.GrEtiqueta = New DevExpress.XtraEditors.GroupControl()
        Me.StrEtiquetado1 = New CalriRia.StrEtiquetado()
        Me.FrNuevosDatos.SuspendLayout()
        Me.FrDatosOrigen.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.GrAgrupacion.SuspendLayout()
        Me.GrTransporte.SuspendLayout()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVisor.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVisor.Panel1.SuspendLayout()
        CType(Me.SplitCVisor.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVisor.Panel2.SuspendLayout()
        Me.SplitCVisor.SuspendLayout()
        CType(Me.GrEtiqueta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrEtiqueta.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrNuevosDatos
        '
        Me.FrNuevosDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrNuevosDatos.BackColor = System.Drawing.SystemColors.Control
        Me.FrNuevosDatos.Controls.Add(Me.SL_MotivoDevolucion)
        Me.FrNuevosDatos.Controls.Add(Me.LArtDestino)
        Me.FrNuevosDatos.Controls.Add(Me.CoArtDestino)
        Me.FrNuevosDatos.Controls.Add(Me.BArtDestino)
        Me.FrNuevosDatos.Controls.Add(Me.Label6)
        Me.FrNuevosDatos.Controls.Add(Me.CoUbicacion)
        Me.FrNuevosDatos.Controls.Add(Me.BUbicacion)
        Me.FrNuevosDatos.Controls.Add(Me.Label2)
        Me.FrNuevosDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrNuevosDatos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrNuevosDatos.Location = New System.Drawing.Point(5, 126)
        Me.FrNuevosDatos.Name = "FrNuevosDatos"
        Me.FrNuevosDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrNuevosDatos.Size = New System.Drawing.Size(983, 127)
        Me.FrNuevosDatos.TabIndex = 21
        Me.FrNuevosDatos.TabStop = False
        Me.FrNuevosDatos.Text = "DATOS DE LA MERCANCIA QUE CAMBIA DE UBICACION"
        '
        'SL_MotivoDevolucion
        '
        Me.SL_MotivoDevolucion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_MotivoDevolucion.AnchoTitulo = 0
        Me.SL_MotivoDevolucion.BackColor = System.Drawing.Color.Transparent
        Me.SL_MotivoDevolucion.campoCodigo = Nothing
        Me.SL_MotivoDevolucion.campoId = Nothing
        Me.SL_MotivoDevolucion.campoNombre = Nothing
        Me.SL_MotivoDevolucion.db = Nothing
        Me.SL_MotivoDevolucion.dt = Nothing
        Me.SL_MotivoDevolucion.EditValue = ""
        Me.SL_MotivoDevolucion.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.SL_MotivoDevolucion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_MotivoDevolucion.instruccionSql = Nothing
        Me.SL_MotivoDevolucion.Location = New System.Drawing.Point(15, 86)
        Me.SL_MotivoDevolucion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SL_MotivoDevolucion.Name = "SL_MotivoDevolucion"
        Me.SL_MotivoDevolucion.Size = New System.Drawing.Size(951, 20)
        Me.SL_MotivoDevolucion.TabIndex = 258
        Me.SL_MotivoDevolucion.Tag = ""
        Me.SL_MotivoDevolucion.Titulo = "Motivo"
        Me.SL_MotivoDevolucion.ValorCodigo = ""
        Me.SL_MotivoDevolucion.ValorId = 0
        '
        'LArtDestino
        '
        Me.LArtDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArtDestino.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LArtDestino.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArtDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArtDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LArtDestino.Location = New System.Drawing.Point(316, 49)
        Me.LArtDestino.Name = "LArtDestino"
        Me.LArtDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArtDestino.Size = New System.Drawing.Size(652, 30)
        Me.LArtDestino.TabIndex = 31
        '
        'CoArtDestino
        '
        Me.CoArtDestino.BackColor = System.Drawing.SystemColors.Window
        Me.CoArtDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoArtDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoArtDestino.Location = New System.Drawing.Point(128, 51)
        Me.CoArtDestino.Name = "CoArtDestino"
        Me.CoArtDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoArtDestino.Size = New System.Drawing.Size(107, 21)
        Me.CoArtDestino.TabIndex = 30
        Me.CoArtDestino.TabStop = False
        '
        'BArtDestino
        '
        Me.BArtDestino.BackColor = System.Drawing.SystemColors.Control
        Me.BArtDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArtDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArtDestino.Location = New System.Drawing.Point(241, 48)
        Me.BArtDestino.Name = "BArtDestino"
        Me.BArtDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArtDestino.Size = New System.Drawing.Size(69, 31)
        Me.BArtDestino.TabIndex = 29
        Me.BArtDestino.TabStop = False
        Me.BArtDestino.Text = "..."
        Me.BArtDestino.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Artículo final"
        '
        'CoUbicacion
        '
        Me.CoUbicacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoUbicacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoUbicacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUbicacion.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoUbicacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUbicacion.Location = New System.Drawing.Point(128, 17)
        Me.CoUbicacion.Name = "CoUbicacion"
        Me.CoUbicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUbicacion.Size = New System.Drawing.Size(785, 24)
        Me.CoUbicacion.TabIndex = 27
        '
        'BUbicacion
        '
        Me.BUbicacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BUbicacion.BackColor = System.Drawing.SystemColors.Control
        Me.BUbicacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUbicacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUbicacion.Location = New System.Drawing.Point(919, 12)
        Me.BUbicacion.Name = "BUbicacion"
        Me.BUbicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUbicacion.Size = New System.Drawing.Size(49, 34)
        Me.BUbicacion.TabIndex = 26
        Me.BUbicacion.Text = "..."
        Me.BUbicacion.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Ubicación final"
        '
        'ChFormatoEtiOri
        '
        Me.ChFormatoEtiOri.AutoSize = True
        Me.ChFormatoEtiOri.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChFormatoEtiOri.Location = New System.Drawing.Point(8, 84)
        Me.ChFormatoEtiOri.Name = "ChFormatoEtiOri"
        Me.ChFormatoEtiOri.Size = New System.Drawing.Size(267, 21)
        Me.ChFormatoEtiOri.TabIndex = 48
        Me.ChFormatoEtiOri.TabStop = False
        Me.ChFormatoEtiOri.Text = "Prevalece el formato de la etiq. origen"
        Me.ChFormatoEtiOri.UseVisualStyleBackColor = True
        Me.ChFormatoEtiOri.Visible = False
        '
        'FrDatosOrigen
        '
        Me.FrDatosOrigen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrDatosOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.FrDatosOrigen.Controls.Add(Me.LBrutoIni)
        Me.FrDatosOrigen.Controls.Add(Me.Label12)
        Me.FrDatosOrigen.Controls.Add(Me.LTaraIni)
        Me.FrDatosOrigen.Controls.Add(Me.LUdsIni)
        Me.FrDatosOrigen.Controls.Add(Me.LArtOrigen)
        Me.FrDatosOrigen.Controls.Add(Me.CoArtOrigen)
        Me.FrDatosOrigen.Controls.Add(Me.BArtOrigen)
        Me.FrDatosOrigen.Controls.Add(Me.Label11)
        Me.FrDatosOrigen.Controls.Add(Me.TId)
        Me.FrDatosOrigen.Controls.Add(Me.Label3)
        Me.FrDatosOrigen.Controls.Add(Me.LPesoNetoInicial)
        Me.FrDatosOrigen.Controls.Add(Me.LNombreArticulo)
        Me.FrDatosOrigen.Controls.Add(Me.LCodArticulo)
        Me.FrDatosOrigen.Controls.Add(Me.Label1)
        Me.FrDatosOrigen.Controls.Add(Me.Lid)
        Me.FrDatosOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrDatosOrigen.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrDatosOrigen.Location = New System.Drawing.Point(5, 9)
        Me.FrDatosOrigen.Name = "FrDatosOrigen"
        Me.FrDatosOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDatosOrigen.Size = New System.Drawing.Size(775, 111)
        Me.FrDatosOrigen.TabIndex = 20
        Me.FrDatosOrigen.TabStop = False
        Me.FrDatosOrigen.Text = "DATOS DE LA PESADA ORIGEN"
        '
        'LBrutoIni
        '
        Me.LBrutoIni.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LBrutoIni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBrutoIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBrutoIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBrutoIni.ForeColor = System.Drawing.Color.Maroon
        Me.LBrutoIni.Location = New System.Drawing.Point(565, 27)
        Me.LBrutoIni.Name = "LBrutoIni"
        Me.LBrutoIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBrutoIni.Size = New System.Drawing.Size(77, 23)
        Me.LBrutoIni.TabIndex = 55
        Me.LBrutoIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(661, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(33, 19)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "uds"
        '
        'LTaraIni
        '
        Me.LTaraIni.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LTaraIni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTaraIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTaraIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTaraIni.ForeColor = System.Drawing.Color.Maroon
        Me.LTaraIni.Location = New System.Drawing.Point(565, 9)
        Me.LTaraIni.Name = "LTaraIni"
        Me.LTaraIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTaraIni.Size = New System.Drawing.Size(77, 18)
        Me.LTaraIni.TabIndex = 38
        Me.LTaraIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LUdsIni
        '
        Me.LUdsIni.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LUdsIni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUdsIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdsIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUdsIni.ForeColor = System.Drawing.Color.Maroon
        Me.LUdsIni.Location = New System.Drawing.Point(700, 9)
        Me.LUdsIni.Name = "LUdsIni"
        Me.LUdsIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUdsIni.Size = New System.Drawing.Size(60, 36)
        Me.LUdsIni.TabIndex = 36
        Me.LUdsIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LArtOrigen
        '
        Me.LArtOrigen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArtOrigen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LArtOrigen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArtOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArtOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LArtOrigen.Location = New System.Drawing.Point(316, 82)
        Me.LArtOrigen.Name = "LArtOrigen"
        Me.LArtOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArtOrigen.Size = New System.Drawing.Size(444, 21)
        Me.LArtOrigen.TabIndex = 35
        '
        'CoArtOrigen
        '
        Me.CoArtOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.CoArtOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoArtOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoArtOrigen.Location = New System.Drawing.Point(128, 84)
        Me.CoArtOrigen.Name = "CoArtOrigen"
        Me.CoArtOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoArtOrigen.Size = New System.Drawing.Size(107, 21)
        Me.CoArtOrigen.TabIndex = 34
        Me.CoArtOrigen.TabStop = False
        '
        'BArtOrigen
        '
        Me.BArtOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BArtOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArtOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArtOrigen.Location = New System.Drawing.Point(241, 76)
        Me.BArtOrigen.Name = "BArtOrigen"
        Me.BArtOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArtOrigen.Size = New System.Drawing.Size(69, 30)
        Me.BArtOrigen.TabIndex = 33
        Me.BArtOrigen.TabStop = False
        Me.BArtOrigen.Text = "..."
        Me.BArtOrigen.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Artículo origen"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(92, 20)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(206, 27)
        Me.TId.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(356, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 33)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "PESO NETO"
        '
        'LPesoNetoInicial
        '
        Me.LPesoNetoInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPesoNetoInicial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNetoInicial.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNetoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNetoInicial.ForeColor = System.Drawing.Color.Maroon
        Me.LPesoNetoInicial.Location = New System.Drawing.Point(411, 12)
        Me.LPesoNetoInicial.Name = "LPesoNetoInicial"
        Me.LPesoNetoInicial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNetoInicial.Size = New System.Drawing.Size(148, 36)
        Me.LPesoNetoInicial.TabIndex = 11
        Me.LPesoNetoInicial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LNombreArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreArticulo.Location = New System.Drawing.Point(196, 52)
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreArticulo.Size = New System.Drawing.Size(564, 21)
        Me.LNombreArticulo.TabIndex = 5
        '
        'LCodArticulo
        '
        Me.LCodArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCodArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodArticulo.Location = New System.Drawing.Point(92, 52)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodArticulo.Size = New System.Drawing.Size(104, 21)
        Me.LCodArticulo.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "ARTICULO"
        '
        'Lid
        '
        Me.Lid.BackColor = System.Drawing.SystemColors.Control
        Me.Lid.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lid.Location = New System.Drawing.Point(12, 24)
        Me.Lid.Name = "Lid"
        Me.Lid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lid.Size = New System.Drawing.Size(73, 21)
        Me.Lid.TabIndex = 1
        Me.Lid.Text = "F1- ID"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(854, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(146, 44)
        Me.BCerrar.TabIndex = 25
        Me.BCerrar.Text = "Cerrar pantalla"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(824, 18)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 26
        Me.PictureBox9.TabStop = False
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.Color.Transparent
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.Green
        Me.LInfo.Location = New System.Drawing.Point(4, 168)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(138, 48)
        Me.LInfo.TabIndex = 46
        Me.LInfo.Text = "Info.."
        '
        'ChMantenerFamilia
        '
        Me.ChMantenerFamilia.AutoSize = True
        Me.ChMantenerFamilia.Checked = True
        Me.ChMantenerFamilia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChMantenerFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChMantenerFamilia.Location = New System.Drawing.Point(25, 36)
        Me.ChMantenerFamilia.Name = "ChMantenerFamilia"
        Me.ChMantenerFamilia.Size = New System.Drawing.Size(521, 21)
        Me.ChMantenerFamilia.TabIndex = 47
        Me.ChMantenerFamilia.TabStop = False
        Me.ChMantenerFamilia.Text = "Fijar familia del artículos escaneado para filtrar artículos de cuarteo"
        Me.ChMantenerFamilia.UseVisualStyleBackColor = True
        '
        'LFamilia
        '
        Me.LFamilia.AutoSize = True
        Me.LFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.LFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFamilia.Location = New System.Drawing.Point(12, 31)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFamilia.Size = New System.Drawing.Size(23, 17)
        Me.LFamilia.TabIndex = 48
        Me.LFamilia.Text = "..."
        '
        'ChPreguntarUbicacion
        '
        Me.ChPreguntarUbicacion.AutoSize = True
        Me.ChPreguntarUbicacion.Checked = True
        Me.ChPreguntarUbicacion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPreguntarUbicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChPreguntarUbicacion.Location = New System.Drawing.Point(25, 117)
        Me.ChPreguntarUbicacion.Name = "ChPreguntarUbicacion"
        Me.ChPreguntarUbicacion.Size = New System.Drawing.Size(186, 21)
        Me.ChPreguntarUbicacion.TabIndex = 49
        Me.ChPreguntarUbicacion.TabStop = False
        Me.ChPreguntarUbicacion.Text = "Preguntar UBICACION"
        Me.ChPreguntarUbicacion.UseVisualStyleBackColor = True
        '
        'ChPreguntarArticuloFinal
        '
        Me.ChPreguntarArticuloFinal.AutoSize = True
        Me.ChPreguntarArticuloFinal.Checked = True
        Me.ChPreguntarArticuloFinal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPreguntarArticuloFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChPreguntarArticuloFinal.Location = New System.Drawing.Point(25, 144)
        Me.ChPreguntarArticuloFinal.Name = "ChPreguntarArticuloFinal"
        Me.ChPreguntarArticuloFinal.Size = New System.Drawing.Size(229, 21)
        Me.ChPreguntarArticuloFinal.TabIndex = 50
        Me.ChPreguntarArticuloFinal.TabStop = False
        Me.ChPreguntarArticuloFinal.Text = "Preguntar ARTICULO FINAL"
        Me.ChPreguntarArticuloFinal.UseVisualStyleBackColor = True
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 125)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(997, 292)
        Me.XtraTabControl1.TabIndex = 51
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.FrDatosOrigen)
        Me.XtraTabPage1.Controls.Add(Me.FrNuevosDatos)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(995, 267)
        Me.XtraTabPage1.Text = "DATOS"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.LPesoNetoNuevoReg)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.LPesoNetoRegOrigen)
        Me.GroupControl2.Location = New System.Drawing.Point(786, 12)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(200, 108)
        Me.GroupControl2.TabIndex = 22
        Me.GroupControl2.Text = "Pesos NETOS resultantes:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(53, 28)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "NUEVO registro"
        '
        'LPesoNetoNuevoReg
        '
        Me.LPesoNetoNuevoReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPesoNetoNuevoReg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNetoNuevoReg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNetoNuevoReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNetoNuevoReg.ForeColor = System.Drawing.Color.Maroon
        Me.LPesoNetoNuevoReg.Location = New System.Drawing.Point(64, 65)
        Me.LPesoNetoNuevoReg.Name = "LPesoNetoNuevoReg"
        Me.LPesoNetoNuevoReg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNetoNuevoReg.Size = New System.Drawing.Size(131, 36)
        Me.LPesoNetoNuevoReg.TabIndex = 15
        Me.LPesoNetoNuevoReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(53, 28)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Registro ORIGEN"
        '
        'LPesoNetoRegOrigen
        '
        Me.LPesoNetoRegOrigen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPesoNetoRegOrigen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNetoRegOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNetoRegOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNetoRegOrigen.ForeColor = System.Drawing.Color.Maroon
        Me.LPesoNetoRegOrigen.Location = New System.Drawing.Point(64, 26)
        Me.LPesoNetoRegOrigen.Name = "LPesoNetoRegOrigen"
        Me.LPesoNetoRegOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNetoRegOrigen.Size = New System.Drawing.Size(131, 36)
        Me.LPesoNetoRegOrigen.TabIndex = 13
        Me.LPesoNetoRegOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.BDeshacerDivision)
        Me.XtraTabPage2.Controls.Add(Me.BRepetirEti)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(995, 267)
        Me.XtraTabPage2.Text = "OPCIONES"
        '
        'BDeshacerDivision
        '
        Me.BDeshacerDivision.BackColor = System.Drawing.SystemColors.Control
        Me.BDeshacerDivision.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BDeshacerDivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BDeshacerDivision.Image = My.Resources.Imagenes.Anular_16
        Me.BDeshacerDivision.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BDeshacerDivision.Location = New System.Drawing.Point(598, 77)
        Me.BDeshacerDivision.Name = "BDeshacerDivision"
        Me.BDeshacerDivision.Size = New System.Drawing.Size(254, 44)
        Me.BDeshacerDivision.TabIndex = 53
        Me.BDeshacerDivision.Text = "Deshacer"
        Me.BDeshacerDivision.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BDeshacerDivision.UseVisualStyleBackColor = False
        '
        'BRepetirEti
        '
        Me.BRepetirEti.BackColor = System.Drawing.SystemColors.Control
        Me.BRepetirEti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BRepetirEti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRepetirEti.Image = My.Resources.Imagenes.Etiquetas
        Me.BRepetirEti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BRepetirEti.Location = New System.Drawing.Point(598, 14)
        Me.BRepetirEti.Name = "BRepetirEti"
        Me.BRepetirEti.Size = New System.Drawing.Size(254, 44)
        Me.BRepetirEti.TabIndex = 52
        Me.BRepetirEti.Text = "Repetir etiqueta"
        Me.BRepetirEti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRepetirEti.UseVisualStyleBackColor = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ChMantenerSSCC)
        Me.GroupControl1.Controls.Add(Me.ChRepetirEtiquetaOriginal)
        Me.GroupControl1.Controls.Add(Me.ChPreguntarTara)
        Me.GroupControl1.Controls.Add(Me.ChFijarArticuloInicial)
        Me.GroupControl1.Controls.Add(Me.ChPreguntarUbicacion)
        Me.GroupControl1.Controls.Add(Me.ChMantenerFamilia)
        Me.GroupControl1.Controls.Add(Me.ChPreguntarArticuloFinal)
        Me.GroupControl1.Location = New System.Drawing.Point(11, 14)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(562, 250)
        Me.GroupControl1.TabIndex = 51
        Me.GroupControl1.Text = "TRAS ESCANEAR UN ID"
        '
        'ChMantenerSSCC
        '
        Me.ChMantenerSSCC.AutoSize = True
        Me.ChMantenerSSCC.Enabled = False
        Me.ChMantenerSSCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChMantenerSSCC.Location = New System.Drawing.Point(25, 198)
        Me.ChMantenerSSCC.Name = "ChMantenerSSCC"
        Me.ChMantenerSSCC.Size = New System.Drawing.Size(309, 21)
        Me.ChMantenerSSCC.TabIndex = 54
        Me.ChMantenerSSCC.TabStop = False
        Me.ChMantenerSSCC.Text = "Mantener el SSCC en el nuevo registro"
        Me.ChMantenerSSCC.UseVisualStyleBackColor = True
        '
        'ChRepetirEtiquetaOriginal
        '
        Me.ChRepetirEtiquetaOriginal.AutoSize = True
        Me.ChRepetirEtiquetaOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChRepetirEtiquetaOriginal.Location = New System.Drawing.Point(25, 171)
        Me.ChRepetirEtiquetaOriginal.Name = "ChRepetirEtiquetaOriginal"
        Me.ChRepetirEtiquetaOriginal.Size = New System.Drawing.Size(308, 21)
        Me.ChRepetirEtiquetaOriginal.TabIndex = 53
        Me.ChRepetirEtiquetaOriginal.TabStop = False
        Me.ChRepetirEtiquetaOriginal.Text = "Repetir etiqueta de la pesada ORIGEN"
        Me.ChRepetirEtiquetaOriginal.UseVisualStyleBackColor = True
        '
        'ChPreguntarTara
        '
        Me.ChPreguntarTara.AutoSize = True
        Me.ChPreguntarTara.Checked = True
        Me.ChPreguntarTara.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPreguntarTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChPreguntarTara.Location = New System.Drawing.Point(25, 90)
        Me.ChPreguntarTara.Name = "ChPreguntarTara"
        Me.ChPreguntarTara.Size = New System.Drawing.Size(145, 21)
        Me.ChPreguntarTara.TabIndex = 52
        Me.ChPreguntarTara.TabStop = False
        Me.ChPreguntarTara.Text = "Preguntar TARA"
        Me.ChPreguntarTara.UseVisualStyleBackColor = True
        '
        'ChFijarArticuloInicial
        '
        Me.ChFijarArticuloInicial.AutoSize = True
        Me.ChFijarArticuloInicial.Checked = True
        Me.ChFijarArticuloInicial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChFijarArticuloInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChFijarArticuloInicial.Location = New System.Drawing.Point(25, 63)
        Me.ChFijarArticuloInicial.Name = "ChFijarArticuloInicial"
        Me.ChFijarArticuloInicial.Size = New System.Drawing.Size(529, 21)
        Me.ChFijarArticuloInicial.TabIndex = 51
        Me.ChFijarArticuloInicial.TabStop = False
        Me.ChFijarArticuloInicial.Text = "Fijar ARTICULO INICIAL con el primer artículo disponible de la familia"
        Me.ChFijarArticuloInicial.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(52, 17)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Familia"
        '
        'BImprimir
        '
        Me.BImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BImprimir.Image = My.Resources.Resources.Print_16x16
        Me.BImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BImprimir.Location = New System.Drawing.Point(7, 225)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.Size = New System.Drawing.Size(95, 44)
        Me.BImprimir.TabIndex = 53
        Me.BImprimir.TabStop = False
        Me.BImprimir.Text = "&Imprimir"
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BImprimir.UseVisualStyleBackColor = False
        Me.BImprimir.Visible = False
        '
        'GrAgrupacion
        '
        Me.GrAgrupacion.Controls.Add(Me.BLeerIds)
        Me.GrAgrupacion.Controls.Add(Me.GrTransporte)
        Me.GrAgrupacion.Controls.Add(Me.LAgrupacion)
        Me.GrAgrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrAgrupacion.Location = New System.Drawing.Point(101, 7)
        Me.GrAgrupacion.Name = "GrAgrupacion"
        Me.GrAgrupacion.Size = New System.Drawing.Size(352, 112)
        Me.GrAgrupacion.TabIndex = 54
        Me.GrAgrupacion.TabStop = False
        Me.GrAgrupacion.Text = "Agrupación (IdContainer)"
        '
        'BLeerIds
        '
        Me.BLeerIds.BackColor = System.Drawing.SystemColors.Control
        Me.BLeerIds.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLeerIds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLeerIds.Location = New System.Drawing.Point(277, 19)
        Me.BLeerIds.Name = "BLeerIds"
        Me.BLeerIds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLeerIds.Size = New System.Drawing.Size(69, 30)
        Me.BLeerIds.TabIndex = 57
        Me.BLeerIds.TabStop = False
        Me.BLeerIds.Text = "Leer IDs"
        Me.BLeerIds.UseVisualStyleBackColor = False
        '
        'GrTransporte
        '
        Me.GrTransporte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTransporte.Controls.Add(Me.Label10)
        Me.GrTransporte.Controls.Add(Me.BClienteTte)
        Me.GrTransporte.Controls.Add(Me.TClienteTte)
        Me.GrTransporte.Controls.Add(Me.LClienteTte)
        Me.GrTransporte.Location = New System.Drawing.Point(6, 47)
        Me.GrTransporte.Name = "GrTransporte"
        Me.GrTransporte.Size = New System.Drawing.Size(340, 60)
        Me.GrTransporte.TabIndex = 56
        Me.GrTransporte.TabStop = False
        Me.GrTransporte.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(78, 17)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "Transporte"
        '
        'BClienteTte
        '
        Me.BClienteTte.BackColor = System.Drawing.SystemColors.Control
        Me.BClienteTte.Cursor = System.Windows.Forms.Cursors.Default
        Me.BClienteTte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BClienteTte.Location = New System.Drawing.Point(196, 10)
        Me.BClienteTte.Name = "BClienteTte"
        Me.BClienteTte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BClienteTte.Size = New System.Drawing.Size(69, 30)
        Me.BClienteTte.TabIndex = 55
        Me.BClienteTte.TabStop = False
        Me.BClienteTte.Text = "..."
        Me.BClienteTte.UseVisualStyleBackColor = False
        '
        'TClienteTte
        '
        Me.TClienteTte.Location = New System.Drawing.Point(90, 14)
        Me.TClienteTte.Name = "TClienteTte"
        Me.TClienteTte.Size = New System.Drawing.Size(100, 23)
        Me.TClienteTte.TabIndex = 36
        '
        'LClienteTte
        '
        Me.LClienteTte.AutoSize = True
        Me.LClienteTte.BackColor = System.Drawing.SystemColors.Control
        Me.LClienteTte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LClienteTte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClienteTte.Location = New System.Drawing.Point(91, 40)
        Me.LClienteTte.Name = "LClienteTte"
        Me.LClienteTte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LClienteTte.Size = New System.Drawing.Size(20, 17)
        Me.LClienteTte.TabIndex = 54
        Me.LClienteTte.Text = "..."
        '
        'LAgrupacion
        '
        Me.LAgrupacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAgrupacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAgrupacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAgrupacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAgrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAgrupacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAgrupacion.Location = New System.Drawing.Point(6, 19)
        Me.LAgrupacion.Name = "LAgrupacion"
        Me.LAgrupacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAgrupacion.Size = New System.Drawing.Size(265, 30)
        Me.LAgrupacion.TabIndex = 32
        Me.LAgrupacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.LProcesando)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 700)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(1008, 29)
        Me.PanelInferior.TabIndex = 101
        '
        'LProcesando
        '
        Me.LProcesando.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LProcesando.AutoSize = True
        Me.LProcesando.ForeColor = System.Drawing.Color.Red
        Me.LProcesando.Location = New System.Drawing.Point(920, 7)
        Me.LProcesando.Name = "LProcesando"
        Me.LProcesando.Size = New System.Drawing.Size(76, 13)
        Me.LProcesando.TabIndex = 64
        Me.LProcesando.Text = "PROCESANDO"
        Me.LProcesando.Visible = False
        '
        'SplitCVisor
        '
        Me.SplitCVisor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitCVisor.IsSplitterFixed = True
        Me.SplitCVisor.Location = New System.Drawing.Point(0, 428)
        Me.SplitCVisor.Name = "SplitCVisor"
        '
        'SplitCVisor.Panel1
        '
        Me.SplitCVisor.Panel1.Controls.Add(Me.Visor1)
        Me.SplitCVisor.Panel1.Text = "Panel1"
        '
        'SplitCVisor.Panel2
        '
        Me.SplitCVisor.Panel2.Appearance.BackColor = System.Drawing.Color.Gray
        Me.SplitCVisor.Panel2.Appearance.Options.UseBackColor = True
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfoCom)
        Me.SplitCVisor.Panel2.Controls.Add(Me.BImprimir)
        Me.SplitCVisor.Panel2.Controls.Add(Me.BGrabar)
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfo)
        Me.SplitCVisor.Panel2.Text = "Panel2"
        Me.SplitCVisor.Size = New System.Drawing.Size(1008, 272)
        Me.SplitCVisor.SplitterPosition = 856
        Me.SplitCVisor.TabIndex = 102
        Me.SplitCVisor.Text = "SplitContainerControl2"
        '
        'Visor1
        '
        Me.Visor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Visor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Visor1.Location = New System.Drawing.Point(0, 0)
        Me.Visor1.Logistica = Nothing
        Me.Visor1.MinimumSize = New System.Drawing.Size(849, 272)
        Me.Visor1.Name = "Visor1"
        Me.Visor1.NumeroCajas = 1
        Me.Visor1.PesoBrutoVisor = 0D
        Me.Visor1.PesoManual = False
        Me.Visor1.Size = New System.Drawing.Size(856, 272)
        Me.Visor1.TabIndex = 61
        Me.Visor1.TipoCaja = ""
        Me.Visor1.TipoPalet = ""
        '
        'LInfoCom
        '
        Me.LInfoCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.BackColor = System.Drawing.Color.Transparent
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.Location = New System.Drawing.Point(-64, 7)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(19, 13)
        Me.LInfoCom.TabIndex = 62
        Me.LInfoCom.Text = "..."
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BGrabar.Appearance.Options.UseFont = True
        Me.BGrabar.ImageOptions.Image = CType(resources.GetObject("BGrabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BGrabar.Location = New System.Drawing.Point(4, 43)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(138, 113)
        Me.BGrabar.TabIndex = 33
        Me.BGrabar.Text = "(F9) DIVIDIR"
        '
        'GrEtiqueta
        '
        Me.GrEtiqueta.Controls.Add(Me.StrEtiquetado1)
        Me.GrEtiqueta.Controls.Add(Me.ChFormatoEtiOri)
        Me.GrEtiqueta.Location = New System.Drawing.Point(481, 13)
        Me.GrEtiqueta.Name = "GrEtiqueta"
        Me.GrEtiqueta.Size = New System.Drawing.Size(290, 111)
        Me.GrEtiqueta.TabIndex = 103
        Me.GrEtiqueta.Text = "Etiqueta"
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.Caption = "F10-Eti"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(8, 23)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(275, 60)
        Me.StrEtiquetado1.TabIndex = 101
        '
        'FOpDividirElemento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.GrEtiqueta)
        Me.Controls.Add(Me.SplitCVisor)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.GrAgrupacion)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.LFamilia)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.PictureBox9)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FOpDividirElemento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dividir Elemento"
        Me.FrNuevosDatos.ResumeLayout(False)
        Me.FrNuevosDatos.PerformLayout()
        Me.FrDatosOrigen.ResumeLayout(False)
        Me.FrDatosOrigen.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.GrAgrupacion.ResumeLayout(False)
        Me.GrTransporte.ResumeLayout(False)
        Me.GrTransporte.PerformLayout()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        CType(Me.SplitCVisor.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.Panel1.ResumeLayout(False)
        CType(Me.SplitCVisor.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.Panel2.ResumeLayout(False)
        Me.SplitCVisor.Panel2.PerformLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.ResumeLayout(False)
        CType(Me.GrEtiqueta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrEtiqueta.ResumeLayout(False)
        Me.GrEtiqueta.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrNuevosDatos As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents FrDatosOrigen As System.Windows.Forms.GroupBox
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Lid As System.Windows.Forms.Label
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Public WithEvents CoUbicacion As System.Windows.Forms.ComboBox
    Public WithEvents BUbicacion As System.Windows.Forms.Button
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents LNombreArticulo As System.Windows.Forms.Label
    Public WithEvents LCodArticulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LPesoNetoInicial As System.Windows.Forms.Label
    Public WithEvents LArtDestino As System.Windows.Forms.Label
    Public WithEvents CoArtDestino As System.Windows.Forms.ComboBox
    Public WithEvents BArtDestino As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LArtOrigen As System.Windows.Forms.Label
    Public WithEvents CoArtOrigen As System.Windows.Forms.ComboBox
    Public WithEvents BArtOrigen As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ChMantenerFamilia As System.Windows.Forms.CheckBox
    Public WithEvents LFamilia As System.Windows.Forms.Label
    Friend WithEvents ChPreguntarUbicacion As System.Windows.Forms.CheckBox
    Friend WithEvents ChPreguntarArticuloFinal As System.Windows.Forms.CheckBox
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Label7 As Label
    Friend WithEvents ChFijarArticuloInicial As CheckBox
    Friend WithEvents ChPreguntarTara As CheckBox
    Friend WithEvents BDeshacerDivision As Button
    Friend WithEvents BRepetirEti As Button
End Class
End Namespace

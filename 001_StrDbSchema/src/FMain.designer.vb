Partial Class FMain
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    Public Sub New()
        MyBase.New()
        If m_vb6FormEvdebexInstance Is Nothing Then
            If m_InitializingEvdebexInstance Then
                m_vb6FormEvdebexInstance = Me
            Else
                Try
                    'El primer formulario de inicio creado es la instancia predeterminada.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormEvdebexInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _BExportar_0 As System.Windows.Forms.Button
    Public WithEvents FrBase1 As System.Windows.Forms.GroupBox
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents FrBase As System.Windows.Forms.GroupBox
    Public WithEvents LConexion As System.Windows.Forms.Label
    Public WithEvents LNombre As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSalir As System.Windows.Forms.MenuItem
    Friend WithEvents BSelConexion As System.Windows.Forms.Button
    Friend WithEvents LVersion As System.Windows.Forms.Label
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDesconectar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuConectar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuEstructura As System.Windows.Forms.MenuItem
    Public WithEvents BSchema As System.Windows.Forms.Button
    Friend WithEvents MenuEstructuraVer As System.Windows.Forms.MenuItem
    Friend WithEvents MenuEstructuraGenArchivo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuGenerarEstrAccess As System.Windows.Forms.MenuItem
    Friend WithEvents MenuGenerarEstrXml As System.Windows.Forms.MenuItem
    Friend WithEvents MenuGenerarEstrTexto As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDatos As System.Windows.Forms.MenuItem
    Friend WithEvents MenuImportarXSD As System.Windows.Forms.MenuItem
    Friend WithEvents MenuGenerarEstrSch As System.Windows.Forms.MenuItem
    Friend WithEvents MenuImportarSCH As System.Windows.Forms.MenuItem
    Public WithEvents BSqlManager As System.Windows.Forms.Button
    Friend WithEvents MenuTraspaso As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCopiarRegistros As System.Windows.Forms.MenuItem
    Friend WithEvents MenuTraspasoTablasIguales As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip
        Me.LConexion = New System.Windows.Forms.Label
        Me.LNombre = New System.Windows.Forms.Label
        Me.LInfo = New System.Windows.Forms.Label
        Me.FrBase = New System.Windows.Forms.GroupBox
        Me.LVersion = New System.Windows.Forms.Label
        Me.BSelConexion = New System.Windows.Forms.Button
        Me.FrBase1 = New System.Windows.Forms.GroupBox
        Me._BExportar_0 = New System.Windows.Forms.Button
        Me.BSqlManager = New System.Windows.Forms.Button
        Me.BSchema = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuConectar = New System.Windows.Forms.MenuItem
        Me.MenuDesconectar = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuSalir = New System.Windows.Forms.MenuItem
        Me.MenuDatos = New System.Windows.Forms.MenuItem
        Me.MenuTraspaso = New System.Windows.Forms.MenuItem
        Me.MenuCopiarRegistros = New System.Windows.Forms.MenuItem
        Me.MenuTraspasoTablasIguales = New System.Windows.Forms.MenuItem
        Me.MenuEstructura = New System.Windows.Forms.MenuItem
        Me.MenuEstructuraVer = New System.Windows.Forms.MenuItem
        Me.MenuEstructuraGenArchivo = New System.Windows.Forms.MenuItem
        Me.MenuGenerarEstrAccess = New System.Windows.Forms.MenuItem
        Me.MenuGenerarEstrXml = New System.Windows.Forms.MenuItem
        Me.MenuGenerarEstrSch = New System.Windows.Forms.MenuItem
        Me.MenuGenerarEstrTexto = New System.Windows.Forms.MenuItem
        Me.MenuImportarXSD = New System.Windows.Forms.MenuItem
        Me.MenuImportarSCH = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.FrBase.SuspendLayout()
        Me.FrBase1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LConexion
        '
        Me.LConexion.BackColor = System.Drawing.SystemColors.Control
        Me.LConexion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LConexion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LConexion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LConexion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LConexion.Location = New System.Drawing.Point(8, 40)
        Me.LConexion.Name = "LConexion"
        Me.LConexion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LConexion.Size = New System.Drawing.Size(408, 43)
        Me.LConexion.TabIndex = 2
        Me.LConexion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LConexion, "Cadena de conexión")
        '
        'LNombre
        '
        Me.LNombre.BackColor = System.Drawing.SystemColors.Control
        Me.LNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombre.Location = New System.Drawing.Point(164, 16)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombre.Size = New System.Drawing.Size(252, 23)
        Me.LNombre.TabIndex = 4
        Me.LNombre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LNombre, "Nombre de la base de datos")
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(8, 84)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(408, 23)
        Me.LInfo.TabIndex = 3
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LInfo, "Información")
        '
        'FrBase
        '
        Me.FrBase.BackColor = System.Drawing.SystemColors.Control
        Me.FrBase.Controls.Add(Me.LVersion)
        Me.FrBase.Controls.Add(Me.BSelConexion)
        Me.FrBase.Controls.Add(Me.FrBase1)
        Me.FrBase.Controls.Add(Me.LInfo)
        Me.FrBase.Controls.Add(Me.LConexion)
        Me.FrBase.Controls.Add(Me.LNombre)
        Me.FrBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrBase.Location = New System.Drawing.Point(4, 4)
        Me.FrBase.Name = "FrBase"
        Me.FrBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrBase.Size = New System.Drawing.Size(426, 211)
        Me.FrBase.TabIndex = 0
        Me.FrBase.TabStop = False
        '
        'LVersion
        '
        Me.LVersion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LVersion.Location = New System.Drawing.Point(248, 183)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.Size = New System.Drawing.Size(168, 16)
        Me.LVersion.TabIndex = 2
        Me.LVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSelConexion
        '
        Me.BSelConexion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelConexion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelConexion.Image = CType(resources.GetObject("BSelConexion.Image"), System.Drawing.Image)
        Me.BSelConexion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BSelConexion.Location = New System.Drawing.Point(8, 16)
        Me.BSelConexion.Name = "BSelConexion"
        Me.BSelConexion.Size = New System.Drawing.Size(152, 23)
        Me.BSelConexion.TabIndex = 1
        Me.BSelConexion.Text = "Seleccionar conexión"
        Me.BSelConexion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrBase1
        '
        Me.FrBase1.BackColor = System.Drawing.SystemColors.Control
        Me.FrBase1.Controls.Add(Me._BExportar_0)
        Me.FrBase1.Controls.Add(Me.BSqlManager)
        Me.FrBase1.Controls.Add(Me.BSchema)
        Me.FrBase1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrBase1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrBase1.Location = New System.Drawing.Point(8, 112)
        Me.FrBase1.Name = "FrBase1"
        Me.FrBase1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrBase1.Size = New System.Drawing.Size(408, 68)
        Me.FrBase1.TabIndex = 0
        Me.FrBase1.TabStop = False
        Me.FrBase1.Visible = False
        '
        '_BExportar_0
        '
        Me._BExportar_0.BackColor = System.Drawing.SystemColors.Control
        Me._BExportar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._BExportar_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._BExportar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BExportar_0.Location = New System.Drawing.Point(232, 12)
        Me._BExportar_0.Name = "_BExportar_0"
        Me._BExportar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BExportar_0.Size = New System.Drawing.Size(125, 44)
        Me._BExportar_0.TabIndex = 3
        Me._BExportar_0.Text = "Traspaso de datos"
        Me._BExportar_0.UseVisualStyleBackColor = False
        '
        'BSqlManager
        '
        Me.BSqlManager.BackColor = System.Drawing.SystemColors.Control
        Me.BSqlManager.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSqlManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSqlManager.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSqlManager.Image = CType(resources.GetObject("BSqlManager.Image"), System.Drawing.Image)
        Me.BSqlManager.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSqlManager.Location = New System.Drawing.Point(124, 12)
        Me.BSqlManager.Name = "BSqlManager"
        Me.BSqlManager.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSqlManager.Size = New System.Drawing.Size(100, 44)
        Me.BSqlManager.TabIndex = 8
        Me.BSqlManager.Text = "SQL Manager"
        Me.BSqlManager.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSqlManager.UseVisualStyleBackColor = False
        '
        'BSchema
        '
        Me.BSchema.BackColor = System.Drawing.SystemColors.Control
        Me.BSchema.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSchema.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSchema.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSchema.Image = CType(resources.GetObject("BSchema.Image"), System.Drawing.Image)
        Me.BSchema.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSchema.Location = New System.Drawing.Point(8, 12)
        Me.BSchema.Name = "BSchema"
        Me.BSchema.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSchema.Size = New System.Drawing.Size(112, 44)
        Me.BSchema.TabIndex = 7
        Me.BSchema.Text = "Estructura BBDD"
        Me.BSchema.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSchema.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuDatos, Me.MenuEstructura})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuConectar, Me.MenuDesconectar, Me.MenuItem5, Me.MenuSalir})
        Me.MenuItem1.Text = "&Archivo"
        '
        'MenuConectar
        '
        Me.MenuConectar.Index = 0
        Me.MenuConectar.Text = "Conectar"
        '
        'MenuDesconectar
        '
        Me.MenuDesconectar.Index = 1
        Me.MenuDesconectar.Text = "Desconectar"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'MenuSalir
        '
        Me.MenuSalir.Index = 3
        Me.MenuSalir.Text = "Salir"
        '
        'MenuDatos
        '
        Me.MenuDatos.Enabled = False
        Me.MenuDatos.Index = 1
        Me.MenuDatos.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuTraspaso})
        Me.MenuDatos.Text = "Datos"
        '
        'MenuTraspaso
        '
        Me.MenuTraspaso.Index = 0
        Me.MenuTraspaso.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuCopiarRegistros, Me.MenuTraspasoTablasIguales})
        Me.MenuTraspaso.Text = "Traspaso de datos"
        '
        'MenuCopiarRegistros
        '
        Me.MenuCopiarRegistros.Index = 0
        Me.MenuCopiarRegistros.Text = "Copiar registros indicando campos"
        '
        'MenuTraspasoTablasIguales
        '
        Me.MenuTraspasoTablasIguales.Index = 1
        Me.MenuTraspasoTablasIguales.Text = "Traspasar datos entre tablas iguales"
        '
        'MenuEstructura
        '
        Me.MenuEstructura.Index = 2
        Me.MenuEstructura.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuEstructuraVer, Me.MenuEstructuraGenArchivo, Me.MenuImportarXSD, Me.MenuImportarSCH, Me.MenuItem10})
        Me.MenuEstructura.Text = "Estructura BBDD"
        '
        'MenuEstructuraVer
        '
        Me.MenuEstructuraVer.Enabled = False
        Me.MenuEstructuraVer.Index = 0
        Me.MenuEstructuraVer.Text = "Visualizar estructura de la BBDD"
        '
        'MenuEstructuraGenArchivo
        '
        Me.MenuEstructuraGenArchivo.Enabled = False
        Me.MenuEstructuraGenArchivo.Index = 1
        Me.MenuEstructuraGenArchivo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuGenerarEstrAccess, Me.MenuGenerarEstrXml, Me.MenuGenerarEstrSch, Me.MenuGenerarEstrTexto})
        Me.MenuEstructuraGenArchivo.Text = "Generar archivo con la estructura de la BBDD"
        '
        'MenuGenerarEstrAccess
        '
        Me.MenuGenerarEstrAccess.Index = 0
        Me.MenuGenerarEstrAccess.Text = "Archivo Access"
        '
        'MenuGenerarEstrXml
        '
        Me.MenuGenerarEstrXml.Index = 1
        Me.MenuGenerarEstrXml.Text = "Archivo XML"
        '
        'MenuGenerarEstrSch
        '
        Me.MenuGenerarEstrSch.Index = 2
        Me.MenuGenerarEstrSch.Text = "Archivo SCH"
        '
        'MenuGenerarEstrTexto
        '
        Me.MenuGenerarEstrTexto.Index = 3
        Me.MenuGenerarEstrTexto.Text = "Archivo texto"
        '
        'MenuImportarXSD
        '
        Me.MenuImportarXSD.Index = 2
        Me.MenuImportarXSD.Text = "Importar estructura de archivo XSD"
        Me.MenuImportarXSD.Visible = False
        '
        'MenuImportarSCH
        '
        Me.MenuImportarSCH.Enabled = False
        Me.MenuImportarSCH.Index = 3
        Me.MenuImportarSCH.Text = "Importar archivo SCH con estructura BBDD"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 4
        Me.MenuItem10.Text = "-"
        '
        'FMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(436, 223)
        Me.Controls.Add(Me.FrBase)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(5, 29)
        Me.Menu = Me.MainMenu1
        Me.Name = "FMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UTILIDADES DE BASES DE DATOS"
        Me.FrBase.ResumeLayout(False)
        Me.FrBase1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

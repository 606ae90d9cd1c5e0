Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FIdEscanear
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FIdEscanear))
        Me.StrPanelId = New StrControles.StrPanel()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.PictF2 = New System.Windows.Forms.PictureBox()
        Me.BInfo = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BSeleccionar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.PictF11 = New System.Windows.Forms.PictureBox()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.LTitulo = New System.Windows.Forms.Label()
        Me.StrPanelLista = New StrControles.StrPanel()
        Me.LV = New System.Windows.Forms.ListView()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.StrPanel1 = New StrControles.StrPanel()
        Me.BPonerACero = New System.Windows.Forms.Button()
        Me.PictF4 = New System.Windows.Forms.PictureBox()
        Me.LAsociarAValor = New System.Windows.Forms.Label()
        Me.PictF3 = New System.Windows.Forms.PictureBox()
        Me.LAsociarATitulo = New System.Windows.Forms.Label()
        Me.LContadorId = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StrPanelId.SuspendLayout()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictF11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StrPanelLista.SuspendLayout()
        Me.StrPanel1.SuspendLayout()
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StrPanelId
        '
        Me.StrPanelId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelId.BordeTexto = StrControles.StrPanel.StrBorderStyle.SinBorde
        Me.StrPanelId.CentrarTitulo = True
        Me.StrPanelId.ColorRelleno = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StrPanelId.Controls.Add(Me.LInfo)
        Me.StrPanelId.Controls.Add(Me.TId)
        Me.StrPanelId.Controls.Add(Me.PictF2)
        Me.StrPanelId.Controls.Add(Me.BInfo)
        Me.StrPanelId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrPanelId.ForeColor = System.Drawing.SystemColors.Highlight
        Me.StrPanelId.Grosor = 1.0!
        Me.StrPanelId.Location = New System.Drawing.Point(4, 90)
        Me.StrPanelId.MargenDerecha = 1.0!
        Me.StrPanelId.MargenInferior = 1.0!
        Me.StrPanelId.MargenIzquierda = 1.0!
        Me.StrPanelId.MargenSuperior = 5.0!
        Me.StrPanelId.Name = "StrPanelId"
        Me.StrPanelId.Radio = 10.0!
        Me.StrPanelId.RellenarFondo = True
        Me.StrPanelId.Size = New System.Drawing.Size(500, 108)
        Me.StrPanelId.TabIndex = 0
        Me.StrPanelId.Text = "LECTURA DE IDs:"
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(32, 64)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(376, 40)
        Me.LInfo.TabIndex = 6
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TId
        '
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.Location = New System.Drawing.Point(64, 32)
        Me.TId.Name = "TId"
        Me.TId.Size = New System.Drawing.Size(372, 32)
        Me.TId.TabIndex = 2
        '
        'PictF2
        '
        Me.PictF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PictF2.Image = CType(resources.GetObject("PictF2.Image"), System.Drawing.Image)
        Me.PictF2.Location = New System.Drawing.Point(36, 36)
        Me.PictF2.Name = "PictF2"
        Me.PictF2.Size = New System.Drawing.Size(24, 24)
        Me.PictF2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF2.TabIndex = 5
        Me.PictF2.TabStop = False
        '
        'BInfo
        '
        Me.BInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BInfo.Image = CType(resources.GetObject("BInfo.Image"), System.Drawing.Image)
        Me.BInfo.Location = New System.Drawing.Point(451, 32)
        Me.BInfo.Name = "BInfo"
        Me.BInfo.Size = New System.Drawing.Size(28, 28)
        Me.BInfo.TabIndex = 10
        Me.BInfo.TabStop = False
        Me.BInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BInfo.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BSeleccionar)
        Me.Panel1.Controls.Add(Me.BCerrar)
        Me.Panel1.Controls.Add(Me.PictF11)
        Me.Panel1.Controls.Add(Me.BNuevo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(508, 56)
        Me.Panel1.TabIndex = 1
        '
        'BSeleccionar
        '
        Me.BSeleccionar.BackColor = System.Drawing.SystemColors.Control
        Me.BSeleccionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSeleccionar.Image = CType(resources.GetObject("BSeleccionar.Image"), System.Drawing.Image)
        Me.BSeleccionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSeleccionar.Location = New System.Drawing.Point(104, 8)
        Me.BSeleccionar.Name = "BSeleccionar"
        Me.BSeleccionar.Size = New System.Drawing.Size(92, 40)
        Me.BSeleccionar.TabIndex = 8
        Me.BSeleccionar.TabStop = False
        Me.BSeleccionar.Text = "&Seleccionar"
        Me.BSeleccionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSeleccionar.UseVisualStyleBackColor = False
        Me.BSeleccionar.Visible = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(428, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(76, 40)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'PictF11
        '
        Me.PictF11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictF11.Image = CType(resources.GetObject("PictF11.Image"), System.Drawing.Image)
        Me.PictF11.Location = New System.Drawing.Point(400, 16)
        Me.PictF11.Name = "PictF11"
        Me.PictF11.Size = New System.Drawing.Size(24, 24)
        Me.PictF11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF11.TabIndex = 2
        Me.PictF11.TabStop = False
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(8, 8)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.Size = New System.Drawing.Size(92, 40)
        Me.BNuevo.TabIndex = 7
        Me.BNuevo.TabStop = False
        Me.BNuevo.Text = "&Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo.UseVisualStyleBackColor = False
        Me.BNuevo.Visible = False
        '
        'LTitulo
        '
        Me.LTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTitulo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTitulo.Location = New System.Drawing.Point(8, 64)
        Me.LTitulo.Name = "LTitulo"
        Me.LTitulo.Size = New System.Drawing.Size(496, 23)
        Me.LTitulo.TabIndex = 2
        Me.LTitulo.Text = "Título"
        Me.LTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'StrPanelLista
        '
        Me.StrPanelLista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelLista.BordeTexto = StrControles.StrPanel.StrBorderStyle.SinBorde
        Me.StrPanelLista.CentrarTitulo = True
        Me.StrPanelLista.ColorRelleno = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StrPanelLista.Controls.Add(Me.LV)
        Me.StrPanelLista.Controls.Add(Me.BCopiar)
        Me.StrPanelLista.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrPanelLista.ForeColor = System.Drawing.SystemColors.Highlight
        Me.StrPanelLista.Grosor = 1.0!
        Me.StrPanelLista.Location = New System.Drawing.Point(4, 280)
        Me.StrPanelLista.MargenDerecha = 1.0!
        Me.StrPanelLista.MargenInferior = 1.0!
        Me.StrPanelLista.MargenIzquierda = 1.0!
        Me.StrPanelLista.MargenSuperior = 5.0!
        Me.StrPanelLista.Name = "StrPanelLista"
        Me.StrPanelLista.Radio = 10.0!
        Me.StrPanelLista.RellenarFondo = True
        Me.StrPanelLista.Size = New System.Drawing.Size(500, 240)
        Me.StrPanelLista.TabIndex = 3
        Me.StrPanelLista.Text = "Ultimas lecturas"
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(16, 32)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(468, 202)
        Me.LV.TabIndex = 1
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'BCopiar
        '
        Me.BCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.BCopiar.Location = New System.Drawing.Point(16, 8)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(33, 23)
        Me.BCopiar.TabIndex = 2
        Me.BCopiar.TabStop = False
        Me.BCopiar.UseVisualStyleBackColor = True
        '
        'StrPanel1
        '
        Me.StrPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel1.BordeTexto = StrControles.StrPanel.StrBorderStyle.SinBorde
        Me.StrPanel1.CentrarTitulo = True
        Me.StrPanel1.ColorRelleno = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StrPanel1.Controls.Add(Me.BPonerACero)
        Me.StrPanel1.Controls.Add(Me.PictF4)
        Me.StrPanel1.Controls.Add(Me.LAsociarAValor)
        Me.StrPanel1.Controls.Add(Me.PictF3)
        Me.StrPanel1.Controls.Add(Me.LAsociarATitulo)
        Me.StrPanel1.Controls.Add(Me.LContadorId)
        Me.StrPanel1.Controls.Add(Me.Label2)
        Me.StrPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrPanel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.StrPanel1.Grosor = 1.0!
        Me.StrPanel1.Location = New System.Drawing.Point(4, 204)
        Me.StrPanel1.MargenDerecha = 1.0!
        Me.StrPanel1.MargenInferior = 1.0!
        Me.StrPanel1.MargenIzquierda = 1.0!
        Me.StrPanel1.MargenSuperior = 5.0!
        Me.StrPanel1.Name = "StrPanel1"
        Me.StrPanel1.Radio = 10.0!
        Me.StrPanel1.RellenarFondo = True
        Me.StrPanel1.Size = New System.Drawing.Size(500, 72)
        Me.StrPanel1.TabIndex = 4
        Me.StrPanel1.Text = Nothing
        '
        'BPonerACero
        '
        Me.BPonerACero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPonerACero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BPonerACero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPonerACero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPonerACero.Image = CType(resources.GetObject("BPonerACero.Image"), System.Drawing.Image)
        Me.BPonerACero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BPonerACero.Location = New System.Drawing.Point(394, 40)
        Me.BPonerACero.Name = "BPonerACero"
        Me.BPonerACero.Size = New System.Drawing.Size(92, 24)
        Me.BPonerACero.TabIndex = 9
        Me.BPonerACero.TabStop = False
        Me.BPonerACero.Text = "Poner a cero"
        Me.BPonerACero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BPonerACero.UseVisualStyleBackColor = False
        Me.BPonerACero.Visible = False
        '
        'PictF4
        '
        Me.PictF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictF4.Image = CType(resources.GetObject("PictF4.Image"), System.Drawing.Image)
        Me.PictF4.Location = New System.Drawing.Point(364, 40)
        Me.PictF4.Name = "PictF4"
        Me.PictF4.Size = New System.Drawing.Size(24, 24)
        Me.PictF4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF4.TabIndex = 7
        Me.PictF4.TabStop = False
        '
        'LAsociarAValor
        '
        Me.LAsociarAValor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAsociarAValor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAsociarAValor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAsociarAValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAsociarAValor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LAsociarAValor.Location = New System.Drawing.Point(136, 12)
        Me.LAsociarAValor.Name = "LAsociarAValor"
        Me.LAsociarAValor.Size = New System.Drawing.Size(224, 23)
        Me.LAsociarAValor.TabIndex = 4
        Me.LAsociarAValor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictF3
        '
        Me.PictF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictF3.Image = CType(resources.GetObject("PictF3.Image"), System.Drawing.Image)
        Me.PictF3.Location = New System.Drawing.Point(364, 12)
        Me.PictF3.Name = "PictF3"
        Me.PictF3.Size = New System.Drawing.Size(24, 24)
        Me.PictF3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF3.TabIndex = 6
        Me.PictF3.TabStop = False
        '
        'LAsociarATitulo
        '
        Me.LAsociarATitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAsociarATitulo.Location = New System.Drawing.Point(52, 12)
        Me.LAsociarATitulo.Name = "LAsociarATitulo"
        Me.LAsociarATitulo.Size = New System.Drawing.Size(84, 23)
        Me.LAsociarATitulo.TabIndex = 3
        Me.LAsociarATitulo.Text = "Asociar a:"
        '
        'LContadorId
        '
        Me.LContadorId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LContadorId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LContadorId.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LContadorId.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LContadorId.Location = New System.Drawing.Point(156, 32)
        Me.LContadorId.Name = "LContadorId"
        Me.LContadorId.Size = New System.Drawing.Size(188, 36)
        Me.LContadorId.TabIndex = 2
        Me.LContadorId.Text = "8888"
        Me.LContadorId.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(52, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Número de IDs:"
        '
        'FIdEscanear
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(508, 526)
        Me.Controls.Add(Me.StrPanel1)
        Me.Controls.Add(Me.StrPanelLista)
        Me.Controls.Add(Me.LTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StrPanelId)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FIdEscanear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Escaneo de ID"
        Me.StrPanelId.ResumeLayout(False)
        Me.StrPanelId.PerformLayout()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictF11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StrPanelLista.ResumeLayout(False)
        Me.StrPanelLista.PerformLayout()
        Me.StrPanel1.ResumeLayout(False)
        Me.StrPanel1.PerformLayout()
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents PictF11 As System.Windows.Forms.PictureBox
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents StrPanelId As StrControles.StrPanel
    Friend WithEvents StrPanelLista As StrControles.StrPanel
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents StrPanel1 As StrControles.StrPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LContadorId As System.Windows.Forms.Label
    Friend WithEvents LTitulo As System.Windows.Forms.Label
    Friend WithEvents LAsociarATitulo As System.Windows.Forms.Label
    Friend WithEvents LAsociarAValor As System.Windows.Forms.Label
    Friend WithEvents PictF2 As System.Windows.Forms.PictureBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents PictF3 As System.Windows.Forms.PictureBox
    Friend WithEvents BNuevo As System.Windows.Forms.Button
    Friend WithEvents BSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictF4 As System.Windows.Forms.PictureBox
    Friend WithEvents BPonerACero As System.Windows.Forms.Button
    Friend WithEvents BInfo As System.Windows.Forms.Button
    Friend WithEvents BCopiar As System.Windows.Forms.Button
End Class
End Namespace

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDatosOrigen
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDatosOrigen))
        Me.GrFechasLotes = New System.Windows.Forms.GroupBox()
        Me.BFechaCongelacion = New System.Windows.Forms.Button()
        Me.TFechaCongelacion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BFechaSacrificio = New System.Windows.Forms.Button()
        Me.TFechaSacrificio = New System.Windows.Forms.TextBox()
        Me.LFechaMatanza = New System.Windows.Forms.Label()
        Me.BLoteOri = New System.Windows.Forms.Button()
        Me.TLoteOri = New System.Windows.Forms.TextBox()
        Me.LLoteProveedor = New System.Windows.Forms.Label()
        Me.BFechaCad = New System.Windows.Forms.Button()
        Me.TFechaCad = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.BFechaProduccion = New System.Windows.Forms.Button()
        Me.TFechaProduccion = New System.Windows.Forms.TextBox()
        Me.LFechaProduccion = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.GrOrigen = New DevExpress.XtraEditors.GroupControl()
        Me.BNrsDes3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNrsDes2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNrsDes1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SL_NrsDespiece = New DorraLor.StrSearchLookupEdit()
        Me.BPaisDes3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisDes2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisDes1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SL_PaisDespiece = New DorraLor.StrSearchLookupEdit()
        Me.BNrsMat3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNrsMat2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BNrsMat1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SL_NrsMatanza = New DorraLor.StrSearchLookupEdit()
        Me.BPaisMat3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisMat2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisMat1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SL_PaisMatanza = New DorraLor.StrSearchLookupEdit()
        Me.BPaisCri3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisCri2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisCri1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SL_PaisCrianza = New DorraLor.StrSearchLookupEdit()
        Me.BPaisOri3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisOri2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisOri1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SL_PaisOrigen = New DorraLor.StrSearchLookupEdit()
        Me.ChSinTrazabilidadOrigen = New DevExpress.XtraEditors.CheckEdit()
        Me.GrFechasLotes.SuspendLayout()
        CType(Me.GrOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrOrigen.SuspendLayout()
        CType(Me.ChSinTrazabilidadOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrFechasLotes
        '
        Me.GrFechasLotes.BackColor = System.Drawing.Color.Transparent
        Me.GrFechasLotes.Controls.Add(Me.BFechaCongelacion)
        Me.GrFechasLotes.Controls.Add(Me.TFechaCongelacion)
        Me.GrFechasLotes.Controls.Add(Me.Label1)
        Me.GrFechasLotes.Controls.Add(Me.BFechaSacrificio)
        Me.GrFechasLotes.Controls.Add(Me.TFechaSacrificio)
        Me.GrFechasLotes.Controls.Add(Me.LFechaMatanza)
        Me.GrFechasLotes.Controls.Add(Me.BLoteOri)
        Me.GrFechasLotes.Controls.Add(Me.TLoteOri)
        Me.GrFechasLotes.Controls.Add(Me.LLoteProveedor)
        Me.GrFechasLotes.Controls.Add(Me.BFechaCad)
        Me.GrFechasLotes.Controls.Add(Me.TFechaCad)
        Me.GrFechasLotes.Controls.Add(Me.Label25)
        Me.GrFechasLotes.Controls.Add(Me.BFechaProduccion)
        Me.GrFechasLotes.Controls.Add(Me.TFechaProduccion)
        Me.GrFechasLotes.Controls.Add(Me.LFechaProduccion)
        Me.GrFechasLotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrFechasLotes.Location = New System.Drawing.Point(10, 231)
        Me.GrFechasLotes.Margin = New System.Windows.Forms.Padding(4)
        Me.GrFechasLotes.Name = "GrFechasLotes"
        Me.GrFechasLotes.Padding = New System.Windows.Forms.Padding(4)
        Me.GrFechasLotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrFechasLotes.Size = New System.Drawing.Size(828, 90)
        Me.GrFechasLotes.TabIndex = 1
        Me.GrFechasLotes.TabStop = False
        Me.GrFechasLotes.Text = "FECHAS Y LOTES"
        '
        'BFechaCongelacion
        '
        Me.BFechaCongelacion.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaCongelacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCongelacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCongelacion.Location = New System.Drawing.Point(769, 20)
        Me.BFechaCongelacion.Margin = New System.Windows.Forms.Padding(4)
        Me.BFechaCongelacion.Name = "BFechaCongelacion"
        Me.BFechaCongelacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCongelacion.Size = New System.Drawing.Size(56, 28)
        Me.BFechaCongelacion.TabIndex = 14
        Me.BFechaCongelacion.TabStop = False
        Me.BFechaCongelacion.Text = "..."
        Me.BFechaCongelacion.UseVisualStyleBackColor = False
        '
        'TFechaCongelacion
        '
        Me.TFechaCongelacion.AcceptsReturn = True
        Me.TFechaCongelacion.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCongelacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCongelacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCongelacion.Location = New System.Drawing.Point(676, 23)
        Me.TFechaCongelacion.Margin = New System.Windows.Forms.Padding(4)
        Me.TFechaCongelacion.MaxLength = 0
        Me.TFechaCongelacion.Name = "TFechaCongelacion"
        Me.TFechaCongelacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCongelacion.Size = New System.Drawing.Size(93, 23)
        Me.TFechaCongelacion.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(574, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(100, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "F. congelación"
        '
        'BFechaSacrificio
        '
        Me.BFechaSacrificio.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaSacrificio.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaSacrificio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaSacrificio.Location = New System.Drawing.Point(224, 20)
        Me.BFechaSacrificio.Margin = New System.Windows.Forms.Padding(4)
        Me.BFechaSacrificio.Name = "BFechaSacrificio"
        Me.BFechaSacrificio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaSacrificio.Size = New System.Drawing.Size(56, 28)
        Me.BFechaSacrificio.TabIndex = 2
        Me.BFechaSacrificio.TabStop = False
        Me.BFechaSacrificio.Text = "..."
        Me.BFechaSacrificio.UseVisualStyleBackColor = False
        '
        'TFechaSacrificio
        '
        Me.TFechaSacrificio.AcceptsReturn = True
        Me.TFechaSacrificio.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaSacrificio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaSacrificio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaSacrificio.Location = New System.Drawing.Point(128, 23)
        Me.TFechaSacrificio.Margin = New System.Windows.Forms.Padding(4)
        Me.TFechaSacrificio.MaxLength = 0
        Me.TFechaSacrificio.Name = "TFechaSacrificio"
        Me.TFechaSacrificio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaSacrificio.Size = New System.Drawing.Size(93, 23)
        Me.TFechaSacrificio.TabIndex = 1
        '
        'LFechaMatanza
        '
        Me.LFechaMatanza.AutoSize = True
        Me.LFechaMatanza.BackColor = System.Drawing.Color.Transparent
        Me.LFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaMatanza.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaMatanza.Location = New System.Drawing.Point(10, 26)
        Me.LFechaMatanza.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFechaMatanza.Name = "LFechaMatanza"
        Me.LFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaMatanza.Size = New System.Drawing.Size(106, 17)
        Me.LFechaMatanza.TabIndex = 0
        Me.LFechaMatanza.Text = "Fecha sacrificio"
        '
        'BLoteOri
        '
        Me.BLoteOri.BackColor = System.Drawing.SystemColors.Control
        Me.BLoteOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLoteOri.Enabled = False
        Me.BLoteOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLoteOri.Location = New System.Drawing.Point(510, 49)
        Me.BLoteOri.Margin = New System.Windows.Forms.Padding(4)
        Me.BLoteOri.Name = "BLoteOri"
        Me.BLoteOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLoteOri.Size = New System.Drawing.Size(56, 28)
        Me.BLoteOri.TabIndex = 11
        Me.BLoteOri.TabStop = False
        Me.BLoteOri.Text = "..."
        Me.BLoteOri.UseVisualStyleBackColor = False
        '
        'TLoteOri
        '
        Me.TLoteOri.AcceptsReturn = True
        Me.TLoteOri.BackColor = System.Drawing.SystemColors.Window
        Me.TLoteOri.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLoteOri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLoteOri.Location = New System.Drawing.Point(414, 52)
        Me.TLoteOri.Margin = New System.Windows.Forms.Padding(4)
        Me.TLoteOri.MaxLength = 0
        Me.TLoteOri.Name = "TLoteOri"
        Me.TLoteOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLoteOri.Size = New System.Drawing.Size(93, 23)
        Me.TLoteOri.TabIndex = 10
        '
        'LLoteProveedor
        '
        Me.LLoteProveedor.AutoSize = True
        Me.LLoteProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LLoteProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLoteProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLoteProveedor.Location = New System.Drawing.Point(290, 55)
        Me.LLoteProveedor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LLoteProveedor.Name = "LLoteProveedor"
        Me.LLoteProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLoteProveedor.Size = New System.Drawing.Size(110, 17)
        Me.LLoteProveedor.TabIndex = 9
        Me.LLoteProveedor.Text = "Lote producción"
        '
        'BFechaCad
        '
        Me.BFechaCad.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaCad.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCad.Location = New System.Drawing.Point(224, 50)
        Me.BFechaCad.Margin = New System.Windows.Forms.Padding(4)
        Me.BFechaCad.Name = "BFechaCad"
        Me.BFechaCad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCad.Size = New System.Drawing.Size(56, 28)
        Me.BFechaCad.TabIndex = 8
        Me.BFechaCad.TabStop = False
        Me.BFechaCad.Text = "..."
        Me.BFechaCad.UseVisualStyleBackColor = False
        '
        'TFechaCad
        '
        Me.TFechaCad.AcceptsReturn = True
        Me.TFechaCad.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCad.Location = New System.Drawing.Point(128, 52)
        Me.TFechaCad.Margin = New System.Windows.Forms.Padding(4)
        Me.TFechaCad.MaxLength = 0
        Me.TFechaCad.Name = "TFechaCad"
        Me.TFechaCad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCad.Size = New System.Drawing.Size(93, 23)
        Me.TFechaCad.TabIndex = 7
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label25.Location = New System.Drawing.Point(10, 54)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(116, 17)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Fecha caducidad"
        '
        'BFechaProduccion
        '
        Me.BFechaProduccion.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaProduccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaProduccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaProduccion.Location = New System.Drawing.Point(510, 20)
        Me.BFechaProduccion.Margin = New System.Windows.Forms.Padding(4)
        Me.BFechaProduccion.Name = "BFechaProduccion"
        Me.BFechaProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaProduccion.Size = New System.Drawing.Size(56, 28)
        Me.BFechaProduccion.TabIndex = 5
        Me.BFechaProduccion.TabStop = False
        Me.BFechaProduccion.Text = "..."
        Me.BFechaProduccion.UseVisualStyleBackColor = False
        '
        'TFechaProduccion
        '
        Me.TFechaProduccion.AcceptsReturn = True
        Me.TFechaProduccion.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaProduccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaProduccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaProduccion.Location = New System.Drawing.Point(414, 23)
        Me.TFechaProduccion.Margin = New System.Windows.Forms.Padding(4)
        Me.TFechaProduccion.MaxLength = 0
        Me.TFechaProduccion.Name = "TFechaProduccion"
        Me.TFechaProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaProduccion.Size = New System.Drawing.Size(93, 23)
        Me.TFechaProduccion.TabIndex = 4
        '
        'LFechaProduccion
        '
        Me.LFechaProduccion.AutoSize = True
        Me.LFechaProduccion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaProduccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaProduccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaProduccion.Location = New System.Drawing.Point(290, 26)
        Me.LFechaProduccion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFechaProduccion.Name = "LFechaProduccion"
        Me.LFechaProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaProduccion.Size = New System.Drawing.Size(121, 17)
        Me.LFechaProduccion.TabIndex = 3
        Me.LFechaProduccion.Text = "Fecha producción"
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(457, 328)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(149, 56)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.TabStop = False
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(239, 328)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(189, 56)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.TabStop = False
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'GrOrigen
        '
        Me.GrOrigen.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GrOrigen.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrOrigen.AppearanceCaption.Options.UseFont = True
        Me.GrOrigen.AppearanceCaption.Options.UseForeColor = True
        Me.GrOrigen.Controls.Add(Me.BNrsDes3)
        Me.GrOrigen.Controls.Add(Me.BNrsDes2)
        Me.GrOrigen.Controls.Add(Me.BNrsDes1)
        Me.GrOrigen.Controls.Add(Me.SL_NrsDespiece)
        Me.GrOrigen.Controls.Add(Me.BPaisDes3)
        Me.GrOrigen.Controls.Add(Me.BPaisDes2)
        Me.GrOrigen.Controls.Add(Me.BPaisDes1)
        Me.GrOrigen.Controls.Add(Me.SL_PaisDespiece)
        Me.GrOrigen.Controls.Add(Me.BNrsMat3)
        Me.GrOrigen.Controls.Add(Me.BNrsMat2)
        Me.GrOrigen.Controls.Add(Me.BNrsMat1)
        Me.GrOrigen.Controls.Add(Me.SL_NrsMatanza)
        Me.GrOrigen.Controls.Add(Me.BPaisMat3)
        Me.GrOrigen.Controls.Add(Me.BPaisMat2)
        Me.GrOrigen.Controls.Add(Me.BPaisMat1)
        Me.GrOrigen.Controls.Add(Me.SL_PaisMatanza)
        Me.GrOrigen.Controls.Add(Me.BPaisCri3)
        Me.GrOrigen.Controls.Add(Me.BPaisCri2)
        Me.GrOrigen.Controls.Add(Me.BPaisCri1)
        Me.GrOrigen.Controls.Add(Me.SL_PaisCrianza)
        Me.GrOrigen.Controls.Add(Me.BPaisOri3)
        Me.GrOrigen.Controls.Add(Me.BPaisOri2)
        Me.GrOrigen.Controls.Add(Me.BPaisOri1)
        Me.GrOrigen.Controls.Add(Me.SL_PaisOrigen)
        Me.GrOrigen.Location = New System.Drawing.Point(10, 25)
        Me.GrOrigen.Name = "GrOrigen"
        Me.GrOrigen.Size = New System.Drawing.Size(828, 207)
        Me.GrOrigen.TabIndex = 0
        Me.GrOrigen.Text = "DATOS DE ORIGEN"
        '
        'BNrsDes3
        '
        Me.BNrsDes3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsDes3.Appearance.Options.UseFont = True
        Me.BNrsDes3.Location = New System.Drawing.Point(688, 173)
        Me.BNrsDes3.Name = "BNrsDes3"
        Me.BNrsDes3.Size = New System.Drawing.Size(133, 26)
        Me.BNrsDes3.TabIndex = 35
        Me.BNrsDes3.Text = "ESPAÑA"
        Me.BNrsDes3.Visible = False
        '
        'BNrsDes2
        '
        Me.BNrsDes2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsDes2.Appearance.Options.UseFont = True
        Me.BNrsDes2.Location = New System.Drawing.Point(549, 173)
        Me.BNrsDes2.Name = "BNrsDes2"
        Me.BNrsDes2.Size = New System.Drawing.Size(133, 26)
        Me.BNrsDes2.TabIndex = 34
        Me.BNrsDes2.Text = "ESPAÑA"
        Me.BNrsDes2.Visible = False
        '
        'BNrsDes1
        '
        Me.BNrsDes1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsDes1.Appearance.Options.UseFont = True
        Me.BNrsDes1.Location = New System.Drawing.Point(410, 173)
        Me.BNrsDes1.Name = "BNrsDes1"
        Me.BNrsDes1.Size = New System.Drawing.Size(133, 26)
        Me.BNrsDes1.TabIndex = 33
        Me.BNrsDes1.Text = "ESPAÑA"
        Me.BNrsDes1.Visible = False
        '
        'SL_NrsDespiece
        '
        Me.SL_NrsDespiece.AnchoTitulo = 80
        Me.SL_NrsDespiece.BackColor = System.Drawing.Color.Transparent
        Me.SL_NrsDespiece.campoCodigo = Nothing
        Me.SL_NrsDespiece.campoId = Nothing
        Me.SL_NrsDespiece.campoNombre = Nothing
        Me.SL_NrsDespiece.db = Nothing
        Me.SL_NrsDespiece.dt = Nothing
        Me.SL_NrsDespiece.EditValue = ""
        Me.SL_NrsDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_NrsDespiece.instruccionSql = Nothing
        Me.SL_NrsDespiece.Location = New System.Drawing.Point(6, 173)
        Me.SL_NrsDespiece.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SL_NrsDespiece.Name = "SL_NrsDespiece"
        Me.SL_NrsDespiece.Size = New System.Drawing.Size(397, 20)
        Me.SL_NrsDespiece.TabIndex = 32
        Me.SL_NrsDespiece.Titulo = "NRS DESPIECE"
        Me.SL_NrsDespiece.ValorCodigo = ""
        Me.SL_NrsDespiece.ValorId = CType(0, Long)
        '
        'BPaisDes3
        '
        Me.BPaisDes3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisDes3.Appearance.Options.UseFont = True
        Me.BPaisDes3.Location = New System.Drawing.Point(688, 144)
        Me.BPaisDes3.Name = "BPaisDes3"
        Me.BPaisDes3.Size = New System.Drawing.Size(133, 26)
        Me.BPaisDes3.TabIndex = 31
        Me.BPaisDes3.Text = "ESPAÑA"
        Me.BPaisDes3.Visible = False
        '
        'BPaisDes2
        '
        Me.BPaisDes2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisDes2.Appearance.Options.UseFont = True
        Me.BPaisDes2.Location = New System.Drawing.Point(549, 144)
        Me.BPaisDes2.Name = "BPaisDes2"
        Me.BPaisDes2.Size = New System.Drawing.Size(133, 26)
        Me.BPaisDes2.TabIndex = 30
        Me.BPaisDes2.Text = "ESPAÑA"
        Me.BPaisDes2.Visible = False
        '
        'BPaisDes1
        '
        Me.BPaisDes1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisDes1.Appearance.Options.UseFont = True
        Me.BPaisDes1.Location = New System.Drawing.Point(410, 144)
        Me.BPaisDes1.Name = "BPaisDes1"
        Me.BPaisDes1.Size = New System.Drawing.Size(133, 26)
        Me.BPaisDes1.TabIndex = 29
        Me.BPaisDes1.Text = "ESPAÑA"
        Me.BPaisDes1.Visible = False
        '
        'SL_PaisDespiece
        '
        Me.SL_PaisDespiece.AnchoTitulo = 80
        Me.SL_PaisDespiece.BackColor = System.Drawing.Color.Transparent
        Me.SL_PaisDespiece.campoCodigo = Nothing
        Me.SL_PaisDespiece.campoId = Nothing
        Me.SL_PaisDespiece.campoNombre = Nothing
        Me.SL_PaisDespiece.db = Nothing
        Me.SL_PaisDespiece.dt = Nothing
        Me.SL_PaisDespiece.EditValue = ""
        Me.SL_PaisDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_PaisDespiece.instruccionSql = Nothing
        Me.SL_PaisDespiece.Location = New System.Drawing.Point(6, 144)
        Me.SL_PaisDespiece.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SL_PaisDespiece.Name = "SL_PaisDespiece"
        Me.SL_PaisDespiece.Size = New System.Drawing.Size(397, 20)
        Me.SL_PaisDespiece.TabIndex = 28
        Me.SL_PaisDespiece.Titulo = "PAIS DESPIECE"
        Me.SL_PaisDespiece.ValorCodigo = ""
        Me.SL_PaisDespiece.ValorId = CType(0, Long)
        '
        'BNrsMat3
        '
        Me.BNrsMat3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsMat3.Appearance.Options.UseFont = True
        Me.BNrsMat3.Location = New System.Drawing.Point(688, 115)
        Me.BNrsMat3.Name = "BNrsMat3"
        Me.BNrsMat3.Size = New System.Drawing.Size(133, 26)
        Me.BNrsMat3.TabIndex = 27
        Me.BNrsMat3.Text = "ESPAÑA"
        Me.BNrsMat3.Visible = False
        '
        'BNrsMat2
        '
        Me.BNrsMat2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsMat2.Appearance.Options.UseFont = True
        Me.BNrsMat2.Location = New System.Drawing.Point(549, 115)
        Me.BNrsMat2.Name = "BNrsMat2"
        Me.BNrsMat2.Size = New System.Drawing.Size(133, 26)
        Me.BNrsMat2.TabIndex = 26
        Me.BNrsMat2.Text = "ESPAÑA"
        Me.BNrsMat2.Visible = False
        '
        'BNrsMat1
        '
        Me.BNrsMat1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsMat1.Appearance.Options.UseFont = True
        Me.BNrsMat1.Location = New System.Drawing.Point(410, 115)
        Me.BNrsMat1.Name = "BNrsMat1"
        Me.BNrsMat1.Size = New System.Drawing.Size(133, 26)
        Me.BNrsMat1.TabIndex = 25
        Me.BNrsMat1.Text = "ESPAÑA"
        Me.BNrsMat1.Visible = False
        '
        'SL_NrsMatanza
        '
        Me.SL_NrsMatanza.AnchoTitulo = 80
        Me.SL_NrsMatanza.BackColor = System.Drawing.Color.Transparent
        Me.SL_NrsMatanza.campoCodigo = Nothing
        Me.SL_NrsMatanza.campoId = Nothing
        Me.SL_NrsMatanza.campoNombre = Nothing
        Me.SL_NrsMatanza.db = Nothing
        Me.SL_NrsMatanza.dt = Nothing
        Me.SL_NrsMatanza.EditValue = ""
        Me.SL_NrsMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_NrsMatanza.instruccionSql = Nothing
        Me.SL_NrsMatanza.Location = New System.Drawing.Point(6, 115)
        Me.SL_NrsMatanza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SL_NrsMatanza.Name = "SL_NrsMatanza"
        Me.SL_NrsMatanza.Size = New System.Drawing.Size(397, 20)
        Me.SL_NrsMatanza.TabIndex = 24
        Me.SL_NrsMatanza.Titulo = "NRS SACRIF."
        Me.SL_NrsMatanza.ValorCodigo = ""
        Me.SL_NrsMatanza.ValorId = CType(0, Long)
        '
        'BPaisMat3
        '
        Me.BPaisMat3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisMat3.Appearance.Options.UseFont = True
        Me.BPaisMat3.Location = New System.Drawing.Point(688, 86)
        Me.BPaisMat3.Name = "BPaisMat3"
        Me.BPaisMat3.Size = New System.Drawing.Size(133, 26)
        Me.BPaisMat3.TabIndex = 23
        Me.BPaisMat3.Text = "ESPAÑA"
        Me.BPaisMat3.Visible = False
        '
        'BPaisMat2
        '
        Me.BPaisMat2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisMat2.Appearance.Options.UseFont = True
        Me.BPaisMat2.Location = New System.Drawing.Point(549, 86)
        Me.BPaisMat2.Name = "BPaisMat2"
        Me.BPaisMat2.Size = New System.Drawing.Size(133, 26)
        Me.BPaisMat2.TabIndex = 22
        Me.BPaisMat2.Text = "ESPAÑA"
        Me.BPaisMat2.Visible = False
        '
        'BPaisMat1
        '
        Me.BPaisMat1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisMat1.Appearance.Options.UseFont = True
        Me.BPaisMat1.Location = New System.Drawing.Point(410, 86)
        Me.BPaisMat1.Name = "BPaisMat1"
        Me.BPaisMat1.Size = New System.Drawing.Size(133, 26)
        Me.BPaisMat1.TabIndex = 21
        Me.BPaisMat1.Text = "ESPAÑA"
        Me.BPaisMat1.Visible = False
        '
        'SL_PaisMatanza
        '
        Me.SL_PaisMatanza.AnchoTitulo = 80
        Me.SL_PaisMatanza.BackColor = System.Drawing.Color.Transparent
        Me.SL_PaisMatanza.campoCodigo = Nothing
        Me.SL_PaisMatanza.campoId = Nothing
        Me.SL_PaisMatanza.campoNombre = Nothing
        Me.SL_PaisMatanza.db = Nothing
        Me.SL_PaisMatanza.dt = Nothing
        Me.SL_PaisMatanza.EditValue = ""
        Me.SL_PaisMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_PaisMatanza.instruccionSql = Nothing
        Me.SL_PaisMatanza.Location = New System.Drawing.Point(6, 86)
        Me.SL_PaisMatanza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SL_PaisMatanza.Name = "SL_PaisMatanza"
        Me.SL_PaisMatanza.Size = New System.Drawing.Size(397, 20)
        Me.SL_PaisMatanza.TabIndex = 20
        Me.SL_PaisMatanza.Titulo = "PAIS SACRIF."
        Me.SL_PaisMatanza.ValorCodigo = ""
        Me.SL_PaisMatanza.ValorId = CType(0, Long)
        '
        'BPaisCri3
        '
        Me.BPaisCri3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisCri3.Appearance.Options.UseFont = True
        Me.BPaisCri3.Location = New System.Drawing.Point(688, 57)
        Me.BPaisCri3.Name = "BPaisCri3"
        Me.BPaisCri3.Size = New System.Drawing.Size(133, 26)
        Me.BPaisCri3.TabIndex = 19
        Me.BPaisCri3.Text = "ESPAÑA"
        Me.BPaisCri3.Visible = False
        '
        'BPaisCri2
        '
        Me.BPaisCri2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisCri2.Appearance.Options.UseFont = True
        Me.BPaisCri2.Location = New System.Drawing.Point(549, 57)
        Me.BPaisCri2.Name = "BPaisCri2"
        Me.BPaisCri2.Size = New System.Drawing.Size(133, 26)
        Me.BPaisCri2.TabIndex = 18
        Me.BPaisCri2.Text = "ESPAÑA"
        Me.BPaisCri2.Visible = False
        '
        'BPaisCri1
        '
        Me.BPaisCri1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisCri1.Appearance.Options.UseFont = True
        Me.BPaisCri1.Location = New System.Drawing.Point(410, 57)
        Me.BPaisCri1.Name = "BPaisCri1"
        Me.BPaisCri1.Size = New System.Drawing.Size(133, 26)
        Me.BPaisCri1.TabIndex = 17
        Me.BPaisCri1.Text = "ESPAÑA"
        Me.BPaisCri1.Visible = False
        '
        'SL_PaisCrianza
        '
        Me.SL_PaisCrianza.AnchoTitulo = 80
        Me.SL_PaisCrianza.BackColor = System.Drawing.Color.Transparent
        Me.SL_PaisCrianza.campoCodigo = Nothing
        Me.SL_PaisCrianza.campoId = Nothing
        Me.SL_PaisCrianza.campoNombre = Nothing
        Me.SL_PaisCrianza.db = Nothing
        Me.SL_PaisCrianza.dt = Nothing
        Me.SL_PaisCrianza.EditValue = ""
        Me.SL_PaisCrianza.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_PaisCrianza.instruccionSql = Nothing
        Me.SL_PaisCrianza.Location = New System.Drawing.Point(6, 57)
        Me.SL_PaisCrianza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SL_PaisCrianza.Name = "SL_PaisCrianza"
        Me.SL_PaisCrianza.Size = New System.Drawing.Size(397, 20)
        Me.SL_PaisCrianza.TabIndex = 16
        Me.SL_PaisCrianza.Titulo = "PAIS CRIANZA"
        Me.SL_PaisCrianza.ValorCodigo = ""
        Me.SL_PaisCrianza.ValorId = CType(0, Long)
        '
        'BPaisOri3
        '
        Me.BPaisOri3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisOri3.Appearance.Options.UseFont = True
        Me.BPaisOri3.Location = New System.Drawing.Point(688, 28)
        Me.BPaisOri3.Name = "BPaisOri3"
        Me.BPaisOri3.Size = New System.Drawing.Size(133, 26)
        Me.BPaisOri3.TabIndex = 15
        Me.BPaisOri3.Text = "ESPAÑA"
        Me.BPaisOri3.Visible = False
        '
        'BPaisOri2
        '
        Me.BPaisOri2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisOri2.Appearance.Options.UseFont = True
        Me.BPaisOri2.Location = New System.Drawing.Point(549, 28)
        Me.BPaisOri2.Name = "BPaisOri2"
        Me.BPaisOri2.Size = New System.Drawing.Size(133, 26)
        Me.BPaisOri2.TabIndex = 14
        Me.BPaisOri2.Text = "ESPAÑA"
        Me.BPaisOri2.Visible = False
        '
        'BPaisOri1
        '
        Me.BPaisOri1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisOri1.Appearance.Options.UseFont = True
        Me.BPaisOri1.Location = New System.Drawing.Point(410, 28)
        Me.BPaisOri1.Name = "BPaisOri1"
        Me.BPaisOri1.Size = New System.Drawing.Size(133, 26)
        Me.BPaisOri1.TabIndex = 13
        Me.BPaisOri1.Text = "ESPAÑA"
        Me.BPaisOri1.Visible = False
        '
        'SL_PaisOrigen
        '
        Me.SL_PaisOrigen.AnchoTitulo = 80
        Me.SL_PaisOrigen.BackColor = System.Drawing.Color.Transparent
        Me.SL_PaisOrigen.campoCodigo = Nothing
        Me.SL_PaisOrigen.campoId = Nothing
        Me.SL_PaisOrigen.campoNombre = Nothing
        Me.SL_PaisOrigen.db = Nothing
        Me.SL_PaisOrigen.dt = Nothing
        Me.SL_PaisOrigen.EditValue = ""
        Me.SL_PaisOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SL_PaisOrigen.instruccionSql = Nothing
        Me.SL_PaisOrigen.Location = New System.Drawing.Point(6, 28)
        Me.SL_PaisOrigen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SL_PaisOrigen.Name = "SL_PaisOrigen"
        Me.SL_PaisOrigen.Size = New System.Drawing.Size(397, 20)
        Me.SL_PaisOrigen.TabIndex = 12
        Me.SL_PaisOrigen.Titulo = "PAIS ORIGEN"
        Me.SL_PaisOrigen.ValorCodigo = ""
        Me.SL_PaisOrigen.ValorId = CType(0, Long)
        '
        'ChSinTrazabilidadOrigen
        '
        Me.ChSinTrazabilidadOrigen.Location = New System.Drawing.Point(18, 2)
        Me.ChSinTrazabilidadOrigen.Name = "ChSinTrazabilidadOrigen"
        Me.ChSinTrazabilidadOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChSinTrazabilidadOrigen.Properties.Appearance.Options.UseFont = True
        Me.ChSinTrazabilidadOrigen.Properties.Caption = "SIN TRAZABILIDAD DE ORIGEN"
        Me.ChSinTrazabilidadOrigen.Size = New System.Drawing.Size(223, 20)
        Me.ChSinTrazabilidadOrigen.TabIndex = 4
        '
        'FDatosOrigen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(843, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChSinTrazabilidadOrigen)
        Me.Controls.Add(Me.GrOrigen)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.GrFechasLotes)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FDatosOrigen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TRAZABILIDAD"
        Me.GrFechasLotes.ResumeLayout(False)
        Me.GrFechasLotes.PerformLayout()
        CType(Me.GrOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrOrigen.ResumeLayout(False)
        CType(Me.ChSinTrazabilidadOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GrFechasLotes As System.Windows.Forms.GroupBox
    Public WithEvents BLoteOri As System.Windows.Forms.Button
    Public WithEvents TLoteOri As System.Windows.Forms.TextBox
    Public WithEvents LLoteProveedor As System.Windows.Forms.Label
    Public WithEvents BFechaCad As System.Windows.Forms.Button
    Public WithEvents TFechaCad As System.Windows.Forms.TextBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents BFechaProduccion As System.Windows.Forms.Button
    Public WithEvents TFechaProduccion As System.Windows.Forms.TextBox
    Public WithEvents LFechaProduccion As System.Windows.Forms.Label
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents GrOrigen As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BPaisMat3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisMat2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisMat1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SL_PaisMatanza As DorraLor.StrSearchLookupEdit
    Friend WithEvents BPaisCri3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisCri2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisCri1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SL_PaisCrianza As DorraLor.StrSearchLookupEdit
    Friend WithEvents BPaisOri3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisOri2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisOri1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SL_PaisOrigen As DorraLor.StrSearchLookupEdit
    Friend WithEvents BNrsDes3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNrsDes2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNrsDes1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SL_NrsDespiece As DorraLor.StrSearchLookupEdit
    Friend WithEvents BPaisDes3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisDes2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisDes1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SL_PaisDespiece As DorraLor.StrSearchLookupEdit
    Friend WithEvents BNrsMat3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNrsMat2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNrsMat1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SL_NrsMatanza As DorraLor.StrSearchLookupEdit
    Friend WithEvents ChSinTrazabilidadOrigen As DevExpress.XtraEditors.CheckEdit
    Public WithEvents BFechaSacrificio As System.Windows.Forms.Button
    Public WithEvents TFechaSacrificio As System.Windows.Forms.TextBox
    Public WithEvents LFechaMatanza As System.Windows.Forms.Label
    Public WithEvents BFechaCongelacion As System.Windows.Forms.Button
    Public WithEvents TFechaCongelacion As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace

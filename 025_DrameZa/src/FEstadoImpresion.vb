' A small progress window shown while printing. It has labels for the report, section, object,
' page, copy and printer, a cancel button, and picture boxes stacked at shared points, some of
' them hidden at start. The form stays on top at 0.7 opacity, is centred on its parent and has no
' control box or taskbar entry. It also holds the print run's state: the configuration, the
' current report and subreport, the counters and the section array. Database and resource access
' go through _ColDocs, so that field must be set before either property is read.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Wizard
Imports SL.Dibujo
Imports System.Windows.Forms
Imports SL.Str
Imports _Dib = SL.Dibujo
Imports _Imp = DrameZa.ControlImpresion
Imports _Pre = DevExpress.XtraPrinting
Imports _Ve = SL.VariableEntera
Imports _Vt = SL.VariableTexto
Imports SW
Imports System.Drawing.Printing
Imports SL.SuperString
Imports DevExpress.XtraPrinting.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form

#Region "Código generado por el Diseñador de Windows Forms "
    ''' <summary>
    ''' Frees the designer's components container only on an explicit dispose, when it exists, and
    ''' always calls the base form's Dispose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents LCopia As System.Windows.Forms.Label
    Public WithEvents LPagina As System.Windows.Forms.Label
    Public WithEvents _L_L_3 As System.Windows.Forms.Label
    Public WithEvents _L_L_2 As System.Windows.Forms.Label
    Public WithEvents LObjeto As System.Windows.Forms.Label
    Public WithEvents LSeccion As System.Windows.Forms.Label
    Public WithEvents _L_L_1 As System.Windows.Forms.Label
    Public WithEvents LInforme As System.Windows.Forms.Label
    Public WithEvents _L_L_0 As System.Windows.Forms.Label
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents LFiltrando As System.Windows.Forms.Label
    Public WithEvents _Img_1 As System.Windows.Forms.PictureBox
    Public WithEvents _Img_0 As System.Windows.Forms.PictureBox
    Public WithEvents _ImRueda_3 As System.Windows.Forms.PictureBox
    Public WithEvents LImpresora As System.Windows.Forms.Label
    Public WithEvents _ImRueda_2 As System.Windows.Forms.PictureBox
    Public WithEvents _ImRueda_1 As System.Windows.Forms.PictureBox
    Public WithEvents _ImRueda_0 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEstadoImpresion))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LCopia = New System.Windows.Forms.Label()
        Me.LPagina = New System.Windows.Forms.Label()
        Me._L_L_3 = New System.Windows.Forms.Label()
        Me._L_L_2 = New System.Windows.Forms.Label()
        Me.LObjeto = New System.Windows.Forms.Label()
        Me.LSeccion = New System.Windows.Forms.Label()
        Me._L_L_1 = New System.Windows.Forms.Label()
        Me.LInforme = New System.Windows.Forms.Label()
        Me._L_L_0 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.LFiltrando = New System.Windows.Forms.Label()
        Me._Img_1 = New System.Windows.Forms.PictureBox()
        Me._Img_0 = New System.Windows.Forms.PictureBox()
        Me._ImRueda_3 = New System.Windows.Forms.PictureBox()
        Me.LImpresora = New System.Windows.Forms.Label()
        Me._ImRueda_2 = New System.Windows.Forms.PictureBox()
        Me._ImRueda_1 = New System.Windows.Forms.PictureBox()
        Me._ImRueda_0 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me._Img_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._Img_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._ImRueda_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._ImRueda_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._ImRueda_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._ImRueda_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LCopia)
        Me.GroupBox1.Controls.Add(Me.LPagina)
        Me.GroupBox1.Controls.Add(Me._L_L_3)
        Me.GroupBox1.Controls.Add(Me._L_L_2)
        Me.GroupBox1.Controls.Add(Me.LObjeto)
        Me.GroupBox1.Controls.Add(Me.LSeccion)
        Me.GroupBox1.Controls.Add(Me._L_L_1)
        Me.GroupBox1.Controls.Add(Me.LInforme)
        Me.GroupBox1.Controls.Add(Me._L_L_0)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(143, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'LCopia
        '
        Me.LCopia.BackColor = System.Drawing.SystemColors.Control
        Me.LCopia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCopia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCopia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCopia.Location = New System.Drawing.Point(114, 76)
        Me.LCopia.Name = "LCopia"
        Me.LCopia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCopia.Size = New System.Drawing.Size(21, 17)
        Me.LCopia.TabIndex = 18
        '
        'LPagina
        '
        Me.LPagina.BackColor = System.Drawing.SystemColors.Control
        Me.LPagina.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPagina.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPagina.Location = New System.Drawing.Point(66, 76)
        Me.LPagina.Name = "LPagina"
        Me.LPagina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPagina.Size = New System.Drawing.Size(49, 17)
        Me.LPagina.TabIndex = 17
        '
        '_L_L_3
        '
        Me._L_L_3.AutoSize = True
        Me._L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_3.Location = New System.Drawing.Point(6, 76)
        Me._L_L_3.Name = "_L_L_3"
        Me._L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_3.Size = New System.Drawing.Size(40, 13)
        Me._L_L_3.TabIndex = 16
        Me._L_L_3.Text = "Página"
        '
        '_L_L_2
        '
        Me._L_L_2.AutoSize = True
        Me._L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_2.Location = New System.Drawing.Point(6, 56)
        Me._L_L_2.Name = "_L_L_2"
        Me._L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_2.Size = New System.Drawing.Size(38, 13)
        Me._L_L_2.TabIndex = 15
        Me._L_L_2.Text = "Objeto"
        '
        'LObjeto
        '
        Me.LObjeto.BackColor = System.Drawing.SystemColors.Control
        Me.LObjeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LObjeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LObjeto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LObjeto.Location = New System.Drawing.Point(66, 56)
        Me.LObjeto.Name = "LObjeto"
        Me.LObjeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LObjeto.Size = New System.Drawing.Size(69, 17)
        Me.LObjeto.TabIndex = 14
        '
        'LSeccion
        '
        Me.LSeccion.BackColor = System.Drawing.SystemColors.Control
        Me.LSeccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSeccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSeccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSeccion.Location = New System.Drawing.Point(66, 36)
        Me.LSeccion.Name = "LSeccion"
        Me.LSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSeccion.Size = New System.Drawing.Size(69, 17)
        Me.LSeccion.TabIndex = 13
        '
        '_L_L_1
        '
        Me._L_L_1.AutoSize = True
        Me._L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_1.Location = New System.Drawing.Point(6, 36)
        Me._L_L_1.Name = "_L_L_1"
        Me._L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_1.Size = New System.Drawing.Size(46, 13)
        Me._L_L_1.TabIndex = 12
        Me._L_L_1.Text = "Sección"
        '
        'LInforme
        '
        Me.LInforme.BackColor = System.Drawing.SystemColors.Control
        Me.LInforme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInforme.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInforme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInforme.Location = New System.Drawing.Point(66, 16)
        Me.LInforme.Name = "LInforme"
        Me.LInforme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInforme.Size = New System.Drawing.Size(69, 17)
        Me.LInforme.TabIndex = 11
        '
        '_L_L_0
        '
        Me._L_L_0.AutoSize = True
        Me._L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_0.Location = New System.Drawing.Point(6, 16)
        Me._L_L_0.Name = "_L_L_0"
        Me._L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_0.Size = New System.Drawing.Size(42, 13)
        Me._L_L_0.TabIndex = 10
        Me._L_L_0.Text = "Informe"
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(152, 68)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(72, 28)
        Me.BCancelar.TabIndex = 19
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'LFiltrando
        '
        Me.LFiltrando.BackColor = System.Drawing.SystemColors.Control
        Me.LFiltrando.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFiltrando.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFiltrando.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFiltrando.Location = New System.Drawing.Point(152, 9)
        Me.LFiltrando.Name = "LFiltrando"
        Me.LFiltrando.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFiltrando.Size = New System.Drawing.Size(72, 17)
        Me.LFiltrando.TabIndex = 18
        '
        '_Img_1
        '
        Me._Img_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Img_1.Image = CType(resources.GetObject("_Img_1.Image"), System.Drawing.Image)
        Me._Img_1.Location = New System.Drawing.Point(152, 30)
        Me._Img_1.Name = "_Img_1"
        Me._Img_1.Size = New System.Drawing.Size(32, 32)
        Me._Img_1.TabIndex = 21
        Me._Img_1.TabStop = False
        Me._Img_1.Visible = False
        '
        '_Img_0
        '
        Me._Img_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Img_0.Image = CType(resources.GetObject("_Img_0.Image"), System.Drawing.Image)
        Me._Img_0.Location = New System.Drawing.Point(152, 30)
        Me._Img_0.Name = "_Img_0"
        Me._Img_0.Size = New System.Drawing.Size(32, 32)
        Me._Img_0.TabIndex = 22
        Me._Img_0.TabStop = False
        '
        '_ImRueda_3
        '
        Me._ImRueda_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._ImRueda_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._ImRueda_3.Image = CType(resources.GetObject("_ImRueda_3.Image"), System.Drawing.Image)
        Me._ImRueda_3.Location = New System.Drawing.Point(190, 30)
        Me._ImRueda_3.Name = "_ImRueda_3"
        Me._ImRueda_3.Size = New System.Drawing.Size(34, 34)
        Me._ImRueda_3.TabIndex = 23
        Me._ImRueda_3.TabStop = False
        '
        'LImpresora
        '
        Me.LImpresora.BackColor = System.Drawing.SystemColors.Control
        Me.LImpresora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpresora.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpresora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImpresora.Location = New System.Drawing.Point(3, 106)
        Me.LImpresora.Name = "LImpresora"
        Me.LImpresora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpresora.Size = New System.Drawing.Size(221, 17)
        Me.LImpresora.TabIndex = 24
        '
        '_ImRueda_2
        '
        Me._ImRueda_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._ImRueda_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._ImRueda_2.Image = CType(resources.GetObject("_ImRueda_2.Image"), System.Drawing.Image)
        Me._ImRueda_2.Location = New System.Drawing.Point(190, 30)
        Me._ImRueda_2.Name = "_ImRueda_2"
        Me._ImRueda_2.Size = New System.Drawing.Size(34, 34)
        Me._ImRueda_2.TabIndex = 25
        Me._ImRueda_2.TabStop = False
        Me._ImRueda_2.Visible = False
        '
        '_ImRueda_1
        '
        Me._ImRueda_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._ImRueda_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ImRueda_1.Image = CType(resources.GetObject("_ImRueda_1.Image"), System.Drawing.Image)
        Me._ImRueda_1.Location = New System.Drawing.Point(190, 30)
        Me._ImRueda_1.Name = "_ImRueda_1"
        Me._ImRueda_1.Size = New System.Drawing.Size(34, 34)
        Me._ImRueda_1.TabIndex = 26
        Me._ImRueda_1.TabStop = False
        Me._ImRueda_1.Visible = False
        '
        '_ImRueda_0
        '
        Me._ImRueda_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._ImRueda_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ImRueda_0.Image = CType(resources.GetObject("_ImRueda_0.Image"), System.Drawing.Image)
        Me._ImRueda_0.Location = New System.Drawing.Point(190, 30)
        Me._ImRueda_0.Name = "_ImRueda_0"
        Me._ImRueda_0.Size = New System.Drawing.Size(34, 34)
        Me._ImRueda_0.TabIndex = 27
        Me._ImRueda_0.TabStop = False
        '
        'FEstadoImpresion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 127)
        Me.ControlBox = False
        Me.Controls.Add(Me._ImRueda_0)
        Me.Controls.Add(Me._ImRueda_1)
        Me.Controls.Add(Me.LImpresora)
        Me.Controls.Add(Me._ImRueda_2)
        Me.Controls.Add(Me._ImRueda_3)
        Me.Controls.Add(Me._Img_0)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.LFiltrando)
        Me.Controls.Add(Me._Img_1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FEstadoImpresion"
        Me.Opacity = 0.7R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Str Informes"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me._Img_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._Img_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._ImRueda_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._ImRueda_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._ImRueda_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._ImRueda_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
#End Region

    Private _tipoConexion As SL.__DB.TiposConexion

    Private _ColDocs As ColDocumentos
    ''' <summary>
    ''' Reads straight through _ColDocs with no null check, so reading it before _ColDocs is
    ''' assigned throws a NullReferenceException.
    ''' </summary>
    Private ReadOnly Property DB() As __DB
        Get
            Return _ColDocs.db
        End Get
    End Property

    ''' <summary>
    ''' Has the same dependency on _ColDocs as DB.
    ''' </summary>
    Private ReadOnly Property Recursos() As __Recursos
        Get
            Return _ColDocs.recursos
        End Get
    End Property

    Private _Configuracion As _Imp.ConfiguracionImpresion
    Private _InformeActual, _SubInforme As __Informe
    Private _EsSubInforme As Boolean
    Private _CondicionSubinforme As String
    Public Observacion As String
    Public PSettings As Printing.PrinterSettings
    Public EstoyImprimiendo As Boolean

    Private _Dib As __Dibujo

    Private _NumeroPagina As Integer
    Private _Inf_CopiaActual,
            _Inf_SeccionActual,
            _Doc_Actual,
            _Sec_Niveles As Integer
    Private _ExcelImpresa As Boolean

    Private _DX_YinicioPagina_mm As Single
    Private _AcaboDeHacerUnSaltoDePagina As Boolean

    Private _SecImpr() As _Sec_EnMarcha

    Private Sub FEstadoImpresion_Activated(sender As Object,
                                           e As EventArgs) Handles Me.Activated
        ' The empty Catch swallows any exception from Refresh, so activating the window never
        ' throws.
        Try
            Me.Refresh()
        Catch ex As Exception

        End Try
    End Sub

End Class

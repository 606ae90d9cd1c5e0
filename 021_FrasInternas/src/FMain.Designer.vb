<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabGenerar = New System.Windows.Forms.TabPage()
        Me.BPeriodoHasta = New System.Windows.Forms.Button()
        Me.BPeriodoDesde = New System.Windows.Forms.Button()
        Me.BFechaFactura = New System.Windows.Forms.Button()
        Me.BGenerarFras = New System.Windows.Forms.Button()
        Me.TPeriodoHasta = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPeriodoDesde = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TFechaFactura = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CoEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabConfiguracion = New System.Windows.Forms.TabPage()
        Me.BDesconectar = New System.Windows.Forms.Button()
        Me.TVersion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BConectar = New System.Windows.Forms.Button()
        Me.BConfiguracionGrabar = New System.Windows.Forms.Button()
        Me.TTipoContable = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBaseDatosSistema = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TPasswordSql = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TUsuarioSql = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TServidorSql = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.ListaLog = New System.Windows.Forms.ListBox()
        Me.TSqlFiltro = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TProveedorInterno = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TClienteInterno = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TReferencia = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TObservaciones = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabGenerar.SuspendLayout()
        Me.TabConfiguracion.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabGenerar)
        Me.TabControl1.Controls.Add(Me.TabConfiguracion)
        Me.TabControl1.Controls.Add(Me.TabLog)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(464, 341)
        Me.TabControl1.TabIndex = 0
        '
        'TabGenerar
        '
        Me.TabGenerar.Controls.Add(Me.TObservaciones)
        Me.TabGenerar.Controls.Add(Me.Label15)
        Me.TabGenerar.Controls.Add(Me.TReferencia)
        Me.TabGenerar.Controls.Add(Me.Label14)
        Me.TabGenerar.Controls.Add(Me.BPeriodoHasta)
        Me.TabGenerar.Controls.Add(Me.BPeriodoDesde)
        Me.TabGenerar.Controls.Add(Me.BFechaFactura)
        Me.TabGenerar.Controls.Add(Me.BGenerarFras)
        Me.TabGenerar.Controls.Add(Me.TPeriodoHasta)
        Me.TabGenerar.Controls.Add(Me.Label4)
        Me.TabGenerar.Controls.Add(Me.TPeriodoDesde)
        Me.TabGenerar.Controls.Add(Me.Label3)
        Me.TabGenerar.Controls.Add(Me.TFechaFactura)
        Me.TabGenerar.Controls.Add(Me.Label2)
        Me.TabGenerar.Controls.Add(Me.CoEmpresa)
        Me.TabGenerar.Controls.Add(Me.Label1)
        Me.TabGenerar.Location = New System.Drawing.Point(4, 22)
        Me.TabGenerar.Name = "TabGenerar"
        Me.TabGenerar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGenerar.Size = New System.Drawing.Size(456, 315)
        Me.TabGenerar.TabIndex = 0
        Me.TabGenerar.Text = "Generación de albaranes"
        Me.TabGenerar.UseVisualStyleBackColor = True
        '
        'BPeriodoHasta
        '
        Me.BPeriodoHasta.Location = New System.Drawing.Point(377, 119)
        Me.BPeriodoHasta.Name = "BPeriodoHasta"
        Me.BPeriodoHasta.Size = New System.Drawing.Size(33, 20)
        Me.BPeriodoHasta.TabIndex = 10
        Me.BPeriodoHasta.TabStop = False
        Me.BPeriodoHasta.Text = "..."
        Me.BPeriodoHasta.UseVisualStyleBackColor = True
        '
        'BPeriodoDesde
        '
        Me.BPeriodoDesde.Location = New System.Drawing.Point(207, 120)
        Me.BPeriodoDesde.Name = "BPeriodoDesde"
        Me.BPeriodoDesde.Size = New System.Drawing.Size(33, 20)
        Me.BPeriodoDesde.TabIndex = 7
        Me.BPeriodoDesde.TabStop = False
        Me.BPeriodoDesde.Text = "..."
        Me.BPeriodoDesde.UseVisualStyleBackColor = True
        '
        'BFechaFactura
        '
        Me.BFechaFactura.Location = New System.Drawing.Point(207, 94)
        Me.BFechaFactura.Name = "BFechaFactura"
        Me.BFechaFactura.Size = New System.Drawing.Size(33, 20)
        Me.BFechaFactura.TabIndex = 4
        Me.BFechaFactura.TabStop = False
        Me.BFechaFactura.Text = "..."
        Me.BFechaFactura.UseVisualStyleBackColor = True
        '
        'BGenerarFras
        '
        Me.BGenerarFras.Location = New System.Drawing.Point(153, 245)
        Me.BGenerarFras.Name = "BGenerarFras"
        Me.BGenerarFras.Size = New System.Drawing.Size(208, 45)
        Me.BGenerarFras.TabIndex = 11
        Me.BGenerarFras.Text = "Generar factura interna"
        Me.BGenerarFras.UseVisualStyleBackColor = True
        '
        'TPeriodoHasta
        '
        Me.TPeriodoHasta.Location = New System.Drawing.Point(298, 120)
        Me.TPeriodoHasta.Name = "TPeriodoHasta"
        Me.TPeriodoHasta.Size = New System.Drawing.Size(77, 20)
        Me.TPeriodoHasta.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(253, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Hasta"
        '
        'TPeriodoDesde
        '
        Me.TPeriodoDesde.Location = New System.Drawing.Point(115, 120)
        Me.TPeriodoDesde.Name = "TPeriodoDesde"
        Me.TPeriodoDesde.Size = New System.Drawing.Size(90, 20)
        Me.TPeriodoDesde.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Periodo. Desde"
        '
        'TFechaFactura
        '
        Me.TFechaFactura.Location = New System.Drawing.Point(115, 94)
        Me.TFechaFactura.Name = "TFechaFactura"
        Me.TFechaFactura.Size = New System.Drawing.Size(90, 20)
        Me.TFechaFactura.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fecha factura"
        '
        'CoEmpresa
        '
        Me.CoEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEmpresa.FormattingEnabled = True
        Me.CoEmpresa.Location = New System.Drawing.Point(115, 39)
        Me.CoEmpresa.Name = "CoEmpresa"
        Me.CoEmpresa.Size = New System.Drawing.Size(291, 21)
        Me.CoEmpresa.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Empresa"
        '
        'TabConfiguracion
        '
        Me.TabConfiguracion.Controls.Add(Me.TProveedorInterno)
        Me.TabConfiguracion.Controls.Add(Me.Label11)
        Me.TabConfiguracion.Controls.Add(Me.TClienteInterno)
        Me.TabConfiguracion.Controls.Add(Me.Label13)
        Me.TabConfiguracion.Controls.Add(Me.TSqlFiltro)
        Me.TabConfiguracion.Controls.Add(Me.Label10)
        Me.TabConfiguracion.Controls.Add(Me.BDesconectar)
        Me.TabConfiguracion.Controls.Add(Me.TVersion)
        Me.TabConfiguracion.Controls.Add(Me.Label9)
        Me.TabConfiguracion.Controls.Add(Me.BConectar)
        Me.TabConfiguracion.Controls.Add(Me.BConfiguracionGrabar)
        Me.TabConfiguracion.Controls.Add(Me.TTipoContable)
        Me.TabConfiguracion.Controls.Add(Me.Label8)
        Me.TabConfiguracion.Controls.Add(Me.TBaseDatosSistema)
        Me.TabConfiguracion.Controls.Add(Me.Label12)
        Me.TabConfiguracion.Controls.Add(Me.TPasswordSql)
        Me.TabConfiguracion.Controls.Add(Me.Label5)
        Me.TabConfiguracion.Controls.Add(Me.TUsuarioSql)
        Me.TabConfiguracion.Controls.Add(Me.Label6)
        Me.TabConfiguracion.Controls.Add(Me.TServidorSql)
        Me.TabConfiguracion.Controls.Add(Me.Label7)
        Me.TabConfiguracion.Location = New System.Drawing.Point(4, 22)
        Me.TabConfiguracion.Name = "TabConfiguracion"
        Me.TabConfiguracion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConfiguracion.Size = New System.Drawing.Size(456, 315)
        Me.TabConfiguracion.TabIndex = 1
        Me.TabConfiguracion.Text = "Configuración"
        Me.TabConfiguracion.UseVisualStyleBackColor = True
        '
        'BDesconectar
        '
        Me.BDesconectar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDesconectar.Location = New System.Drawing.Point(268, 252)
        Me.BDesconectar.Name = "BDesconectar"
        Me.BDesconectar.Size = New System.Drawing.Size(91, 34)
        Me.BDesconectar.TabIndex = 26
        Me.BDesconectar.Text = "Desconectar"
        Me.BDesconectar.UseVisualStyleBackColor = True
        '
        'TVersion
        '
        Me.TVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVersion.Enabled = False
        Me.TVersion.Location = New System.Drawing.Point(328, 74)
        Me.TVersion.Name = "TVersion"
        Me.TVersion.Size = New System.Drawing.Size(121, 20)
        Me.TVersion.TabIndex = 25
        Me.TVersion.Text = "9"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(261, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Versión"
        '
        'BConectar
        '
        Me.BConectar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BConectar.Location = New System.Drawing.Point(92, 252)
        Me.BConectar.Name = "BConectar"
        Me.BConectar.Size = New System.Drawing.Size(170, 34)
        Me.BConectar.TabIndex = 23
        Me.BConectar.Text = "Conectar con A3ERP"
        Me.BConectar.UseVisualStyleBackColor = True
        '
        'BConfiguracionGrabar
        '
        Me.BConfiguracionGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BConfiguracionGrabar.Location = New System.Drawing.Point(92, 213)
        Me.BConfiguracionGrabar.Name = "BConfiguracionGrabar"
        Me.BConfiguracionGrabar.Size = New System.Drawing.Size(267, 33)
        Me.BConfiguracionGrabar.TabIndex = 22
        Me.BConfiguracionGrabar.Text = "Grabar configuración actual"
        Me.BConfiguracionGrabar.UseVisualStyleBackColor = True
        '
        'TTipoContable
        '
        Me.TTipoContable.Location = New System.Drawing.Point(155, 100)
        Me.TTipoContable.Name = "TTipoContable"
        Me.TTipoContable.Size = New System.Drawing.Size(100, 20)
        Me.TTipoContable.TabIndex = 21
        Me.TTipoContable.Text = "2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Tipo contable"
        '
        'TBaseDatosSistema
        '
        Me.TBaseDatosSistema.Location = New System.Drawing.Point(155, 74)
        Me.TBaseDatosSistema.Name = "TBaseDatosSistema"
        Me.TBaseDatosSistema.Size = New System.Drawing.Size(100, 20)
        Me.TBaseDatosSistema.TabIndex = 19
        Me.TBaseDatosSistema.Text = "A3erp$sistema"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Base de datos de sistema"
        '
        'TPasswordSql
        '
        Me.TPasswordSql.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPasswordSql.Location = New System.Drawing.Point(328, 48)
        Me.TPasswordSql.Name = "TPasswordSql"
        Me.TPasswordSql.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8362)
        Me.TPasswordSql.Size = New System.Drawing.Size(121, 20)
        Me.TPasswordSql.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(261, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Contraseña"
        '
        'TUsuarioSql
        '
        Me.TUsuarioSql.Location = New System.Drawing.Point(155, 48)
        Me.TUsuarioSql.Name = "TUsuarioSql"
        Me.TUsuarioSql.Size = New System.Drawing.Size(100, 20)
        Me.TUsuarioSql.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Usuario SQL"
        '
        'TServidorSql
        '
        Me.TServidorSql.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TServidorSql.Location = New System.Drawing.Point(155, 22)
        Me.TServidorSql.Name = "TServidorSql"
        Me.TServidorSql.Size = New System.Drawing.Size(294, 20)
        Me.TServidorSql.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Servidor SQL A3 Erp"
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.ListaLog)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(456, 315)
        Me.TabLog.TabIndex = 2
        Me.TabLog.Text = "Log"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'ListaLog
        '
        Me.ListaLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaLog.FormattingEnabled = True
        Me.ListaLog.HorizontalScrollbar = True
        Me.ListaLog.Location = New System.Drawing.Point(3, 3)
        Me.ListaLog.Name = "ListaLog"
        Me.ListaLog.ScrollAlwaysVisible = True
        Me.ListaLog.Size = New System.Drawing.Size(450, 303)
        Me.ListaLog.TabIndex = 0
        '
        'TSqlFiltro
        '
        Me.TSqlFiltro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TSqlFiltro.Location = New System.Drawing.Point(92, 150)
        Me.TSqlFiltro.Multiline = True
        Me.TSqlFiltro.Name = "TSqlFiltro"
        Me.TSqlFiltro.Size = New System.Drawing.Size(357, 57)
        Me.TSqlFiltro.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Filtro en SQL"
        '
        'TProveedorInterno
        '
        Me.TProveedorInterno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProveedorInterno.Enabled = False
        Me.TProveedorInterno.Location = New System.Drawing.Point(328, 124)
        Me.TProveedorInterno.Name = "TProveedorInterno"
        Me.TProveedorInterno.Size = New System.Drawing.Size(121, 20)
        Me.TProveedorInterno.TabIndex = 32
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(261, 127)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Proveedor"
        '
        'TClienteInterno
        '
        Me.TClienteInterno.Location = New System.Drawing.Point(155, 124)
        Me.TClienteInterno.Name = "TClienteInterno"
        Me.TClienteInterno.Size = New System.Drawing.Size(100, 20)
        Me.TClienteInterno.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Cliente interno"
        '
        'TReferencia
        '
        Me.TReferencia.Location = New System.Drawing.Point(115, 165)
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.Size = New System.Drawing.Size(291, 20)
        Me.TReferencia.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(32, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Referencia"
        '
        'TObservaciones
        '
        Me.TObservaciones.Location = New System.Drawing.Point(115, 191)
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(291, 20)
        Me.TObservaciones.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(32, 194)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Observaciones"
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 374)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "FMain"
        Me.Text = "Generación de facturas internas A3ERP"
        Me.TabControl1.ResumeLayout(False)
        Me.TabGenerar.ResumeLayout(False)
        Me.TabGenerar.PerformLayout()
        Me.TabConfiguracion.ResumeLayout(False)
        Me.TabConfiguracion.PerformLayout()
        Me.TabLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabGenerar As TabPage
    Friend WithEvents BPeriodoHasta As Button
    Friend WithEvents BPeriodoDesde As Button
    Friend WithEvents BFechaFactura As Button
    Friend WithEvents BGenerarFras As Button
    Friend WithEvents TPeriodoHasta As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TPeriodoDesde As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TFechaFactura As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CoEmpresa As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabConfiguracion As TabPage
    Friend WithEvents TTipoContable As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TBaseDatosSistema As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TPasswordSql As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TUsuarioSql As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TServidorSql As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TabLog As TabPage
    Friend WithEvents ListaLog As ListBox
    Friend WithEvents BConfiguracionGrabar As Button
    Friend WithEvents BConectar As Button
    Friend WithEvents TVersion As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents BDesconectar As Button
    Friend WithEvents TSqlFiltro As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TProveedorInterno As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TClienteInterno As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TReferencia As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TObservaciones As TextBox
    Friend WithEvents Label15 As Label
End Class

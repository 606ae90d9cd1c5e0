<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConexionPropiedades
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LIdioma = New DevExpress.XtraEditors.LabelControl()
        Me.LNombre = New DevExpress.XtraEditors.LabelControl()
        Me.TCadenaConexion = New DevExpress.XtraEditors.TextEdit()
        Me.GrBaseDatos = New DevExpress.XtraEditors.GroupControl()
        Me.GrServidorSql = New DevExpress.XtraEditors.GroupControl()
        Me.LSpidSql = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LUsuarioSql = New DevExpress.XtraEditors.LabelControl()
        Me.LLUsuarioSql = New DevExpress.XtraEditors.LabelControl()
        Me.LLenguajeSql = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LServicioSql = New DevExpress.XtraEditors.LabelControl()
        Me.LVersionSql = New DevExpress.XtraEditors.LabelControl()
        Me.LServidorSql = New DevExpress.XtraEditors.LabelControl()
        Me.LNumeroConexionesSql = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.CoBaseDatos = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LVistas = New DevExpress.XtraEditors.LabelControl()
        Me.LTablas = New DevExpress.XtraEditors.LabelControl()
        Me.BEventos = New DevExpress.XtraEditors.SimpleButton()
        Me.LBaseDatos = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LTipo = New DevExpress.XtraEditors.LabelControl()
        Me.BDiccionario = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LAplicacion = New DevExpress.XtraEditors.LabelControl()
        Me.LEntorno = New DevExpress.XtraEditors.LabelControl()
        Me.LEsAdministrador = New DevExpress.XtraEditors.LabelControl()
        Me.LPerfil = New DevExpress.XtraEditors.LabelControl()
        Me.LUsuario = New DevExpress.XtraEditors.LabelControl()
        Me.BLog = New DevExpress.XtraEditors.SimpleButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BComprobarEstructura = New DevExpress.XtraEditors.SimpleButton()
        Me.BSincro = New DevExpress.XtraEditors.SimpleButton()
        Me.BSqlPredefinidas = New DevExpress.XtraEditors.SimpleButton()
        Me.BDesbloquear = New DevExpress.XtraEditors.SimpleButton()
        Me.BFechas = New DevExpress.XtraEditors.SimpleButton()
        Me.BGestionCambios = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TCadenaConexion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrBaseDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrBaseDatos.SuspendLayout()
        CType(Me.GrServidorSql, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrServidorSql.SuspendLayout()
        CType(Me.CoBaseDatos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.LIdioma)
        Me.GroupControl1.Controls.Add(Me.LNombre)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 79)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(589, 65)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Nombre"
        '
        'LIdioma
        '
        Me.LIdioma.Location = New System.Drawing.Point(404, 33)
        Me.LIdioma.Name = "LIdioma"
        Me.LIdioma.Size = New System.Drawing.Size(39, 13)
        Me.LIdioma.TabIndex = 1
        Me.LIdioma.Text = "Idioma: "
        '
        'LNombre
        '
        Me.LNombre.Location = New System.Drawing.Point(15, 33)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(37, 13)
        Me.LNombre.TabIndex = 0
        Me.LNombre.Text = "Nombre"
        '
        'TCadenaConexion
        '
        Me.TCadenaConexion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCadenaConexion.Location = New System.Drawing.Point(171, 31)
        Me.TCadenaConexion.Name = "TCadenaConexion"
        Me.TCadenaConexion.Properties.ReadOnly = True
        Me.TCadenaConexion.Size = New System.Drawing.Size(405, 20)
        Me.TCadenaConexion.TabIndex = 2
        '
        'GrBaseDatos
        '
        Me.GrBaseDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBaseDatos.Controls.Add(Me.GrServidorSql)
        Me.GrBaseDatos.Controls.Add(Me.CoBaseDatos)
        Me.GrBaseDatos.Controls.Add(Me.LVistas)
        Me.GrBaseDatos.Controls.Add(Me.BSqlPredefinidas)
        Me.GrBaseDatos.Controls.Add(Me.LTablas)
        Me.GrBaseDatos.Controls.Add(Me.BEventos)
        Me.GrBaseDatos.Controls.Add(Me.LBaseDatos)
        Me.GrBaseDatos.Controls.Add(Me.LabelControl1)
        Me.GrBaseDatos.Controls.Add(Me.LTipo)
        Me.GrBaseDatos.Controls.Add(Me.TCadenaConexion)
        Me.GrBaseDatos.Controls.Add(Me.BDiccionario)
        Me.GrBaseDatos.Location = New System.Drawing.Point(12, 150)
        Me.GrBaseDatos.Name = "GrBaseDatos"
        Me.GrBaseDatos.Size = New System.Drawing.Size(589, 247)
        Me.GrBaseDatos.TabIndex = 1
        Me.GrBaseDatos.Text = "Base de datos"
        '
        'GrServidorSql
        '
        Me.GrServidorSql.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrServidorSql.Controls.Add(Me.LSpidSql)
        Me.GrServidorSql.Controls.Add(Me.LabelControl7)
        Me.GrServidorSql.Controls.Add(Me.LUsuarioSql)
        Me.GrServidorSql.Controls.Add(Me.LLUsuarioSql)
        Me.GrServidorSql.Controls.Add(Me.LLenguajeSql)
        Me.GrServidorSql.Controls.Add(Me.LabelControl2)
        Me.GrServidorSql.Controls.Add(Me.LServicioSql)
        Me.GrServidorSql.Controls.Add(Me.LVersionSql)
        Me.GrServidorSql.Controls.Add(Me.LServidorSql)
        Me.GrServidorSql.Controls.Add(Me.LNumeroConexionesSql)
        Me.GrServidorSql.Controls.Add(Me.LabelControl3)
        Me.GrServidorSql.Controls.Add(Me.LabelControl4)
        Me.GrServidorSql.Controls.Add(Me.LabelControl5)
        Me.GrServidorSql.Location = New System.Drawing.Point(11, 105)
        Me.GrServidorSql.Name = "GrServidorSql"
        Me.GrServidorSql.Size = New System.Drawing.Size(565, 131)
        Me.GrServidorSql.TabIndex = 8
        Me.GrServidorSql.Text = "Servidor SQL"
        '
        'LSpidSql
        '
        Me.LSpidSql.Location = New System.Drawing.Point(457, 43)
        Me.LSpidSql.Name = "LSpidSql"
        Me.LSpidSql.Size = New System.Drawing.Size(45, 13)
        Me.LSpidSql.TabIndex = 12
        Me.LSpidSql.Text = "SPID SQL"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(424, 43)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl7.TabIndex = 11
        Me.LabelControl7.Text = "SPID:"
        '
        'LUsuarioSql
        '
        Me.LUsuarioSql.Location = New System.Drawing.Point(326, 43)
        Me.LUsuarioSql.Name = "LUsuarioSql"
        Me.LUsuarioSql.Size = New System.Drawing.Size(58, 13)
        Me.LUsuarioSql.TabIndex = 10
        Me.LUsuarioSql.Text = "Usuario SQL"
        '
        'LLUsuarioSql
        '
        Me.LLUsuarioSql.Location = New System.Drawing.Point(271, 43)
        Me.LLUsuarioSql.Name = "LLUsuarioSql"
        Me.LLUsuarioSql.Size = New System.Drawing.Size(40, 13)
        Me.LLUsuarioSql.TabIndex = 9
        Me.LLUsuarioSql.Text = "Usuario:"
        '
        'LLenguajeSql
        '
        Me.LLenguajeSql.Location = New System.Drawing.Point(70, 43)
        Me.LLenguajeSql.Name = "LLenguajeSql"
        Me.LLenguajeSql.Size = New System.Drawing.Size(66, 13)
        Me.LLenguajeSql.TabIndex = 8
        Me.LLenguajeSql.Text = "Lenguaje SQL"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(15, 43)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Lenguaje:"
        '
        'LServicioSql
        '
        Me.LServicioSql.Location = New System.Drawing.Point(326, 24)
        Me.LServicioSql.Name = "LServicioSql"
        Me.LServicioSql.Size = New System.Drawing.Size(59, 13)
        Me.LServicioSql.TabIndex = 6
        Me.LServicioSql.Text = "Servicio SQL"
        '
        'LVersionSql
        '
        Me.LVersionSql.Location = New System.Drawing.Point(70, 62)
        Me.LVersionSql.Name = "LVersionSql"
        Me.LVersionSql.Size = New System.Drawing.Size(57, 13)
        Me.LVersionSql.TabIndex = 5
        Me.LVersionSql.Text = "Versión SQL"
        '
        'LServidorSql
        '
        Me.LServidorSql.Location = New System.Drawing.Point(70, 24)
        Me.LServidorSql.Name = "LServidorSql"
        Me.LServidorSql.Size = New System.Drawing.Size(62, 13)
        Me.LServidorSql.TabIndex = 4
        Me.LServidorSql.Text = "Servidor SQL"
        '
        'LNumeroConexionesSql
        '
        Me.LNumeroConexionesSql.Location = New System.Drawing.Point(171, 43)
        Me.LNumeroConexionesSql.Name = "LNumeroConexionesSql"
        Me.LNumeroConexionesSql.Size = New System.Drawing.Size(69, 13)
        Me.LNumeroConexionesSql.TabIndex = 3
        Me.LNumeroConexionesSql.Text = "Nº conexiones"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(15, 62)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Versión:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(271, 24)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Servicio: "
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(15, 24)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Servidor:"
        '
        'CoBaseDatos
        '
        Me.CoBaseDatos.Location = New System.Drawing.Point(12, 31)
        Me.CoBaseDatos.Name = "CoBaseDatos"
        Me.CoBaseDatos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoBaseDatos.Size = New System.Drawing.Size(100, 20)
        Me.CoBaseDatos.TabIndex = 8
        '
        'LVistas
        '
        Me.LVistas.Location = New System.Drawing.Point(468, 59)
        Me.LVistas.Name = "LVistas"
        Me.LVistas.Size = New System.Drawing.Size(28, 13)
        Me.LVistas.TabIndex = 7
        Me.LVistas.Text = "Vistas"
        '
        'LTablas
        '
        Me.LTablas.Location = New System.Drawing.Point(312, 59)
        Me.LTablas.Name = "LTablas"
        Me.LTablas.Size = New System.Drawing.Size(31, 13)
        Me.LTablas.TabIndex = 6
        Me.LTablas.Text = "Tablas"
        '
        'BEventos
        '
        Me.BEventos.Enabled = False
        Me.BEventos.Location = New System.Drawing.Point(95, 78)
        Me.BEventos.Name = "BEventos"
        Me.BEventos.Size = New System.Drawing.Size(62, 23)
        Me.BEventos.TabIndex = 8
        Me.BEventos.Text = "Eventos"
        '
        'LBaseDatos
        '
        Me.LBaseDatos.Location = New System.Drawing.Point(137, 59)
        Me.LBaseDatos.Name = "LBaseDatos"
        Me.LBaseDatos.Size = New System.Drawing.Size(68, 13)
        Me.LBaseDatos.TabIndex = 5
        Me.LBaseDatos.Text = "Base de datos"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(13, 59)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Base de datos"
        '
        'LTipo
        '
        Me.LTipo.Location = New System.Drawing.Point(137, 35)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.Size = New System.Drawing.Size(20, 13)
        Me.LTipo.TabIndex = 3
        Me.LTipo.Text = "Tipo"
        '
        'BDiccionario
        '
        Me.BDiccionario.Enabled = False
        Me.BDiccionario.Location = New System.Drawing.Point(12, 78)
        Me.BDiccionario.Name = "BDiccionario"
        Me.BDiccionario.Size = New System.Drawing.Size(77, 23)
        Me.BDiccionario.TabIndex = 4
        Me.BDiccionario.Text = "Diccionario"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.LAplicacion)
        Me.GroupControl3.Controls.Add(Me.LEntorno)
        Me.GroupControl3.Controls.Add(Me.LEsAdministrador)
        Me.GroupControl3.Controls.Add(Me.LPerfil)
        Me.GroupControl3.Controls.Add(Me.LUsuario)
        Me.GroupControl3.Location = New System.Drawing.Point(11, 405)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(589, 76)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Seguridad"
        '
        'LAplicacion
        '
        Me.LAplicacion.Location = New System.Drawing.Point(223, 52)
        Me.LAplicacion.Name = "LAplicacion"
        Me.LAplicacion.Size = New System.Drawing.Size(51, 13)
        Me.LAplicacion.TabIndex = 4
        Me.LAplicacion.Text = "Aplicación:"
        '
        'LEntorno
        '
        Me.LEntorno.Location = New System.Drawing.Point(15, 52)
        Me.LEntorno.Name = "LEntorno"
        Me.LEntorno.Size = New System.Drawing.Size(42, 13)
        Me.LEntorno.TabIndex = 3
        Me.LEntorno.Text = "Entorno:"
        '
        'LEsAdministrador
        '
        Me.LEsAdministrador.Location = New System.Drawing.Point(404, 33)
        Me.LEsAdministrador.Name = "LEsAdministrador"
        Me.LEsAdministrador.Size = New System.Drawing.Size(86, 13)
        Me.LEsAdministrador.TabIndex = 2
        Me.LEsAdministrador.Text = "Es administrador: "
        '
        'LPerfil
        '
        Me.LPerfil.Location = New System.Drawing.Point(223, 33)
        Me.LPerfil.Name = "LPerfil"
        Me.LPerfil.Size = New System.Drawing.Size(31, 13)
        Me.LPerfil.TabIndex = 1
        Me.LPerfil.Text = "Perfil: "
        '
        'LUsuario
        '
        Me.LUsuario.Location = New System.Drawing.Point(15, 33)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.Size = New System.Drawing.Size(43, 13)
        Me.LUsuario.TabIndex = 0
        Me.LUsuario.Text = "Usuario: "
        '
        'BLog
        '
        Me.BLog.Enabled = False
        Me.BLog.Location = New System.Drawing.Point(164, 8)
        Me.BLog.Name = "BLog"
        Me.BLog.Size = New System.Drawing.Size(75, 23)
        Me.BLog.TabIndex = 3
        Me.BLog.Text = "Log"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Location = New System.Drawing.Point(531, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(70, 23)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "Cerrar"
        '
        'BComprobarEstructura
        '
        Me.BComprobarEstructura.Enabled = False
        Me.BComprobarEstructura.Location = New System.Drawing.Point(305, 37)
        Me.BComprobarEstructura.Name = "BComprobarEstructura"
        Me.BComprobarEstructura.Size = New System.Drawing.Size(136, 23)
        Me.BComprobarEstructura.TabIndex = 6
        Me.BComprobarEstructura.Text = "Comprobar estructura"
        '
        'BSincro
        '
        Me.BSincro.Enabled = False
        Me.BSincro.Location = New System.Drawing.Point(93, 8)
        Me.BSincro.Name = "BSincro"
        Me.BSincro.Size = New System.Drawing.Size(65, 23)
        Me.BSincro.TabIndex = 7
        Me.BSincro.Text = "Sincro"
        '
        'BSqlPredefinidas
        '
        Me.BSqlPredefinidas.Enabled = False
        Me.BSqlPredefinidas.Location = New System.Drawing.Point(163, 78)
        Me.BSqlPredefinidas.Name = "BSqlPredefinidas"
        Me.BSqlPredefinidas.Size = New System.Drawing.Size(110, 23)
        Me.BSqlPredefinidas.TabIndex = 9
        Me.BSqlPredefinidas.Text = "SQL predefinidas"
        '
        'BDesbloquear
        '
        Me.BDesbloquear.Location = New System.Drawing.Point(11, 8)
        Me.BDesbloquear.Name = "BDesbloquear"
        Me.BDesbloquear.Size = New System.Drawing.Size(75, 23)
        Me.BDesbloquear.TabIndex = 10
        Me.BDesbloquear.Text = "Desbloquear"
        '
        'BFechas
        '
        Me.BFechas.Enabled = False
        Me.BFechas.Location = New System.Drawing.Point(234, 37)
        Me.BFechas.Name = "BFechas"
        Me.BFechas.Size = New System.Drawing.Size(65, 23)
        Me.BFechas.TabIndex = 11
        Me.BFechas.Text = "Fechas"
        '
        'BGestionCambios
        '
        Me.BGestionCambios.Enabled = False
        Me.BGestionCambios.Location = New System.Drawing.Point(245, 8)
        Me.BGestionCambios.Name = "BGestionCambios"
        Me.BGestionCambios.Size = New System.Drawing.Size(196, 23)
        Me.BGestionCambios.TabIndex = 12
        Me.BGestionCambios.Text = "Gestión de cambios"
        '
        'FConexionPropiedades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 493)
        Me.Controls.Add(Me.BGestionCambios)
        Me.Controls.Add(Me.BFechas)
        Me.Controls.Add(Me.BDesbloquear)
        Me.Controls.Add(Me.BSincro)
        Me.Controls.Add(Me.BComprobarEstructura)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.BLog)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GrBaseDatos)
        Me.Controls.Add(Me.GroupControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConexionPropiedades"
        Me.Text = "Propiedades de la conexión"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TCadenaConexion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrBaseDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrBaseDatos.ResumeLayout(False)
        Me.GrBaseDatos.PerformLayout()
        CType(Me.GrServidorSql, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrServidorSql.ResumeLayout(False)
        Me.GrServidorSql.PerformLayout()
        CType(Me.CoBaseDatos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCadenaConexion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GrBaseDatos As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LPerfil As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LEsAdministrador As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LIdioma As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDiccionario As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBaseDatos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LVistas As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTablas As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrServidorSql As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LNumeroConexionesSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LServidorSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LVersionSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LServicioSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLenguajeSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuarioSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuarioSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LSpidSql As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BComprobarEstructura As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSincro As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEventos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSqlPredefinidas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDesbloquear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BFechas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BGestionCambios As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LAplicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LEntorno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoBaseDatos As DevExpress.XtraEditors.ComboBoxEdit
End Class

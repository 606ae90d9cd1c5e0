' A form that displays the properties of the database connection object handed to its constructor
' and opens that connection's tools. Load fills a combo with the names of the BasesDeDatos enum
' and fills the user, profile, environment, application, administrator, language and
' connection-type labels. It then shows or enables tools according to whether the user is an
' administrator or is impersonating, and whether optional services such as the log, the dictionary
' and change management exist. Choosing a database in the combo runs RellenaBaseDatos, which shows
' that database's details. The tool buttons act on the database given by Base, which is also
' worked out from the combo text.
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports SW


Public Class FConexionPropiedades

    ''' <summary>
    ''' The only state the form holds. It is set once in the constructor, and every handler reads
    ''' user identity, databases and services from it.
    ''' </summary>
    ReadOnly _cnx As __Conexion

    Public Sub New(conexion_ As __Conexion)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _cnx = conexion_

    End Sub

    Private Sub FConexionPropiedades_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' The combo holds the enum names as text, which is why RellenaBaseDatos and Base both
            ' match on CoBaseDatos.Text.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoBaseDatos, GetType(__Conexion.BasesDeDatos), False, False, "", False, False, False)

            LNombre.Text = _cnx.NombreConexion(__Conexion.BasesDeDatos.Principal)

            ' For example, user Id 5 with code ABC gives "(5) ABC". When impersonating user 7
            ' named XYZ, " (suplantando a: 7-XYZ)" is appended to that.
            Dim modulo = "(" & _cnx.Identificacion.Usuario.Id & ") " & _cnx.Identificacion.Usuario.Codigo

            If _cnx.Identificacion.HaySuplantacion Then
                modulo += _
                    " (suplantando a: " & _cnx.Identificacion.IdUsuarioParaPermisos.ToString & "-" _
                                        & _cnx.Identificacion.UsuarioParaPermisos & ")"
            End If

            ' The user, profile, environment, application, administrator and language values are
            ' appended with +=, so any text the label already holds stays in front as a prefix.
            ' The name and type labels are overwritten instead.
            LUsuario.Text += modulo

            LPerfil.Text += "(" & _cnx.Identificacion.IdPerfil & ") " & _cnx.Identificacion.Perfil

            LEntorno.Text += "(" & _cnx.Identificacion.IdEntorno & ") " & _cnx.Identificacion.Entorno

            LAplicacion.Text += "(" & _cnx.Identificacion.IdAplicacion & ") " & _cnx.Identificacion.Aplicacion

            LEsAdministrador.Text += _cnx.Identificacion.Usuario.Administrador.ToString

            LIdioma.Text += _cnx.Idioma

            LTipo.Text = _cnx.TipoConexion(__Conexion.BasesDeDatos.Principal).ToString

            ' Or evaluates both sides. Administrators and impersonating users see the connection
            ' string box; everyone else has it hidden.
            TCadenaConexion.Visible = _cnx.Identificacion.Usuario.Administrador _
                                      Or _cnx.Identificacion.HaySuplantacion

            BDiccionario.Enabled = _cnx.Identificacion.Usuario.Administrador _
                                   Or _cnx.Identificacion.HaySuplantacion

            ' This must come after the line above, because a missing dictionary on Principal
            ' disables the button even for administrators.
            If _cnx.Db(__Conexion.BasesDeDatos.Principal).Diccionario Is Nothing Then BDiccionario.Enabled = False

            ' The button is hidden when there is no log object, since BLog_Click calls straight
            ' into _cnx.Log.
            If _cnx.Log Is Nothing Then BLog.Visible = False

            BFechas.Visible = True

            ' The per-database labels are filled only through CoBaseDatos_SelectedIndexChanged, so
            ' selecting Principal here is the step expected to bring up the first database view.
            DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoBaseDatos, __Conexion.BasesDeDatos.Principal.ToString)

            If _cnx.GestionCambios Is Nothing Then
                BGestionCambios.Enabled = False
            Else
                BGestionCambios.Enabled = True
            End If

            If Not _cnx.Conectado Then
                Me.Text += " ** NO CONECTADO **"
            End If

        Catch ex As Exception
            ' Any failure is reported, and the form still opens with whatever was filled before
            ' the error.
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' An empty combo text clears the database fields and hides the SQL Server group. Any other
    ''' text is mapped to a database, and that database's connection string, name, and table and
    ''' view counts are shown.
    ''' </summary>
    Private Function RellenaBaseDatos() As Boolean

        Try

            Select Case CoBaseDatos.Text

                Case ""

                    TCadenaConexion.Text = ""
                    LBaseDatos.Text = ""
                    LTablas.Text = ""
                    LVistas.Text = ""
                    GrServidorSql.Visible = False

                Case Else

                    Dim baseSeleccionada As __Conexion.BasesDeDatos

                    ' Only Comunes, Sistema and Logs are matched by name. Any other text,
                    ' Principal included, falls back to Principal, the same mapping that Base
                    ' uses.
                    Select Case CoBaseDatos.Text
                        Case __Conexion.BasesDeDatos.Comunes.ToString

                            baseSeleccionada = __Conexion.BasesDeDatos.Comunes

                        Case __Conexion.BasesDeDatos.Sistema.ToString

                            baseSeleccionada = __Conexion.BasesDeDatos.Sistema

                        Case __Conexion.BasesDeDatos.Logs.ToString

                            baseSeleccionada = __Conexion.BasesDeDatos.Logs

                        Case Else

                            baseSeleccionada = __Conexion.BasesDeDatos.Principal

                    End Select

                    With _cnx.Db(baseSeleccionada)

                        TCadenaConexion.Text = .CnxCadena
                        LBaseDatos.Text = .Info.Database


                        LTablas.Text = .Info.NumeroTablas(False).ToString & " tablas"

                        LVistas.Text = .Info.NumeroVistas().ToString & " vistas"

                        ' The SQL Server block is chosen by the Principal connection's type,
                        ' whichever database is selected.
                        If _cnx.TipoConexion(__Conexion.BasesDeDatos.Principal) = SL.__DB.TiposConexion.MSSQL Then

                            'Servidor SQL

                            LServidorSql.Text = .Info.SqlServer_Servidor()
                            LVersionSql.Text = .Info.SqlServer_Version()
                            LServicioSql.Text = .Info.SqlServer_Servicio()
                            LNumeroConexionesSql.Text = .Info.SqlServer_ConexionesNumero("", "", False).ToString & " conexiones"
                            LLenguajeSql.Text = .Info.SqlServer_Lenguaje()
                            LUsuarioSql.Text = .Info.SqlServer_Usuario()
                            LSpidSql.Text = .Info.SqlServer_SPID_string()

                        Else

                            ' GrServidorSql's visibility is changed only here and in the empty
                            ' case, and only ever to False, so whether it starts visible is set
                            ' outside this code.
                            GrServidorSql.Visible = False

                        End If

                    End With

            End Select

        Catch ex As Exception

            ' Errors are shown and the function returns without filling the remaining labels.
            SW.Util.MostrarError(ex, "")

        End Try

    End Function

    ''' <summary>
    ''' Lets the same users who qualify in Load bring back the connection string box by
    ''' double-clicking the type label.
    ''' </summary>
    Private Sub LTipo_DoubleClick(sender As Object, e As EventArgs) Handles LTipo.DoubleClick

        If _cnx.Identificacion.Usuario.Administrador _
           Or _cnx.Identificacion.HaySuplantacion Then
            TCadenaConexion.Visible = True
        End If

    End Sub

    Private Sub BLog_Click(sender As Object, e As EventArgs) Handles BLog.Click

        Try

            _cnx.Log.PantallaLogs()

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BDiccionario_Click(sender As Object, e As EventArgs) Handles BDiccionario.Click

        Try

            ' The dictionary screen opens for the database currently picked in the combo, not
            ' always for Principal.
            _cnx.Db(Base).Diccionario.w_Mostrar(Nothing, _cnx.Db(Base))

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click

        Me.Close()

    End Sub

    Private Sub LVersionSql_DoubleClick(sender As Object, e As EventArgs) Handles LVersionSql.DoubleClick

        MsgBox(LVersionSql.Text)

    End Sub

    Private Sub BComprobarEstructura_Click(sender As Object, e As EventArgs) Handles BComprobarEstructura.Click

        Try

            ' A True result means the structure check passed, and False means it reported errors.
            ' Exceptions go to the shared error display.
            If _cnx.ComprobarEstructura(Nothing) Then
                MsgBox("Estructura comprobada :)")
            Else
                MsgBox("Hubo errores comprobando la estructura :(")
            End If

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BSincro_Click(sender As Object, e As EventArgs) Handles BSincro.Click

        Try

            ' The sync window is modal, so this form waits until it is closed.
            Dim f As New StrSincro.FMain
            f.ShowDialog()

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BEventos_Click(sender As Object, e As EventArgs) Handles BEventos.Click

        Try

            ' Events and predefined SQL, in the next handler, both open their master screen for
            ' the selected database, with no parent and an empty second argument.
            _cnx.Eventos(Base).WinPantallaMaestro(Nothing, "")

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BSqlPredefinidas_Click(sender As Object, e As EventArgs) Handles BSqlPredefinidas.Click

        Try

            _cnx.SqlPredefinidas(Base).WinPantallaMaestro(Nothing, "")

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub LTipo_Click(sender As Object, e As EventArgs) Handles LTipo.Click

    End Sub

    ''' <summary>
    ''' Only administrators can unlock the tool buttons, and the button disables itself once it has
    ''' been used. Any exception here is swallowed without being shown, unlike in the other
    ''' handlers.
    ''' </summary>
    Private Sub BDesbloquear_Click(sender As Object, e As EventArgs) Handles BDesbloquear.Click

        Try

            If _cnx.Identificacion.Usuario.Administrador Then

                BDiccionario.Enabled = True
                BComprobarEstructura.Enabled = True
                BSincro.Enabled = True
                BEventos.Enabled = True
                BSqlPredefinidas.Enabled = True
                BLog.Enabled = True
                BFechas.Enabled = True

                BDesbloquear.Enabled = False

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BFechas_Click(sender As Object, e As EventArgs) Handles BFechas.Click

        Try

            ' Dates is a single service on the connection and is not tied to the selected
            ' database.
            _cnx.Fechas.WinPantallaMaestro(Nothing, "")

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BGestionCambios_Click(sender As Object, e As EventArgs) Handles BGestionCambios.Click

        Try

            Dim IdRegistro = ""

            ' Unlike the other screens, change management opens under this form's MDI parent, with
            ' an empty record id.
            _cnx.GestionCambios.WinPantallaMaestro(MdiParent, IdRegistro)

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub CoBaseDatos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoBaseDatos.SelectedIndexChanged

        RellenaBaseDatos()

    End Sub

    ''' <summary>
    ''' Maps the combo text to a database by literal name, so an empty or unrecognised text yields
    ''' Principal.
    ''' </summary>
    Private ReadOnly Property Base As __Conexion.BasesDeDatos

        Get

            Select Case CoBaseDatos.Text

                Case "Comunes"

                    Return __Conexion.BasesDeDatos.Comunes

                Case "Sistema"

                    Return __Conexion.BasesDeDatos.Sistema

                Case "Logs"

                    Return __Conexion.BasesDeDatos.Logs

                Case Else

                    Return __Conexion.BasesDeDatos.Principal

            End Select

        End Get

    End Property

End Class

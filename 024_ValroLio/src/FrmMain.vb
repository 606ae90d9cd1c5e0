' Main window that shows the menus and status data for the current `__Fichajes` session, which is
' either created by the form or passed in by the caller. Loading checks authentication first, then
' restores the window position and skin, fills the accordion menu and limits admin buttons to
' administrators. Closing saves the skin and accordion width so the next load can restore them. A
' timer refreshes the date and time captions, and the bar buttons open screens through the session
' objects.
Imports ValroLio.__Fichajes
Imports SW.Util

Public Class FrmMain
    Sub New()
        Try
            ' The parameterless constructor builds its own session, while the overload reuses one
            ' the caller supplies.
            Me._Fichajes = New __Fichajes

            InitializeComponent()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Sub New(Fichajes_ As __Fichajes)

        Try
            Me._Fichajes = Fichajes_

            InitializeComponent()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Registers the bonus skins once, before any instance exists, so a saved skin name from that
    ''' set can be applied in Load.
    ''' </summary>
    Shared Sub New()
        DevExpress.UserSkins.BonusSkins.Register()
    End Sub

    Private _Fichajes As __Fichajes

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Authentication is checked before anything else, so an unauthenticated session closes the
        ' form without touching the menus or connection data.
        If Not _Fichajes.Auth.Autenticado Then
            Me.Close()
            Exit Sub
        End If

        Dim Servidor As String
        Dim BBDD As String

        Call SW.Form.Posicion.Recuperar(Me, "", True)
        Try
            ' The accordion's Tag holds the skin name that Closing saved, and an unknown or
            ' missing value just keeps the default skin.
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = Me.StrAccordionControl.Tag.ToString
        Catch ex As Exception
            'Si da error, no hace nada
        End Try

        Call Me.StrAccordionControl.RellenarMenus(_Fichajes.Auth)
        ' Every administrative button stays enabled only for administrators.
        If Not _Fichajes.Auth.EsAdministrador Then
            Me.BBI_Diccionario.Enabled = False
            Me.BBI_DiccionarioSistema.Enabled = False
            Me.BBI_Configuracion.Enabled = False
            Me.BBI_Arboles.Enabled = False
            Me.BBI_Formularios.Enabled = False
        End If

        ' The server and database captions come from the first and second semicolon-separated
        ' parts of the connection string, so "A;B;..." gives A and B. A string with only one part
        ' throws here, outside any Try.
        Servidor = _Fichajes.Auth.Conexion.Db("5tr").CnxCadena.Split(";")(0)
        BBDD = _Fichajes.Auth.Conexion.Db("5tr").CnxCadena.Split(";")(1)
        Me.BSI_Servidor.Caption = Servidor
        Me.BSI_BBDD.Caption = BBDD
        Me.BSI_Usuario.Caption = _Fichajes.Auth.UsuarioParaPermisos
        Me.BSI_Perfil.Caption = _Fichajes.Auth.Perfil
    End Sub

    Private Sub FrmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' The control array and property array pair up by index, so the accordion's Tag stores
            ' the active skin name and its Width stores its width.
            SW.Form.Posicion.Guardar(Me, "", True, New Control() {Me.StrAccordionControl, Me.StrAccordionControl}, New String() {"Tag", "Width"}, New Object() {LookAndFeel.ActiveSkinName, Me.StrAccordionControl.Width})
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        Static nContador As Decimal = 0

        Try
            ' The timer is stopped while the tick runs and restarted on both the normal and the
            ' error path, so ticks cannot overlap and an exception does not stop the clock.
            Timer1.Stop()

            ' Any whole counter value Mod 1 is 0, so the date and time captions refresh on every
            ' tick.
            If nContador Mod 1 = 0 Then
                Me.BHI_Fecha.Caption = Format(Now(), "dd/MM/yyyy")
                Me.BHI_Hora.Caption = Format(Now(), "HH:mm")
            End If

            If nContador Mod 60 = 0 Then
                'Cada minuto

            End If

            ' Multiplication binds tighter than Mod, so this tests nContador Mod 300.
            If nContador Mod 60 * 5 = 0 Then
                'Cada 5 minutos
            End If

            If nContador Mod 60 * 60 = 0 Then
                'Cada hora

            End If

            If nContador Mod 60 * 60 * 24 = 0 Then
                'Cada día

            End If

            nContador += 1
            Timer1.Start()
        Catch ex As Exception
            nContador += 1
            Timer1.Start()
        End Try
    End Sub

    Private Sub BBI_Refrescar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Refrescar.ItemClick
        StrAccordionControl.RellenarMenus(_Fichajes.Auth)
    End Sub

    Private Sub BBI_Diccionario_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Diccionario.ItemClick
        Try
            ' This call differs from the system dictionary button only in its argument, 0 here and
            ' 2 there.
            Me._Fichajes.Auth.WinPantallaDiccionario(0)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_DiccionarioSistema_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_DiccionarioSistema.ItemClick
        Try
            Me._Fichajes.Auth.WinPantallaDiccionario(2)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Configuracion_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Configuracion.ItemClick
        Try
            Me._Fichajes.Config.frmConfiguracion.ShowDialog(Me)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_ReportDesign_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ReportDesign.ItemClick
        Me._Fichajes.Terminales.WinDefinirStrInformes("", Nothing)
    End Sub


    Private Sub BBI_Arboles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Arboles.ItemClick
        Try
            ' This uses the accordion's Auth object instead of the session's Auth.
            Me.StrAccordionControl.Auth.Arboles.WinPantallaMaestro(Me, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Formularios_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Formularios.ItemClick
        Try
            Me.StrAccordionControl.Auth.Formularios.WinPantallaMaestro(Me, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class

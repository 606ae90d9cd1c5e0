' Shows a dashboard that is defined in an XML file inside a DevExpress DashboardViewer. The
' dashboard is loaded on demand (button, F5 or toolbar), on first activation, after a period of
' user inactivity, or only to show its print preview and then close. The viewer is created on the
' first load and kept in _dv. Each later load saves the current layout to a temporary file and
' restores it after reloading, so the user's arrangement survives refreshes. Layouts for each
' dashboard code are kept in the current user's application data folder. A single timer first
' waits for inactivity and then, if configured, keeps refreshing.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.DashboardCommon
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.DashboardWin
Imports DevExpress.XtraBars
Imports SW.Util
Imports SW.Sistema
Public Class XF_Dashboard
    Private _archivoXML As String
    Private _codigoDashboard As String
    Private _soloImpresion As Boolean
    Private _cargarAlActivar As Boolean
    Private _formActivado As Boolean
    ''' <summary>
    ''' Stays Nothing until CargarDashboard runs for the first time; that first run creates it,
    ''' docks it to fill the form and hides the manual load button.
    ''' </summary>
    Private _dv As DevExpress.DashboardWin.DashboardViewer

    ''' <summary>
    ''' Milliseconds of inactivity required before the automatic first load; 0 disables it, and
    ''' TimerCargaDatos_Tick sets it to 0 after that load so the timer switches to refresh mode.
    ''' </summary>
    Private _msCargaInicial As Integer
    Private _msRefrescar As Integer

    ''' <summary>
    ''' By default the form waits for 10000 ms of inactivity before loading and does no periodic
    ''' refresh.
    ''' </summary>
    Sub New(ByVal codigoDashboard_ As String, ByVal archivoXML_ As String, Optional soloImpresion_ As Boolean = False, Optional cargarAlActivar_ As Boolean = False, Optional msCargaInicial_ As Integer = 10000, Optional msRefrescar_ As Integer = 0)
        InitializeComponent()
        _archivoXML = archivoXML_
        _codigoDashboard = codigoDashboard_
        _cargarAlActivar = cargarAlActivar_
        _msCargaInicial = msCargaInicial_
        _msRefrescar = msRefrescar_
        _soloImpresion = soloImpresion_
    End Sub

    Private Sub BBI_Layout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Layout.ItemClick
        Try
        Catch ex As Exception
            'No hacer nada
        End Try
    End Sub
    ''' <summary>
    ''' The temporary file carries the layout across a reload; with borrarSiExiste any previous copy
    ''' is deleted first, so the file read back is the one just written. For code VENTAS the name is
    ''' DashB_Temp_VENTAS.xml, and any exception yields "".
    ''' </summary>
    Private Function ArchivoLayoutTmp(borrarSiExiste As Boolean) As String
        Try
            Dim archivo As String = CarpetaLayout() & "\" & "DashB_Temp_" & _codigoDashboard & ".xml"
            If borrarSiExiste Then
                If IO.File.Exists(archivo) Then
                    IO.File.Delete(archivo)
                End If
            End If
            Return archivo
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' An empty dashboard code yields "", which CargarDashboard treats as having no saved layout to
    ''' load.
    ''' </summary>
    Private Function ArchivoLayout() As String
        Try
            If _codigoDashboard = "" Then
                Return ""
            End If
            Return CarpetaLayout() & "\" & "DashB_" & _codigoDashboard & ".xml"
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Function CarpetaLayout() As String
        Return My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
    End Function

    ''' <summary>
    ''' Returns True only when the file exists and loads; a missing file returns False without a
    ''' message, and a load error is shown and also returns False.
    ''' </summary>
    Private Function LeerLayout(archivo As String) As Boolean
        Try
            If IO.File.Exists(archivo) Then
                _dv.LoadDashboardLayout(archivo)
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Function GuardarLayout(archivo As String) As Boolean
        Try
            _dv.SaveDashboardLayout(archivo)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Sub XF_Dashboard_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Poner nombre único
            Dim titulo As String = "Dashboard"
            If _codigoDashboard <> "" Then
                titulo = titulo & ":" & _codigoDashboard
            End If

            Dim f As Form = Me.MdiParent
            If f Is Nothing Then
                Me.Text = titulo
                Me.Tag = titulo
            Else
                ' Tries the title itself, then _1 up to _100, and takes the first one not already
                ' open in the MDI parent; if all 101 are taken, Text and Tag are left unchanged.
                For i As Integer = 0 To 100
                    'Colocar en tag, en lugar del nombre del formulario, el text
                    Dim t As String
                    If i = 0 Then
                        t = titulo
                    Else
                        t = titulo & "_" & i.ToString
                    End If
                    If SW.Form.MDI.EstaCargado(f, t, False) Then
                        'La ventana ya está cargada, no hay que hacer nada
                    Else
                        Me.Text = t
                        Me.Tag = t
                        Exit For
                    End If
                Next
            End If
            ' Print-only mode loads at once, because CargarDashboard then previews and closes the
            ' form; the timers are not used.
            If _soloImpresion Then
                CargarDashboard()
            Else
                LInfoCargaAutomatica.Visible = False
                ' When both are set, the inactivity wait comes first, and the refresh interval is
                ' installed by the timer only after that first load.
                If _msCargaInicial > 0 Then
                    LInfoCargaAutomatica.Visible = True
                    ' For example, 10000 ms is shown as "10 segundos".
                    LInfoCargaAutomatica.Text = "Cargando automáticamente a los " & Format(_msCargaInicial / 1000, "0") & " segundos de inactividad"
                    TimerCargaDatos.Interval = _msCargaInicial
                    TimerCargaDatos.Enabled = True
                ElseIf _msRefrescar > 0 Then
                    TimerCargaDatos.Interval = _msRefrescar
                    TimerCargaDatos.Enabled = True
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Disabling the buttons also shows the loading indicator; Refresh repaints immediately, so the
    ''' indicator is visible during the blocking load.
    ''' </summary>
    Private Function PermitirControles(permitir As Boolean) As Boolean
        'Permite o no el uso de controles, para evitar que se pueda hacer click mientras se carga
        If permitir Then
            BSI_Cargando.Visibility = BarItemVisibility.Never
        Else
            BSI_Cargando.Visibility = BarItemVisibility.Always
        End If
        BBI_Cerrar.Enabled = permitir
        BBI_Actualizar.Enabled = permitir
        BBI_Info.Enabled = permitir
        BBI_VistaPrevia.Enabled = permitir
        BBI_GuardarLayout.Enabled = permitir
        Me.Refresh()
        Return True
    End Function
    ''' <summary>
    ''' Returns False only when the XML file is missing; it also returns False when an exception is
    ''' caught. In print-only mode it closes the form after the preview.
    ''' </summary>
    Private Function CargarDashboard() As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            PermitirControles(False)
            If IO.File.Exists(_archivoXML) Then
                Dim hazPrimeraCarga As Boolean = False
                If IsNothing(_dv) Then
                    BCargarDashboard.Visible = False
                    LInfoCargaAutomatica.Visible = False
                    _dv = New DevExpress.DashboardWin.DashboardViewer()
                    Controls.Add(_dv)
                    _dv.Dock = DockStyle.Fill
                    _dv.Visible = True
                Else
                    ' Layout restore on reload happens only if this save succeeded; otherwise the
                    ' reload uses the dashboard's own or saved layout logic below.
                    If GuardarLayout(ArchivoLayoutTmp(True)) Then hazPrimeraCarga = True
                End If
                ' Print-only mode skips all layout handling; the Finally block still runs after
                ' the early return.
                If _soloImpresion Then
                    _dv.LoadDashboard(_archivoXML)
                    Cursor.Current = Cursors.Default
                    _dv.ShowPrintPreview()
                    Me.Close()
                    Return True
                End If

                _dv.LoadDashboard(_archivoXML)

                ' A first load applies the per-dashboard saved layout, while a reload applies the
                ' temporary copy taken just before.
                If hazPrimeraCarga Then
                    LeerLayout(ArchivoLayoutTmp(False))
                Else
                    If _codigoDashboard = "" Then
                        ' Without a code there is no layout file name, so the layout save and
                        ' layout menu are hidden.
                        BBI_GuardarLayout.Visibility = BarItemVisibility.Never
                        BSI_Layout.Visibility = BarItemVisibility.Never
                    Else
                        LeerLayout(ArchivoLayout)
                    End If
                End If
                Return True
            Else
                ' A missing definition file ends the form, whichever trigger started the load.
                DarMensaje("No encontrado " & _archivoXML)
                Me.Close()
                Return False
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MostrarError(ex, "")
        Finally
            ' Runs on every path, including errors and the early returns, so the buttons never
            ' stay disabled.
            PermitirControles(True)
            Cursor.Current = Cursors.Default
        End Try
    End Function
    Private Function Cerrar() As Boolean
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub XF_Dashboard_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F5 reloads the dashboard the same way the toolbar does, and F11 closes the form.
            Select Case e.KeyCode
                Case Keys.F5
                    CargarDashboard()
                Case Keys.F11
                    Cerrar()
            End Select
        Catch ex As Exception
            'No hacer nada
        End Try
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Cerrar()
    End Sub

    ''' <summary>
    ''' Two toolbar items share this handler, and both save to the per-dashboard file that
    ''' CargarDashboard reads on first load.
    ''' </summary>
    Private Sub BBI_GuardarLayout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_GuardarLayout.ItemClick, BBI_GuardarLayout2.ItemClick
        Dim a As String
        a = ArchivoLayout()
        If GuardarLayout(a) Then DarMensaje("Layout guardado")
    End Sub

    Private Sub BBI_GuardarLayoutComo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_GuardarLayoutComo.ItemClick
        Try
            Dim a As String = ArchivoLayout()
            ' The dialog starts at the default layout path, but the user may save anywhere; only
            ' the default file is read automatically.
            Dim sfd As New SaveFileDialog()
            sfd.FileName = a
            If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                a = sfd.FileName
                GuardarLayout(a)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_LeerLayout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_LeerLayout.ItemClick
        Try
            Dim ofd As New OpenFileDialog()
            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim a As String
                a = ofd.FileName
                ' Applies the chosen layout to the current viewer only; it is not copied to the
                ' default file.
                If File.Exists(a) Then LeerLayout(a)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_AbrirCarpetaDeLayout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_AbrirCarpetaDeLayout.ItemClick
        Try
            ' Opens the layout folder using the "open" verb so the user can manage the saved
            ' files.
            EjecutarArchivo(CarpetaLayout(), "", "", ProcessWindowStyle.Normal, "open", 0)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BBI_VistaPrevia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_VistaPrevia.ItemClick
        Try
            _dv.ShowPrintPreview()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Actualizar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Actualizar.ItemClick
        Try
            CargarDashboard()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub XF_Dashboard_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' _formActivado limits this to the first activation, so regaining focus later does not
            ' reload.
            If Not _formActivado Then
                _formActivado = True
                If _cargarAlActivar And Not _soloImpresion Then
                    CargarDashboard()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCargarDashboard_Click(sender As Object, e As EventArgs) Handles BCargarDashboard.Click
        CargarDashboard()
    End Sub

    Private Sub TimerCargaDatos_Tick(sender As Object, e As EventArgs) Handles TimerCargaDatos.Tick
        Try
            If _msCargaInicial > 0 Then
                'Se está utilizando la carga del formulario activándolo y el tiempo de carga
                Dim s As Integer = SegundosInactividad() * 1000
                If s > _msCargaInicial Then
                    TimerCargaDatos.Enabled = False
                    ' Zeroing the value sends every later tick to the refresh branch below.
                    _msCargaInicial = 0
                    CargarDashboard()
                    ' The interval switches from the inactivity check to the refresh period; if no
                    ' refresh is set, the timer stays off.
                    If _msRefrescar > 0 Then
                        'Se debe seguir refrescando
                        TimerCargaDatos.Interval = _msRefrescar
                        TimerCargaDatos.Enabled = True
                    End If
                End If
            Else
                'Ya está cargado, refrescar a los intervalos indicados
                TimerCargaDatos.Enabled = False
                ' Disabling before and re-enabling after the load restarts the interval, so the
                ' next refresh is counted from the end of this load.
                CargarDashboard()
                TimerCargaDatos.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BBI_Info_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Info.ItemClick
        Try
            ' Shows the code, the definition path and the refresh period in milliseconds, where 0
            ' means no refresh.
            Dim s As String = "Dashboard: " & _codigoDashboard
            s &= vbCrLf & "Ruta: " & _archivoXML
            s &= vbCrLf & "Milisegundos refresco: " & _msRefrescar
            MsgBox(s)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class

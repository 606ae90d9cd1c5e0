' Builds the search filter for a list of jornadas from a structure combo and a from/to date pair,
' and calls RellenaLista(True) whenever either changes. Load sets default dates, fills the combo
' and auto-hides the filter panel. Closing stores the dates and panel state with
' PropiedadesGuardar, and Shown reapplies the dock style kept in the panel Tag. The two date
' editors share four flags. These flags stop the corrective assignments that keep Desde no later
' than Hasta from re-entering the handlers, and they postpone the refresh while a calendar popup
' is open until it closes.
Imports StrExtensiones
Imports NorsaNia
Imports Comunes.TablaBase
Imports System.ComponentModel
Imports DevExpress.XtraBars.Docking

Public Class FrmMaestro_Jornadas
    Inherits NorsaNia.FMaestro

#Region "Contructor"

    ''' <summary>
    ''' The master and filter go to the base form before the designer controls are created.
    ''' </summary>
    Public Sub New(ByVal maestro_ As NorsaNia.__Maestro,
                   Optional ByVal filtro_ As String = "")
        MyBase.New(maestro_, filtro_)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Casts the base Z_Maestro to __Jornadas; DB and the combo fill in Load both go through it.
    ''' </summary>
    Private ReadOnly Property Jornadas() As __Jornadas
        Get
            Return Z_Maestro
        End Get
    End Property
    Private ReadOnly Property DB() As SW.__DB
        Get
            Return Jornadas.DB
        End Get
    End Property
    Friend ReadOnly Property FiltroRama() As String
        Get
            Return Z_Filtro
        End Get
    End Property

    ''' -----------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Devuelve el Filtro </summary>
    ''' <history>
    '''     [20-03-2019]     
    ''' </history>
    ''' -----------------------------------------------------------------------------------------------------------
    Friend ReadOnly Property FiltroBusqueda(Optional ByVal AddFechas As Boolean = True) As String
        Get
            ' Conditions are joined as "<cond><CRLF> AND <cond>", so either part may appear alone
            ' or the result may be empty.
            Dim rtn As String = ""

            Try
                Dim rtn_Personal As String = cb_Estructura.Text

                ' A condition is added only when the selection is a ComboItem with a non-null
                ' Value, so the typed combo text alone never filters.
                Dim objEstructura As Comunes.ComboBoxEdit.ComboItem = cb_Estructura.SelectedItem
                If (Not objEstructura Is Nothing AndAlso Not objEstructura.Value Is Nothing) Then
                    rtn_Personal = $"Estructura in ({DB.A_Texto(objEstructura.Value, "")})"
                    If (rtn <> "") Then rtn &= $"{vbCrLf} AND {rtn_Personal}" Else rtn = rtn_Personal
                End If

                If (AddFechas) Then
                    ' BETWEEN is inclusive at both ends, and the dates are formatted by
                    ' DB.SQL.A_Fecha.
                    Dim rtn_Fechas As String = $"Fecha BETWEEN {DB.SQL.A_Fecha(ce_FechaDesde.DateTime, False)} AND {DB.SQL.A_Fecha(ce_FechaHasta.DateTime, False)}"
                    If (rtn <> "") Then rtn &= $"{vbCrLf} AND {rtn_Fechas}" Else rtn = rtn_Fechas
                End If

            Catch ex As Exception
                ' Any failure while reading the controls yields an empty string rather than a
                ' partial filter.
                rtn = ""
            End Try

            Return rtn

        End Get
    End Property

#End Region

#Region "Form"

    Private Sub FrmMaestro_Accesos_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The default range is eleven days ago through yesterday; if today is the 20th, it runs
        ' from the 9th to the 19th.
        ce_FechaDesde.DateTime = Now.Date.AddDays(-11)
        ce_FechaHasta.DateTime = Now.Date.AddDays(-1)

        Dim rtn As String = "{OmitirAnulados}"
        Dim Filtro As String = FiltroRama
        If Filtro <> "" Then rtn &= " AND " & Filtro
        Jornadas.Estructuras.WinRellenaCombo(cb_Estructura, False, "", True)

        ' The panel is always reset to left-docked and auto-hidden here; Shown then reapplies the
        ' dock style saved on closing.
        DckPnl_Filtros.Dock = DockingStyle.Left
        DckPnl_Filtros.Visibility = DockVisibility.AutoHide

    End Sub

    Private Sub FrmMaestro_Accesos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Tag carries the dock style that Closing copied into it; a failed conversion is
            ' ignored and the left dock stays.
            If DckPnl_Filtros.Tag IsNot Nothing Then DckPnl_Filtros.Dock = CInt(DckPnl_Filtros.Tag)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmMaestro_Accesos_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The dock is copied into Tag so that it is persisted under the property name "Tag".
        DckPnl_Filtros.Tag = DckPnl_Filtros.Dock
        ' The two arrays pair by position: each control is saved with the property name at the
        ' same index.
        PropiedadesGuardar({ce_FechaDesde, ce_FechaHasta, DckPnl_Filtros, DckPnl_Filtros},
                           {"DateTime", "DateTime", "Tag", "Visibility"})
    End Sub

    ''' <summary>
    ''' Returns False only when Desde is later than Hasta; equal dates are a valid range.
    ''' </summary>
    Public Function ValidateRange() As Boolean

        If ((ce_FechaDesde.DateTime > ce_FechaHasta.DateTime) Or (ce_FechaHasta.DateTime < ce_FechaDesde.DateTime)) Then
            Return False
        Else
            Return True
        End If

    End Function


    ' Estado de calendrio,  editor, ..
    Private _FechasValidandoEditores As Boolean = False     ' utilizado para evitar "bucles infinitos" 
    Private _FechasCalendarioDesdeAbierto As Boolean = False    ' Indica que el usuario est abriendo el calendario de "Desde"
    Private _FechasCalendarioHastaAbierto As Boolean = False    ' Indica que el usuario est abriendo el calendario de "Hasta"
    ''' <summary>
    ''' Set by EditValueChanged and cleared after the refresh, so Closed refreshes only if the value
    ''' actually changed during the popup.
    ''' </summary>
    Private _FechasDeteccionCambioValor As Boolean = False      ' utilizado para saber si hay un cambio


    ''' <summary>
    ''' While this flag is set, EditValueChanged defers validation and refresh to Closed.
    ''' </summary>
    Private Sub ce_FechaDesde_BeforePopup(sender As Object, e As EventArgs) Handles ce_FechaDesde.BeforePopup
        _FechasCalendarioDesdeAbierto = True
    End Sub
    Private Sub ce_FechaDesde_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ce_FechaDesde.Closed
        ' The guard is raised first so that moving ce_FechaHasta below does not run its
        ' EditValueChanged handler.
        _FechasValidandoEditores = True

        _FechasCalendarioDesdeAbierto = False
        If _FechasDeteccionCambioValor Then
            If (Not ValidateRange()) Then
                ' For example, if Desde is picked as the 25th while Hasta is the 19th, Hasta
                ' becomes the 25th.
                ce_FechaHasta.DateTime = ce_FechaDesde.DateTime     ' para no variar el rango, no varia el Desde, mueve el Hasta

            Else
                m_dtLastDesde = ce_FechaDesde.DateTime

            End If
            ' cambiar rango guarda al salir
            RellenaLista(True)

            _FechasDeteccionCambioValor = False
        End If

        _FechasValidandoEditores = False
    End Sub
    ''' <summary>
    ''' A change typed by the user is handled at once; a change made while the popup is open is only
    ''' marked for Closed.
    ''' </summary>
    Private Sub ce_FechaDesde_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaDesde.EditValueChanged
        If Not _FechasValidandoEditores Then

            _FechasValidandoEditores = True
            _FechasDeteccionCambioValor = True
            If Not _FechasCalendarioDesdeAbierto Then
                If (Not ValidateRange()) Then
                    ce_FechaHasta.DateTime = ce_FechaDesde.DateTime     ' para no variar el rango, no varia el Desde, mueve el Hasta

                Else
                    m_dtLastDesde = ce_FechaDesde.DateTime

                End If
                ' cambiar rango Refresca y guarda al salir
                RellenaLista(True)

                _FechasDeteccionCambioValor = False

            End If

            _FechasValidandoEditores = False
        End If
    End Sub

    Private Sub ce_FechaHasta_BeforePopup(sender As Object, e As EventArgs) Handles ce_FechaHasta.BeforePopup
        _FechasCalendarioHastaAbierto = True
    End Sub
    ''' <summary>
    ''' Mirrors the Desde handler, but an invalid range moves Desde instead of Hasta.
    ''' </summary>
    Private Sub ce_FechaHasta_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ce_FechaHasta.Closed
        _FechasValidandoEditores = True

        _FechasCalendarioHastaAbierto = False
        If _FechasDeteccionCambioValor Then
            If (Not ValidateRange()) Then
                ' For example, if Hasta is picked as the 5th while Desde is the 9th, Desde becomes
                ' the 5th.
                ce_FechaDesde.DateTime = ce_FechaHasta.DateTime     ' para no variar el rango, no varia el Hasta, mueve el Desde

            Else
                m_dtLastHasta = ce_FechaHasta.DateTime

            End If
            ' cambiar rango guarda al salir
            RellenaLista(True)

            _FechasDeteccionCambioValor = False
        End If

        _FechasValidandoEditores = False
    End Sub
    ''' <summary>
    ''' The guard is checked so that the assignment made by the Desde handlers does not trigger a
    ''' second refresh here.
    ''' </summary>
    Private Sub ce_FechaHasta_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaHasta.EditValueChanged
        If Not _FechasValidandoEditores Then

            _FechasValidandoEditores = True
            _FechasDeteccionCambioValor = True
            If Not _FechasCalendarioHastaAbierto Then
                If (Not ValidateRange()) Then
                    ce_FechaDesde.DateTime = ce_FechaHasta.DateTime     ' para no variar el rango, no varia el Hasta, mueve el Desde

                Else
                    m_dtLastHasta = ce_FechaHasta.DateTime

                End If
                ' Refresca y guarda al salir
                RellenaLista(True)

                _FechasDeteccionCambioValor = False

            End If

            _FechasValidandoEditores = False
        End If
    End Sub

    ''' <summary>
    ''' These hold the last end dates that passed ValidateRange, starting at today 00:00:01 and
    ''' 23:59:59.
    ''' </summary>
    Private m_dtLastDesde As DateTime = New DateTime(Today.Year, Today.Month, Today.Day, 0, 0, 1)
    Private m_dtLastHasta As DateTime = New DateTime(Today.Year, Today.Month, Today.Day, 23, 59, 59)

    Private Sub cb_Estructura_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_Estructura.SelectedValueChanged
        With cb_Estructura
            ' Clearing the selection does not refresh the list; only selecting an item does.
            If (Not .SelectedItem Is Nothing) Then RellenaLista(True)
        End With
    End Sub

#End Region

End Class

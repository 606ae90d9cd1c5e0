Public Class FrmMaestro_TarjetasPrestamo
    Inherits NorsaNia.FMaestro

#Region "Declaraciones"

    Dim _FechasValidandoEditores As Boolean = False
    Dim _FechasCalendarioDesdeAbierto As Boolean = False
    Dim _FechasCalendarioHastaAbierto As Boolean = False
    Dim _FechasDeteccionCambioValor As Boolean = False
    Dim m_dtLastDesde As New Date(Today.Year, Today.Month, Today.Day, 0, 0, 1)
    Dim m_dtLastHasta As New Date(Today.Year, Today.Month, Today.Day, 23, 59, 59)

    Private ReadOnly Property TarjetasPrestamo As __TarjetasPrestamo
        Get
            ' The cast throws if the master passed to New is not a __TarjetasPrestamo.
            Return CType(Z_Maestro, __TarjetasPrestamo)
        End Get
    End Property

    Private ReadOnly Property DB As SW.__DB
        Get
            Return TarjetasPrestamo.DB
        End Get
    End Property

    Friend ReadOnly Property FiltroRama As String
        Get
            Return Z_Filtro
        End Get
    End Property

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' With AddFechas False, or with no conditions built, this returns an empty string.
    ''' </summary>
    Friend ReadOnly Property FiltroBusqueda(Optional ByVal AddFechas As Boolean = True) As String
        Get
            Dim s As String = ""

            If AddFechas Then
                Dim strFechas As String

                ' When checked, the date editors are ignored entirely and every loan without a
                ' return date is listed, however old it is.
                If chk_PendientesDevolucion.Checked Then
                    strFechas = "{Alias}FechaDevolucion IS NULL"
                    If s <> "" Then s &= vbCrLf & " AND " & strFechas Else s = strFechas
                Else
                    strFechas = "{0} BETWEEN {1} AND {2}"
                    ' Hasta is pushed one day forward so loans made during the Hasta day itself
                    ' fall inside the range. For example, Desde 15 and Hasta 16 give 15 00:00 to
                    ' 17 00:00, assuming both editors hold dates at midnight.
                    strFechas = String.Format(strFechas, "{Alias}FechaPrestamo", DB.SQL.A_Fecha(ce_FechaDesde.DateTime, True), DB.SQL.A_Fecha(ce_FechaHasta.DateTime.AddDays(1), True)) 'sumamos 1 día a fecha hasta para que salgan los datos del mismo día del calendario
                    If s <> "" Then s &= vbCrLf & " AND " & strFechas Else s = strFechas
                End If
            End If

            ' The {Alias} placeholder is replaced with the table alias so the condition works
            ' inside aliased queries.
            If s <> "" Then s = s.Replace("{Alias}", TarjetasPrestamo.AliasTabla(True))

            Return s
        End Get
    End Property

#End Region

#Region "Generales"

    Public Sub New(maestro_ As NorsaNia.__Maestro, Optional ByVal filtro_ As String = "")
        MyBase.New(maestro_, filtro_)

        InitializeComponent()

    End Sub

    Private Sub FrmMaestro_Accesos_Load(sender As Object, e As EventArgs) Handles Me.Load

        ce_FechaDesde.DateTime = Now.Date
        ce_FechaHasta.DateTime = Now.Date.AddDays(1)

        DckPnl_Filtros.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        DckPnl_Filtros.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide

    End Sub

    Private Sub FrmMaestro_Accesos_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            ' Load forces Left/AutoHide first, then this applies the saved side. If the cast
            ' fails, the Load docking stays in place.
            If DckPnl_Filtros.Tag IsNot Nothing Then DckPnl_Filtros.Dock = CType(DckPnl_Filtros.Tag, DevExpress.XtraBars.Docking.DockingStyle)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FrmMaestro_Accesos_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' The dock side is copied into Tag because Tag, not Dock, is in the saved property list.
        ' Shown reads it back from Tag.
        DckPnl_Filtros.Tag = DckPnl_Filtros.Dock

        ' Both arrays are matched by position, so their order must stay aligned. The panel appears
        ' twice so that Tag and Visibility are saved as two separate entries.
        PropiedadesGuardar({ce_FechaDesde, ce_FechaHasta, chk_PendientesDevolucion, DckPnl_Filtros, DckPnl_Filtros}, {"DateTime", "DateTime", "Checked", "Tag", "Visibility"})
    End Sub

    ''' <summary>
    ''' Equal dates count as a valid range.
    ''' </summary>
    Public Function ValidateRange() As Boolean
        If ce_FechaDesde.DateTime > ce_FechaHasta.DateTime Or ce_FechaHasta.DateTime < ce_FechaDesde.DateTime Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub ce_FechaDesde_BeforePopup(sender As Object, e As EventArgs) Handles ce_FechaDesde.BeforePopup
        _FechasCalendarioDesdeAbierto = True
    End Sub

    Private Sub ce_FechaDesde_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ce_FechaDesde.Closed
        ' The guard is raised before writing the other editor so that editor's EditValueChanged
        ' handler skips its own check.
        _FechasValidandoEditores = True
        _FechasCalendarioDesdeAbierto = False
        If _FechasDeteccionCambioValor Then
            If Not ValidateRange() Then
                ce_FechaHasta.DateTime = ce_FechaDesde.DateTime
            Else
                m_dtLastDesde = ce_FechaDesde.DateTime
            End If
            RellenaLista(True)
            _FechasDeteccionCambioValor = False
        End If
        _FechasValidandoEditores = False
    End Sub

    Private Sub ce_FechaDesde_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaDesde.EditValueChanged
        ' Al cambiar la fecha Desde comprueba que no sea superior a Hasta, en ese caso le daremos a Hasta el mismo valor
        ' que a Desde.
        ' _FechasValidandoEditores nos sirve para saber que el evento ce_FechaDesde_EditValueChanged se ha lanzado en el siguente
        ' código, cuando sucede esto nos salimos ya que el código está controlado sin necesidad de volver a entrar.
        If _FechasValidandoEditores Then Exit Sub
        _FechasValidandoEditores = True
        _FechasDeteccionCambioValor = True

        ' El editor está abierto, salimos sin comprobar nada, cuando se cierre (ce_FechaDesde_Closed)
        ' ya haremos las comprobaciones
        If _FechasCalendarioDesdeAbierto Then
            _FechasValidandoEditores = False
            Exit Sub
        End If

        If Not ValidateRange() Then
            ce_FechaHasta.DateTime = ce_FechaDesde.DateTime
        Else
            m_dtLastDesde = ce_FechaDesde.DateTime
        End If
        RellenaLista(True)

        _FechasDeteccionCambioValor = False
        _FechasValidandoEditores = False
    End Sub

    Private Sub ce_FechaHasta_BeforePopup(sender As Object, e As EventArgs) Handles ce_FechaHasta.BeforePopup
        _FechasCalendarioHastaAbierto = True
    End Sub

    Private Sub ce_FechaHasta_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ce_FechaHasta.Closed
        _FechasValidandoEditores = True
        _FechasCalendarioHastaAbierto = False

        If _FechasDeteccionCambioValor Then ' Si cambió el valor al cerrar el calendario...

            If Not ValidateRange() Then
                ce_FechaDesde.DateTime = ce_FechaHasta.DateTime
            Else
                m_dtLastHasta = ce_FechaHasta.DateTime

            End If
            RellenaLista(True)

            _FechasDeteccionCambioValor = False
        End If

        _FechasValidandoEditores = False
    End Sub

    Private Sub ce_FechaHasta_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaHasta.EditValueChanged
        ' Al cambiar la fecha Hasta comprueba que no sea inferior a Desde, en ese caso le daremos a Desde el mismo valor
        ' que a Hasta.
        ' _FechasValidandoEditores nos sirve para saber que el evento ce_FechaHasta_EditValueChanged se ha lanzado en el siguente
        ' código, cuando sucede esto nos salimos ya que el código está controlado sin necesidad de volver a entrar.
        If _FechasValidandoEditores Then Exit Sub
        _FechasValidandoEditores = True
        _FechasDeteccionCambioValor = True

        ' El editor está abierto, salimos sin comprobar nada, cuando se cierre (ce_FechaHasta_Closed)
        ' ya haremos las comprobaciones
        If _FechasCalendarioHastaAbierto Then
            _FechasValidandoEditores = False
            Exit Sub
        End If
        If Not ValidateRange() Then
            ce_FechaDesde.DateTime = ce_FechaHasta.DateTime
        Else
            m_dtLastHasta = ce_FechaHasta.DateTime
        End If
        RellenaLista(True)
        _FechasDeteccionCambioValor = False
        _FechasValidandoEditores = False
    End Sub

    Private Sub chk_PendientesDevolucion_CheckedChanged(sender As Object, e As EventArgs) Handles chk_PendientesDevolucion.CheckedChanged
        ' The editors are disabled because the pending-return filter does not use them.
        ce_FechaDesde.Enabled = Not chk_PendientesDevolucion.Checked
        ce_FechaHasta.Enabled = Not chk_PendientesDevolucion.Checked
        RellenaLista(True)
    End Sub


#End Region
End Class

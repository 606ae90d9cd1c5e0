' A master form for inspections that filters by terminal and by date range, and calls
' RellenaLista(True) whenever a filter changes. FiltroBusqueda joins the terminal condition and
' the date range into one condition string, while FiltroEditar gives only the terminal condition.
' The two date editors share four flags: BeforePopup marks a calendar as open, EditValueChanged
' only records a change while that calendar is open, and Closed then applies it, so one pick gives
' one reload. The validating flag keeps each editor's correction of the other from re-entering
' these handlers. Closing saves the terminal selection and the filter panel state, and Shown
' restores the panel's docking from its Tag.
Imports SL.ConfigDB, SL.Almacen, SL.FuncionesComunes
Public Class FrmMaestro_Inspecciones

#Region "Captura de cambios en las fechas del filtro"
    'Dado que la captura de eventos de cambios no nos es posible hacerlo desde la propiedad,
    'usaremos directamente los manejadores del Closed y del EventValueChanged
    'Sin embargo debemos detectar esta selección mediante una variable y evitar que se produzca
    'un reintento de entrada para volver a tratar la misma fecha
    Private _FechasValidandoEditores As Boolean = False
    Private _FechasCalendarioDesdeAbierto As Boolean = False
    Private _FechasCalendarioHastaAbierto As Boolean = False
    Private _FechasDeteccionCambioValor As Boolean = False
#End Region

#Region "Propiedades"

    Private ReadOnly Property Inspecciones As __Inspecciones
        Get
            ' CType throws if the master passed to the constructor is not an __Inspecciones.
            Return CType(Z_Maestro, __Inspecciones)
        End Get
    End Property

    Friend ReadOnly Property FiltroRama() As String
        Get
            Return Me.Z_Filtro
        End Get
    End Property
    Friend ReadOnly Property FiltroEditar() As String
        Get
            ' Since filtro starts empty, the AND branch below never runs, and the result is either
            ' "Terminal=<value>" or an empty string when no item or no item value is selected.
            Dim filtro As String = ""
            Dim sTerminal As String = Me.cb_Terminal.Text
            Dim cbi As Comunes.ComboBoxEdit.ComboItem = CType(Me.cb_Terminal.SelectedItem, Comunes.ComboBoxEdit.ComboItem)

            If cbi IsNot Nothing AndAlso cbi.Value IsNot Nothing Then
                sTerminal = String.Format("Terminal={0}", Me.Inspecciones.DB.A_Texto(cbi.Value, ""))
                If filtro <> "" Then
                    filtro += vbCrLf & " AND " & sTerminal
                Else
                    filtro = sTerminal
                End If
            End If
            Return filtro
        End Get
    End Property

    Friend ReadOnly Property FiltroBusqueda() As String
        Get
            Dim filtro As String = ""
            Dim sTerminal As String = Me.cb_Terminal.Text
            Dim cbi As Comunes.ComboBoxEdit.ComboItem = CType(Me.cb_Terminal.SelectedItem, Comunes.ComboBoxEdit.ComboItem)

            If cbi IsNot Nothing AndAlso cbi.Value IsNot Nothing Then
                ' Unlike FiltroEditar, rows with no terminal also match, so a chosen terminal
                ' still lists inspections that have none.
                sTerminal = String.Format("(Terminal IS NULL OR Terminal IN ({0}))", Me.Inspecciones.DB.A_Texto(cbi.Value, ""))
                If filtro <> "" Then
                    filtro += vbCrLf & " AND " & sTerminal
                Else
                    filtro = sTerminal
                End If
            End If
            ' The upper bound is Hasta plus one day, so times later on the Hasta day fall inside
            ' the range; with both editors on 5 March, the range runs from 5 March to 6 March.
            Dim sFechas =
            String.Format("Fecha BETWEEN {0} AND {1}",
                          Me.Inspecciones.DB.SQL.A_Fecha(ce_FechaDesde.DateTime, True),
                          Me.Inspecciones.DB.SQL.A_Fecha(ce_FechaHasta.DateTime.AddDays(1), True))

            If filtro <> "" Then
                filtro += vbCrLf & " AND " & sFechas
            Else
                filtro = sFechas
            End If
            Return filtro
        End Get
    End Property

#End Region
    ''' <summary>
    ''' These start as today's first and last second and are updated only when a handler finds the
    ''' range valid.
    ''' </summary>
    Private m_dtLastDesde As New DateTime(Today.Year, Today.Month, Today.Day, 0, 0, 1)
    Private m_dtLastHasta As New DateTime(Today.Year, Today.Month, Today.Day, 23, 59, 59)

#Region "Constructores & Destructores"

    Public Sub New(maestro_ As NorsaNia.__Maestro, Optional filtro_ As String = "")
        MyBase.New(maestro_, filtro_)

        InitializeComponent()

    End Sub
#End Region

#Region "Form Events"

    Private Sub FrmMaestro_Accesos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both editors start on today, so the first search covers a single day.
        ce_FechaDesde.DateTime = Now.Date
        ce_FechaHasta.DateTime = Now.Date


        With Me.Inspecciones
            .Terminales.WinRellenaCombo(cb_Terminal, True, "", False)
        End With

        Me.DckPnl_Filtros.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DckPnl_Filtros.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
    End Sub


    Private Sub FrmMaestro_Accesos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Tag holds the DockingStyle stored in Closing; if the cast fails, the exception is
            ' swallowed and the Left docking set in Load stays.
            If Me.DckPnl_Filtros.Tag IsNot Nothing Then Me.DckPnl_Filtros.Dock = CType(Me.DckPnl_Filtros.Tag, DevExpress.XtraBars.Docking.DockingStyle)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmMaestro_Accesos_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The dock style is copied into Tag so it can be saved as a property and restored in
        ' Shown.
        Me.DckPnl_Filtros.Tag = Me.DckPnl_Filtros.Dock
        ' The two arrays pair by position: cb_Terminal gives SelectedIndex, and the panel gives
        ' Tag and then Visibility.
        MyBase.PropiedadesGuardar({Me.cb_Terminal, Me.DckPnl_Filtros, Me.DckPnl_Filtros}, {"SelectedIndex", "Tag", "Visibility"})
    End Sub

#End Region

#Region "Controles"
    ''' <summary>
    ''' El rango de fechas es válido (o no) que cumpla desde &lt; hasta y
    ''' hasta &gt; desde
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ValidateRange() As Boolean
        ' Both tests express the same condition, so this returns False only when Desde is later
        ' than Hasta; equal dates count as valid.
        If Me.ce_FechaDesde.DateTime > Me.ce_FechaHasta.DateTime Or Me.ce_FechaHasta.DateTime < Me.ce_FechaDesde.DateTime Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub ce_FechaDesde_BeforePopup(sender As Object, e As System.EventArgs) Handles ce_FechaDesde.BeforePopup
        _FechasCalendarioDesdeAbierto = True
    End Sub

    Private Sub ce_FechaDesde_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ce_FechaDesde.Closed
        ' Setting the flag first keeps the change to the other editor from starting its own
        ' EditValueChanged work.
        _FechasValidandoEditores = True
        _FechasCalendarioDesdeAbierto = False
        ' This runs only if a value change was recorded while the calendar was open; closing it
        ' without a pick does nothing.
        If _FechasDeteccionCambioValor Then
            If Not Me.ValidateRange() Then
                ' Hasta is pulled up to Desde: with Desde 10 and Hasta 8, Hasta becomes 10.
                ce_FechaHasta.DateTime = ce_FechaDesde.DateTime
            Else
                m_dtLastDesde = ce_FechaDesde.DateTime
            End If
            Me.RellenaLista(True)
            _FechasDeteccionCambioValor = False
        End If
        _FechasValidandoEditores = False
    End Sub

    Private Sub ce_FechaDesde_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaDesde.EditValueChanged
        If Not _FechasValidandoEditores Then
            _FechasValidandoEditores = True
            _FechasDeteccionCambioValor = True
            ' A typed change is applied at once, but with the calendar open the change is only
            ' flagged and Closed finishes it.
            If Not _FechasCalendarioDesdeAbierto Then
                If Not Me.ValidateRange() Then
                    ce_FechaHasta.DateTime = ce_FechaDesde.DateTime
                Else
                    m_dtLastDesde = ce_FechaDesde.DateTime
                End If
                Me.RellenaLista(True)
                _FechasDeteccionCambioValor = False
            End If
            _FechasValidandoEditores = False
        End If
    End Sub

    Private Sub ce_FechaHasta_BeforePopup(sender As Object, e As System.EventArgs) Handles ce_FechaHasta.BeforePopup
        _FechasCalendarioHastaAbierto = True
    End Sub

    Private Sub ce_FechaHasta_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles ce_FechaHasta.Closed
        _FechasValidandoEditores = True
        _FechasCalendarioHastaAbierto = False
        ' This does the same as the Desde handler, but here Hasta wins the correction.
        If _FechasDeteccionCambioValor Then
            If Not Me.ValidateRange() Then
                ce_FechaDesde.DateTime = ce_FechaHasta.DateTime
            Else
                m_dtLastHasta = ce_FechaHasta.DateTime
            End If
            Me.RellenaLista(True)
            _FechasDeteccionCambioValor = False
        End If
        _FechasValidandoEditores = False
    End Sub

    Private Sub ce_FechaHasta_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaHasta.EditValueChanged
        If Not _FechasValidandoEditores Then
            _FechasValidandoEditores = True
            _FechasDeteccionCambioValor = True
            If Not _FechasCalendarioHastaAbierto Then
                If Not Me.ValidateRange() Then
                    ' Desde follows Hasta back: with Desde 10 and Hasta moved to 8, Desde becomes
                    ' 8.
                    ce_FechaDesde.DateTime = ce_FechaHasta.DateTime
                Else
                    m_dtLastHasta = ce_FechaHasta.DateTime
                End If
                Me.RellenaLista(True)
                _FechasDeteccionCambioValor = False
            End If
            _FechasValidandoEditores = False
        End If
    End Sub

    Private Sub cb_Terminal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cb_Terminal.SelectedValueChanged
        With Me.cb_Terminal
            ' The list reloads only when an item is selected, so clearing the selection leaves the
            ' current list.
            If .SelectedItem IsNot Nothing Then
                Me.RellenaLista(True)
            End If
        End With
    End Sub

#End Region

End Class

' Dialog for picking a start and end date that keeps the pair in order: if the start passes the
' end, or the end falls before the start, the other editor is set to the same value. Typed changes
' are checked at once in EditValueChanged. Changes made while a calendar popup is open are only
' flagged, and are checked when the popup closes. Shared flags stop a correction written to one
' editor from re-running its own handler. The toolbar buttons decide the DialogResult that the
' caller sees.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars

Public Class TBF_IntervaloFechas
#Region "Atributos"
    ''' <summary>
    ''' Copied into the form's DialogResult while closing. It starts as Cancel, so closing the form
    ''' any way other than Aceptar reports Cancel.
    ''' </summary>
    Private _DialogResult As DialogResult = DialogResult.Cancel
    Public Property FechaDesde() As Date
        Get
            Return ce_FechaDesde.DateTime
        End Get
        Set(ByVal value As Date)
            ce_FechaDesde.DateTime = value
        End Set
    End Property
    Public Property FechaHasta() As Date
        Get
            Return ce_FechaHasta.DateTime
        End Get
        Set(ByVal value As Date)
            ce_FechaHasta.DateTime = value
        End Set
    End Property
    ''' <summary>
    ''' Optional template editor. When it is set before the form loads, its mask and calendar
    ''' options are copied to both date editors.
    ''' </summary>
    Public Property DateEditor() As DevExpress.XtraEditors.DateEdit = Nothing
    Public Function ValidateRange() As Boolean
        ' True when the start is not after the end, so equal dates count as a valid range.
        If ce_FechaDesde.DateTime > ce_FechaHasta.DateTime Or ce_FechaHasta.DateTime < ce_FechaDesde.DateTime Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Set while a handler writes to an editor, so the EditValueChanged raised by that write is
    ''' ignored instead of starting another correction.
    ''' </summary>
    Dim _FechasValidandoEditores As Boolean = False
    Dim _FechasCalendarioDesdeAbierto As Boolean = False
    Dim _FechasCalendarioHastaAbierto As Boolean = False
    ''' <summary>
    ''' Shared by both editors: marks a change made while a popup was open, so the Closed handler
    ''' knows it still has to check the range.
    ''' </summary>
    Dim _FechasDeteccionCambioValor As Boolean = False
    ''' <summary>
    ''' These start at today 00:00:01 and 23:59:59, and take each value that passes the range check.
    ''' </summary>
    Private m_dtLastDesde As New Date(Today.Year, Today.Month, Today.Day, 0, 0, 1)
    Private m_dtLastHasta As New Date(Today.Year, Today.Month, Today.Day, 23, 59, 59)
#End Region
#Region "Controles v"
#Region "Fechas"
    Private Sub ce_FechaDesde_BeforePopup(sender As Object, e As EventArgs) Handles ce_FechaDesde.BeforePopup
        _FechasCalendarioDesdeAbierto = True
    End Sub
    Private Sub ce_FechaDesde_Closed(sender As Object, e As ClosedEventArgs) Handles ce_FechaDesde.Closed
        _FechasValidandoEditores = True
        _FechasCalendarioDesdeAbierto = False
        If _FechasDeteccionCambioValor Then
            If ValidateRange() = False Then
                ' Example: moving the start to the 10th while the end is the 5th makes the end the
                ' 10th too; the guard flag set above makes EditValueChanged skip this write.
                ce_FechaHasta.DateTime = ce_FechaDesde.DateTime
            Else
                m_dtLastDesde = ce_FechaDesde.DateTime
            End If
            _FechasDeteccionCambioValor = False
        End If
        _FechasValidandoEditores = False
    End Sub
    'Cuando cambia de fecha 
    Private Sub ce_FechaDesde_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaDesde.EditValueChanged
        If _FechasValidandoEditores = False Then
            _FechasValidandoEditores = True
            _FechasDeteccionCambioValor = True
            ' With the calendar open, each click changes the value, so the check waits for the
            ' Closed handler and the change flag stays set.
            If _FechasCalendarioDesdeAbierto = False Then
                If ValidateRange() = False Then
                    ce_FechaHasta.DateTime = ce_FechaDesde.DateTime
                Else
                    m_dtLastDesde = ce_FechaDesde.DateTime
                End If
                _FechasDeteccionCambioValor = False
            End If
            _FechasValidandoEditores = False
        End If
    End Sub
    Private Sub ce_FechaHasta_BeforePopup(sender As Object, e As EventArgs) Handles ce_FechaHasta.BeforePopup
        _FechasCalendarioHastaAbierto = True
    End Sub
    Private Sub ce_FechaHasta_Closed(sender As Object, e As ClosedEventArgs) Handles ce_FechaHasta.Closed
        _FechasValidandoEditores = True
        _FechasCalendarioHastaAbierto = False
        If _FechasDeteccionCambioValor Then
            If ValidateRange() = False Then
                ce_FechaDesde.DateTime = ce_FechaHasta.DateTime
            Else
                m_dtLastHasta = ce_FechaHasta.DateTime
            End If
            _FechasDeteccionCambioValor = False
        End If
        _FechasValidandoEditores = False
    End Sub
    Private Sub ce_FechaHasta_EditValueChanged(sender As Object, e As EventArgs) Handles ce_FechaHasta.EditValueChanged
        If _FechasValidandoEditores = False Then
            _FechasValidandoEditores = True
            _FechasDeteccionCambioValor = True
            If _FechasCalendarioHastaAbierto = False Then
                If ValidateRange() = False Then
                    ' Moving the end before the start pulls the start back to the end's value.
                    ce_FechaDesde.DateTime = ce_FechaHasta.DateTime
                Else
                    m_dtLastHasta = ce_FechaHasta.DateTime
                End If
                _FechasDeteccionCambioValor = False
            End If
            _FechasValidandoEditores = False
        End If
    End Sub
#End Region

#End Region
    ''' <summary>
    ''' This runs only once, on load, so DateEditor must be assigned before the form is shown.
    ''' </summary>
    Private Sub TBF_IntervaloFechas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.DateEditor IsNot Nothing Then
            With Me.ce_FechaDesde.Properties
                .Mask.EditMask = Me.DateEditor.Properties.Mask.EditMask
                .CalendarView = Me.DateEditor.Properties.CalendarView
                .CalendarDateEditing = Me.DateEditor.Properties.CalendarDateEditing
                .CalendarTimeEditing = Me.DateEditor.Properties.CalendarTimeEditing
            End With
            With Me.ce_FechaHasta.Properties
                .Mask.EditMask = Me.DateEditor.Properties.Mask.EditMask
                .CalendarView = Me.DateEditor.Properties.CalendarView
                .CalendarDateEditing = Me.DateEditor.Properties.CalendarDateEditing
                .CalendarTimeEditing = Me.DateEditor.Properties.CalendarTimeEditing
            End With
        End If
    End Sub
    Private Sub BBI_Aceptar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        _DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        _DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub TBF_IntervaloFechas_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Applies the result chosen by the buttons, replacing whatever DialogResult the close
        ' would otherwise carry.
        Me.DialogResult = _DialogResult
    End Sub
End Class

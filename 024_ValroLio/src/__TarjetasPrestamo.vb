' Keeps card-loan records in RH_TarjetasPrestamo on top of the base master class and adds return
' handling to the list form. WinForm_Maestro opens or reuses the list form. For a new form it adds
' four bar buttons and hooks SelectionChanged, so only the buttons that fit the current row or
' selection are shown. The click handlers ask for a date or a confirmation, write FechaDevolucion
' through Actualizar and refresh the list; the selection handlers run inside a transaction on the
' shared __Fichajes. The FormClosing handlers unhook everything and clear the fields, so the next
' call builds a fresh form and fresh buttons.
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports SW

Public Class __TarjetasPrestamo
    Inherits NorsaNia.__Maestro

    ''' <summary>
    ''' Shared owner object; it supplies the connection, the DB handle and the
    ''' Transaccion/TransaccionHay calls that the selection handlers wrap around their loops.
    ''' </summary>
    Private _Fichajes As __Fichajes
    ''' <summary>
    ''' Edit form currently being filled; it stays set until that same form raises FormClosing.
    ''' </summary>
    Private _FEdicion As NorsaNia.FEdicion = Nothing

#Region "Constructor"

    Public Sub New(Fichajes_ As __Fichajes)
        ' The key column is IdPrestamo, and the audit fields are named explicitly for Crear_DD;
        ' OmitirLogCrear is switched on just after.
        MyBase.New(Fichajes_.Conexion, "RH_TarjetasPrestamo", Crear_DD("RH_TarjetasPrestamo", "P", "IdPrestamo", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 50),
                   "Tarjetas Prestamo")
        _Fichajes = Fichajes_
        OmitirLogCrear = True
    End Sub

#End Region 'Constructor

#Region "BBDD"

    ''' <summary>
    ''' Passes through the DB of the shared __Fichajes, so every master built on the same object
    ''' uses one database handle.
    ''' </summary>
    Public ReadOnly Property DB As SW.__DB
        Get
            Return _Fichajes.DB
        End Get
    End Property 'DB

#End Region 'BBDD

    ''' <summary>
    ''' Sets up the FechaPrestamo and FechaDevolucion editors when they exist; any exception is
    ''' swallowed and True is always returned, so a layout problem never stops the edit form from
    ''' opening.
    ''' </summary>
    Public Overrides Function WinForm_EdicionRelleno(ff As NorsaNia.FEdicion) As Boolean
        Try
            _FEdicion = ff
            ' The handler is attached each time an edit form is filled; FEdicion_FormClosing
            ' detaches it again.
            AddHandler _FEdicion.FormClosing, AddressOf FEdicion_FormClosing

            With _FEdicion
                Dim C As Control = Nothing

                C = .DimeControl("FechaPrestamo")
                ' The TypeOf check guards the DirectCast: a missing control or a different editor
                ' type is simply left untouched.
                If C IsNot Nothing AndAlso TypeOf C Is DevExpress.XtraEditors.DateEdit Then
                    With DirectCast(C, DevExpress.XtraEditors.DateEdit)
                        With .Properties
                            .CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.True
                            .CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
                        End With 'Properties
                        ' Only new records get the current date and time; existing records keep
                        ' their stored loan date, and FechaDevolucion below is never defaulted.
                        If _FEdicion.EsNuevo Then
                            .DateTime = Now
                        End If 'Es nuevo
                    End With 'DevExpress.XtraEditors.DateEdit
                End If 'C IsNot Nothing AndAlso TypeOf C Is DevExpress.XtraEditors.DateEdit

                C = .DimeControl("FechaDevolucion")
                If C IsNot Nothing AndAlso TypeOf C Is DevExpress.XtraEditors.DateEdit Then
                    With DirectCast(C, DevExpress.XtraEditors.DateEdit)
                        With .Properties
                            .CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.True
                            .CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
                        End With 'Properties
                    End With 'DevExpress.XtraEditors.DateEdit
                End If 'C IsNot Nothing AndAlso TypeOf C Is DevExpress.XtraEditors.DateEdit

            End With
        Catch ex As Exception
        End Try
        Return True
    End Function ' WinForm_EdicionRelleno

    Private Sub FEdicion_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        ' The handler detaches itself from whichever form raised the event, and clears _FEdicion
        ' only if that form is still the tracked one, so closing an older form cannot drop a newer
        ' one.
        RemoveHandler DirectCast(sender, NorsaNia.FEdicion).FormClosing, AddressOf FEdicion_FormClosing
        If _FEdicion Is sender Then _FEdicion = Nothing
    End Sub

#Region "Maestro"

    ''' <summary>
    ''' List form that owns the four buttons; it is Nothing when no form is open, and the click
    ''' handlers dereference it without checking.
    ''' </summary>
    Private _FMaestroTarjetasPrestamo As FrmMaestro_TarjetasPrestamo


    ''' <summary>
    ''' Writes the return date only while FechaDevolucion is null. A row that is already returned
    ''' keeps its original date and counts as success (True), so re-running over a mixed selection
    ''' is harmless.
    ''' </summary>
    Private Function Devolucion(Actual As DataRow, FechaHora_ As Date) As Boolean
        Dim OK As Boolean = True
        If Actual("FechaDevolucion") Is DBNull.Value Then
            Dim Id As Integer = CInt(Actual(CampoId))
            With Actual
                OK = Actualizar(Id, New String() {"FechaDevolucion"}, New Object() {FechaHora_}, Nothing, "", False, False, True)
            End With '.Actual
        End If
        Return OK
    End Function 'Devolucion

    ''' <summary>
    ''' Single-row return: it needs a current row, and the date prompt defaults to now. No
    ''' transaction is opened because only one Actualizar call can happen; the list is refreshed
    ''' only when the update succeeds.
    ''' </summary>
    Private Sub BBI_Actual_Devolucion_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim Qué As String = "Devolución (Actual)"

        Try
            If _FMaestroTarjetasPrestamo.FilaActual Is Nothing Then Exit Sub

            Dim RR As System.Windows.Forms.DialogResult() = {DialogResult.OK}
            Dim Fecha_ = PedirFecha(Qué, "Indique la fecha y hora de devolución de la tarjeta:", Date.Now, "g", True, DevExpress.Utils.DefaultBoolean.True, DevExpress.XtraEditors.Repository.CalendarView.Vista, _FMaestroTarjetasPrestamo)
            ' PedirFecha returns Nothing when the user cancels, which is reported and ends the
            ' handler before anything is written.
            If Fecha_ Is Nothing Then
                DarMensaje(Qué, "Operación cancelada", RR, SystemIcons.Information)
                Exit Sub
            End If 'Fecha_
            Dim Salida As Date = CDate(Fecha_)

            Dim OK As Boolean = Devolucion(_FMaestroTarjetasPrestamo.FilaActual, Salida)
            If OK Then
                _FMaestroTarjetasPrestamo.RellenaLista(False)
                DarMensaje(Qué, "Registro actualizado correctamente", RR, SystemIcons.Information)
            End If 'OK
        Catch ex As Exception
            Util.MostrarError(ex, Qué)
        End Try
    End Sub 'BBI_Actual_Devolucion_ItemClick

    ''' <summary>
    ''' Applies the single-row Devolucion to each selected row and stops at the first failure. Rows
    ''' before it are already written, which is why the caller rolls back on False. A null table
    ''' yields True.
    ''' </summary>
    Private Function Devolucion(Seleccion_ As DataTable, Salida As Date) As Boolean
        Dim OK As Boolean = True
        If Seleccion_ IsNot Nothing Then
            For Each Fila As DataRow In Seleccion_.Rows
                OK = Devolucion(Fila, Salida)
                If Not OK Then Exit For
            Next 'Fila
        End If 'Seleccion IsNot Nothing
        Return OK
    End Function 'Devolucion

    Private Sub BBI_Seleccion_Devolucion_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim Qué As String = "Devolución (Selección)"

        Try
            If _FMaestroTarjetasPrestamo.Seleccion Is Nothing Then Exit Sub

            Dim RR As System.Windows.Forms.DialogResult() = {DialogResult.OK}
            Dim Fecha_ = PedirFecha(Qué, "Indique la fecha y hora de devolución de las tarjetas:", Date.Now, "g", True, DevExpress.Utils.DefaultBoolean.True, DevExpress.XtraEditors.Repository.CalendarView.Vista, _FMaestroTarjetasPrestamo)
            If Fecha_ Is Nothing Then
                DarMensaje(Qué, "Operación cancelada", RR, SystemIcons.Information)
                Exit Sub
            End If 'Fecha_
            Dim Salida As Date = CDate(Fecha_)

            ' The transaction starts before the loop, so a failure partway through (for example on
            ' row 3 of 5) can undo rows 1 and 2 with "R".
            _Fichajes.Transaccion("B")
            Dim OK As Boolean = Devolucion(_FMaestroTarjetasPrestamo.Seleccion, Salida)
            If OK Then
                _Fichajes.Transaccion("C")
                _FMaestroTarjetasPrestamo.RellenaLista(False)
                DarMensaje(Qué, "Registros actualizados correctamente", RR, SystemIcons.Information)
            Else
                _Fichajes.Transaccion("R")
            End If 'OK
        Catch ex As Exception
            ' Exceptions from PedirFecha arrive here before any transaction exists, hence the
            ' TransaccionHay check before rolling back.
            If _Fichajes.TransaccionHay Then _Fichajes.Transaccion("R")
            Util.MostrarError(ex, Qué)
        End Try
    End Sub 'BBI_Seleccion_Devolucion_ItemClick

    ''' <summary>
    ''' Mirror of Devolucion: it acts only when a return date is set, passing the text "NULL" as the
    ''' new value; rows with no return date are skipped and count as success.
    ''' </summary>
    Private Function AnularDevolucion(Actual As DataRow) As Boolean
        Dim OK As Boolean = True
        If Not Actual("FechaDevolucion") Is DBNull.Value Then
            Dim Id As Integer = CInt(Actual(CampoId))
            With Actual
                OK = Actualizar(Id, New String() {"FechaDevolucion"}, New Object() {"NULL"}, Nothing, "", False, False, True)
            End With '.Actual
        End If
        Return OK
    End Function 'AnularDevolucion

    Private Sub BBI_Actual_AnularDevolucion_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim Qué As String = "Anular Devolución (Actual)"

        Try
            If _FMaestroTarjetasPrestamo.FilaActual Is Nothing Then Exit Sub

            ' Yes/No confirmation; any answer other than Yes leaves the row unchanged and shows no
            ' message.
            Dim RR() As System.Windows.Forms.DialogResult = {DialogResult.Yes, DialogResult.No}
            Dim QQ As System.Windows.Forms.DialogResult = DarMensaje(Qué, "¿Está seguro de que desea anular la devolución del registro seleccionado?", RR, SystemIcons.Question)
            If QQ = DialogResult.Yes Then
                Dim OK As Boolean = AnularDevolucion(_FMaestroTarjetasPrestamo.FilaActual)
                If OK Then
                    _FMaestroTarjetasPrestamo.RellenaLista(False)
                    DarMensaje(Qué, "Registro actualizado correctamente", {DialogResult.OK}, SystemIcons.Information)
                End If 'OK
            End If 'QQ = DialogResult.Yes
        Catch ex As Exception
            Util.MostrarError(ex, Qué)
        End Try
    End Sub 'BBI_Actual_AnularDevolucion_ItemClick

    ''' <summary>
    ''' Same loop rules as the selection Devolucion: it stops at the first failure and treats a null
    ''' table as success.
    ''' </summary>
    Private Function AnularDevolucion(Seleccion_ As DataTable) As Boolean
        Dim OK As Boolean = True
        If Seleccion_ IsNot Nothing Then
            For Each Fila As DataRow In Seleccion_.Rows
                OK = AnularDevolucion(Fila)
                If Not OK Then Exit For
            Next 'Fila
        End If 'Seleccion IsNot Nothing
        Return OK
    End Function 'AnularDevolucion

    Private Sub BBI_Seleccion_AnularDevolucion_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim Qué As String = "Anular Devolución (Selección)"
        Try
            If _FMaestroTarjetasPrestamo.Seleccion Is Nothing Then Exit Sub

            Dim RR() As System.Windows.Forms.DialogResult = {DialogResult.Yes, DialogResult.No}
            Dim QQ As System.Windows.Forms.DialogResult = DarMensaje(Qué, "¿Está seguro de que desea anular la devolución de los registros seleccionados?", RR, SystemIcons.Question)
            If QQ = DialogResult.Yes Then
                ' The transaction opens only after the user confirms, so declining never begins
                ' one.
                _Fichajes.Transaccion("B")
                Dim OK As Boolean = AnularDevolucion(_FMaestroTarjetasPrestamo.Seleccion)
                If OK Then
                    _Fichajes.Transaccion("C")
                    _FMaestroTarjetasPrestamo.RellenaLista(False)
                    DarMensaje(Qué, "Registros actualizados correctamente", {DialogResult.OK}, SystemIcons.Information)
                Else
                    _Fichajes.Transaccion("R")
                End If 'OK
            End If 'QQ = DialogResult.Yes
        Catch ex As Exception
            If _Fichajes.TransaccionHay Then _Fichajes.Transaccion("R")
            Util.MostrarError(ex, Qué)
        End Try
    End Sub 'BBI_Seleccion_AnularDevolucion_ItemClick

    ''' <summary>
    ''' Created per list form in WinForm_Maestro and set to Nothing when that form closes.
    ''' </summary>
    Private _BBI_Actual_Devolucion As BarButtonItem, _
            _BBI_Actual_AnularDevolucion As BarButtonItem, _
            _BBI_Seleccion_Devolucion As BarButtonItem, _
            _BBI_Seleccion_AnularDevolucion As BarButtonItem

    ''' <summary>
    ''' Hides all four buttons, then shows the ones that fit. With more than one selected row, both
    ''' selection buttons appear. Otherwise the current row decides: a null FechaDevolucion shows
    ''' only the single-row return button, and a date shows only the single-row cancel button. With
    ''' 3 rows selected, only the two selection buttons show; with a null selection, none do.
    ''' </summary>
    Private Sub FrmMaestroTarjetasPrestamo_SelectionChanged()
        Try
            _BBI_Actual_Devolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            _BBI_Actual_AnularDevolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            _BBI_Seleccion_Devolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            _BBI_Seleccion_AnularDevolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            If _FMaestroTarjetasPrestamo.Seleccion IsNot Nothing Then
                If _FMaestroTarjetasPrestamo.Seleccion.Rows.Count > 1 Then
                    _BBI_Seleccion_Devolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    _BBI_Seleccion_AnularDevolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                ElseIf _FMaestroTarjetasPrestamo.FilaActual IsNot Nothing Then
                    Dim Actual As DataRow = _FMaestroTarjetasPrestamo.FilaActual
                    If Actual("FechaDevolucion") Is DBNull.Value Then
                        _BBI_Actual_Devolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Else
                        _BBI_Actual_AnularDevolucion.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    End If 'Actual("FechaDevolucion") Is DBNull.Value 
                End If 'Selección.Rows.Count
            End If 'Selección IsNot Nothing
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub 'FrmMaestroTarjetasPrestamo_SelectionChanged

    ''' <summary>
    ''' Detaches every handler and clears the buttons and the form field. FrmMaestroEstaIniciado
    ''' then returns False, so the next WinForm_Maestro builds a new form and new buttons.
    ''' </summary>
    Private Sub FMaestroTarjetasPrestamo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        RemoveHandler _BBI_Actual_Devolucion.ItemClick, AddressOf BBI_Actual_Devolucion_ItemClick
        _BBI_Actual_Devolucion = Nothing
        RemoveHandler _BBI_Actual_AnularDevolucion.ItemClick, AddressOf BBI_Actual_AnularDevolucion_ItemClick
        _BBI_Actual_AnularDevolucion = Nothing
        RemoveHandler _BBI_Seleccion_Devolucion.ItemClick, AddressOf BBI_Seleccion_Devolucion_ItemClick
        _BBI_Seleccion_Devolucion = Nothing
        RemoveHandler _BBI_Seleccion_AnularDevolucion.ItemClick, AddressOf BBI_Seleccion_AnularDevolucion_ItemClick
        _BBI_Seleccion_AnularDevolucion = Nothing
        RemoveHandler _FMaestroTarjetasPrestamo.FormClosing, AddressOf FMaestroTarjetasPrestamo_FormClosing
        RemoveHandler _FMaestroTarjetasPrestamo.SelectionChanged, AddressOf FrmMaestroTarjetasPrestamo_SelectionChanged
        _FMaestroTarjetasPrestamo = Nothing
    End Sub

    ''' <summary>
    ''' True only when there is no filter, a live tracked form, and the same MDI parent; any
    ''' non-empty filter always forces a new form. Passing Nothing matches a form that has no
    ''' MdiParent.
    ''' </summary>
    Default Public ReadOnly Property FrmMaestroEstaIniciado(formPadre As System.Windows.Forms.Form, filtro As String) As Boolean
        Get
            If filtro = "" AndAlso _FMaestroTarjetasPrestamo IsNot Nothing AndAlso Not _FMaestroTarjetasPrestamo.IsDisposed AndAlso formPadre Is _FMaestroTarjetasPrestamo.MdiParent Then Return True

            Return False
        End Get 'Estado
    End Property 'FrmMaestroEstaIniciado

    ''' <summary>
    ''' Either builds and loads a new list form or returns the tracked one; exceptions are shown and
    ''' Nothing is returned.
    ''' </summary>
    Private Function WinForm_MaestroTarjetasPrestamo(Optional formPadre As System.Windows.Forms.Form = Nothing, Optional filtro As String = "", Optional forzarReinicio As Boolean = False) As FrmMaestro_TarjetasPrestamo
        Dim F As FrmMaestro_TarjetasPrestamo = Nothing

        Try
            If forzarReinicio OrElse Not FrmMaestroEstaIniciado(formPadre, filtro) Then
                F = New FrmMaestro_TarjetasPrestamo(Me, filtro)
                F.z_IdiomaParametrosSnap = IdiomaParametrosSnap
                F.Tag = NombreMaestro
                If formPadre IsNot Nothing Then F.MdiParent = formPadre
                F.CargarFormulario(True)
                Relaciones.GenerarMenus(F)
            Else
                ' A reused form is flagged as not newly created before it is handed back.
                _FMaestroTarjetasPrestamo.FormularioRecienCreado = False
                F = _FMaestroTarjetasPrestamo
            End If 'forzarReinicio OrElse Not FrmMaestroEstaIniciado(formPadre, filtro)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return F
    End Function 'WinForm_MaestroTarjetasPrestamo

    ''' <summary>
    ''' Only a newly built form becomes the tracked form and gets the handlers and the four buttons;
    ''' callers get Nothing if building failed.
    ''' </summary>
    Public Overrides Function WinForm_Maestro(Optional formPadre As Form = Nothing, Optional filtro As String = "", Optional forzarReinicio As Boolean = False) As NorsaNia.FMaestro
        Dim F As FrmMaestro_TarjetasPrestamo = WinForm_MaestroTarjetasPrestamo(formPadre, filtro, forzarReinicio)
        If F Is Nothing Then Return Nothing
        ' A reused form already has its handlers and buttons.
        If F Is _FMaestroTarjetasPrestamo Then Return F
        _FMaestroTarjetasPrestamo = F
        AddHandler _FMaestroTarjetasPrestamo.FormClosing, AddressOf FMaestroTarjetasPrestamo_FormClosing
        AddHandler _FMaestroTarjetasPrestamo.SelectionChanged, AddressOf FrmMaestroTarjetasPrestamo_SelectionChanged

        _BBI_Actual_Devolucion = New BarButtonItem With {.Caption = "Devolución"}
        ' AddItem returns the link, and BeginGroup on it draws a separator before the button in
        ' the menu.
        _FMaestroTarjetasPrestamo.Bar_BSI_Actual.AddItem(_BBI_Actual_Devolucion).BeginGroup = True
        ' Each button starts hidden; FrmMaestroTarjetasPrestamo_SelectionChanged decides what
        ' appears.
        _BBI_Actual_Devolucion.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Actual_Devolucion.ItemClick, AddressOf BBI_Actual_Devolucion_ItemClick

        _BBI_Actual_AnularDevolucion = New BarButtonItem With {.Caption = "Anular devolución"}
        _FMaestroTarjetasPrestamo.Bar_BSI_Actual.AddItem(_BBI_Actual_AnularDevolucion).BeginGroup = True
        _BBI_Actual_AnularDevolucion.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Actual_AnularDevolucion.ItemClick, AddressOf BBI_Actual_AnularDevolucion_ItemClick

        _BBI_Seleccion_Devolucion = New BarButtonItem With {.Caption = "Devolución"}
        _FMaestroTarjetasPrestamo.Bar_BSI_Seleccion.AddItem(_BBI_Seleccion_Devolucion).BeginGroup = True
        _BBI_Seleccion_Devolucion.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Seleccion_Devolucion.ItemClick, AddressOf BBI_Seleccion_Devolucion_ItemClick

        _BBI_Seleccion_AnularDevolucion = New BarButtonItem With {.Caption = "Anular devolución"}
        _FMaestroTarjetasPrestamo.Bar_BSI_Seleccion.AddItem(_BBI_Seleccion_AnularDevolucion).BeginGroup = True
        _BBI_Seleccion_AnularDevolucion.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Seleccion_AnularDevolucion.ItemClick, AddressOf BBI_Seleccion_AnularDevolucion_ItemClick

        Return _FMaestroTarjetasPrestamo
    End Function 'WinForm_Maestro

    ''' <summary>
    ''' ANDs the form's search filter onto the caller's condition before the base reload. For
    ''' example, CondicionSql "A=1" with a filter "B=2" becomes "A=1", a line break, then " AND
    ''' B=2". If either is empty, the other is used alone.
    ''' </summary>
    Public Overrides Function WinRellenaLista(StrGrid As DorraLor.XtraGridManager, Optional CodigoLista As String = "", Optional ByVal CondicionSql As String = "", Optional ByVal OrdenSql As String = "", Optional TextoFiltro_DV As String = "", Optional FiltroAdicional_DV As String = "", Optional Anulacion_DV As Anulacion = Anulacion.SoloValidos, Optional Reiniciar As Boolean = False, Optional ByRef InstruccionSql As String = "", Optional tipoGrupo As String = "", Optional grupo As String = "") As Boolean
        Dim C As String = CondicionSql
        If _FMaestroTarjetasPrestamo IsNot Nothing Then
            Dim C2 As String = _FMaestroTarjetasPrestamo.FiltroBusqueda(True)
            If C2 <> "" Then
                If C <> "" Then
                    C &= vbCrLf & " AND " & C2
                Else
                    C = C2
                End If 'C <> ""
            End If 'C2 <> ""
        End If '_FMaestroTarjetasPrestamo IsNot Nothing
        Dim OK As Boolean = MyBase.WinRellenaLista(StrGrid, CodigoLista, C, OrdenSql, TextoFiltro_DV, FiltroAdicional_DV, Anulacion_DV, Reiniciar, InstruccionSql, tipoGrupo, grupo)
        ' The rows and the current row may have changed after the reload, so button visibility is
        ' recomputed.
        If _FMaestroTarjetasPrestamo IsNot Nothing Then FrmMaestroTarjetasPrestamo_SelectionChanged()
        Return OK
    End Function 'WinRellenaLista
#End Region 'Maestro

End Class

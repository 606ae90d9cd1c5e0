' Gives the working-day records (table RH_JORNADAS) access to their owning __Fichajes object,
' stamps audit fields on inserts and updates, and handles the list's menu commands. Most
' properties pass straight through to the __Fichajes object given to the constructor. The four
' Jornada* helpers and Estructuras are instead created on first read and kept. The edit form
' handed to WinForm_EdicionRelleno is kept in _FEdicion until that form closes. While it is kept,
' Nuevo and ActualizarRegistro_C overwrite the user and time fields that its layout defines. The
' selection handlers check every row first, then run the per-row work inside one DB transaction:
' it is opened with Transaccion("B") and ended with "C" when all rows succeed, or "R" when a row
' fails or an exception is thrown.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DorraLor
Imports DorraLor.ClXtraEditors
Imports ValroLio.__Fichajes
Imports ValroLio.__Jornadas
Imports ValroLio.Comunes
Imports JalriLix
Imports NorsaNia
Imports SW.Util

Partial Public Class __Jornadas
    Inherits __Maestro


    ''' <summary>
    ''' Reads _Fichajes.DB on every access, so this object and the __Fichajes object share one
    ''' connection wrapper, and with it any transaction opened through either.
    ''' </summary>
    Public ReadOnly Property DB() As SW.__DB
        Get
            Return _Fichajes.DB
        End Get
    End Property

    ''' <summary>
    ''' Built on the first read with Me as its owner. Later reads return that same instance for the
    ''' life of this object.
    ''' </summary>
    Public ReadOnly Property JornadaIncidencias() As __JornadasIncidencias
        Get
            If _JornadaIncidencias Is Nothing Then _JornadaIncidencias = New __JornadasIncidencias(Me)
            Return _JornadaIncidencias
        End Get
    End Property

    ''' <summary>
    ''' Created on first read and then reused, in the same way as JornadaIncidencias.
    ''' </summary>
    Public ReadOnly Property JornadaSolicitudes() As __JornadasSolicitudes
        Get
            If _JornadaSolicitudes Is Nothing Then _JornadaSolicitudes = New __JornadasSolicitudes(Me)
            Return _JornadaSolicitudes
        End Get
    End Property

    ''' <summary>
    ''' Created on first read and then reused. This is a different object from Accesos below, which
    ''' belongs to _Fichajes.
    ''' </summary>
    Public ReadOnly Property JornadaAccesos() As __JornadasAccesos
        Get
            If _JornadaAccesos Is Nothing Then _JornadaAccesos = New __JornadasAccesos(Me)
            Return _JornadaAccesos
        End Get
    End Property

    ''' <summary>
    ''' Created on first read and then reused. It is separate from the Marcajes property, which
    ''' delegates to _Fichajes.
    ''' </summary>
    Public ReadOnly Property JornadaMarcajes() As __JornadasMarcajes
        Get
            If _JornadaMarcajes Is Nothing Then _JornadaMarcajes = New __JornadasMarcajes(Me)
            Return _JornadaMarcajes
        End Get
    End Property

    ''' <summary>
    ''' Returns whatever errors object _Fichajes holds at the time of the call. No copy is cached
    ''' here.
    ''' </summary>
    Public ReadOnly Property Errores() As __Errores
        Get
            Return _Fichajes.Errores
        End Get
    End Property

    ''' <summary>
    ''' The same Accesos instance that _Fichajes holds. Setting drJornada on it in
    ''' BBI_Accesos_ItemClick is therefore seen by anything else that uses _Fichajes.Accesos.
    ''' </summary>
    Public ReadOnly Property Accesos() As __Accesos
        Get
            Return _Fichajes.Accesos
        End Get
    End Property

    ''' <summary>
    ''' The same Marcajes instance that _Fichajes holds. BBI_Marcajes_ItemClick sets its drJornada
    ''' before opening its form.
    ''' </summary>
    Public ReadOnly Property Marcajes() As __Marcajes
        Get
            Return _Fichajes.Marcajes
        End Get
    End Property

    Public ReadOnly Property Terminales() As __Terminales
        Get
            Return _Fichajes.Terminales
        End Get
    End Property

    Public ReadOnly Property Sede() As String
        Get
            Return _Fichajes.Sede
        End Get
    End Property

    ''' <summary>
    ''' Passes on the AdvSoftDiasSincro value of _Fichajes under a shorter name.
    ''' </summary>
    Public ReadOnly Property DiasSincro() As Integer
        Get
            Return _Fichajes.AdvSoftDiasSincro
        End Get
    End Property

    Public ReadOnly Property DiasPrevision() As Integer
        Get
            Return _Fichajes.DiasPrevision
        End Get
    End Property

    ''' <summary>
    ''' The user name written into EmpleadoManipula by Nuevo, ActualizarRegistro_C and
    ''' ModificarHorario.
    ''' </summary>
    Public ReadOnly Property Usuario() As String
        Get
            Return _Fichajes.Usuario
        End Get
    End Property

    ''' <summary>
    ''' Created lazily with Me as its owner, like the Jornada* helpers. It is visible to derived
    ''' types and to the same assembly only.
    ''' </summary>
    Protected Friend ReadOnly Property Estructuras() As __Estructuras
        Get
            If _Estructuras Is Nothing Then _Estructuras = New __Estructuras(Me)
            Return _Estructuras
        End Get
    End Property

    ''' <summary>
    ''' Set up on first use. Later reads return the cached _log.
    ''' </summary>
    Private ReadOnly Property Log() As ILogger
        Get
            If _log Is Nothing Then
                ' SetCurrent is called through the LoggerManager type, not through an instance. So
                ' installing the Log4Net factory here affects any later GetLogger call, not just
                ' this class.
                LoggerManager.SetCurrent(New Log4NetLoggerFactory)
                _log = LoggerManager.GetLogger(Of __Jornadas)()
            End If

            Return _log
        End Get
    End Property

#Region "Constructores y métodos de clase base"

    ''' <summary>
    ''' Hands the base master class the connection of the __Fichajes object and the table
    ''' RH_JORNADAS. It also passes a descriptor from Crear_DD with the prefix "J", the key
    ''' IdJornada, the create, modify and annul user and date columns, the Observacion column, and
    ''' the title "Jornadas".
    ''' </summary>
    Public Sub New(ByVal Fichajes_ As __Fichajes)
        MyBase.New(Fichajes_.Conexion, "RH_JORNADAS", __Maestro.Crear_DD("RH_JORNADAS", "J",
                                                                             "IdJornada", "", "",
                                                                             "UsuarioCrea", "FechaCrea",
                                                                             "UsuarioModifica", "FechaModifica",
                                                                             "UsuarioAnulacion", "FechaAnulacion",
                                                                             "Observacion", False, 50), "Jornadas")
        ' _Fichajes is only assigned after the base constructor returns. Until then, every
        ' pass-through property above would fail with a null reference.
        _Fichajes = Fichajes_
        ' Sets the base flag OmitirLogCrear for every Jornadas instance.
        OmitirLogCrear = True
    End Sub

    ''' <summary>
    ''' Unsubscribes itself first, so a closed form keeps no handler pointing back at this object.
    ''' _FEdicion is cleared only when the closing form is the one still held. If a second form has
    ''' replaced it, closing the first leaves the newer reference in place.
    ''' </summary>
    Private Sub FEdicion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        RemoveHandler DirectCast(sender, NorsaNia.FEdicion).FormClosing, AddressOf FEdicion_FormClosing
        If _FEdicion Is sender Then _FEdicion = Nothing
    End Sub

    ''' <summary>
    ''' Records the edit form so that Nuevo and ActualizarRegistro_C can read its StrLayout, and
    ''' arranges for the reference to be dropped when the form closes. Any exception here is
    ''' discarded and True is still returned.
    ''' </summary>
    Public Overrides Function WinForm_EdicionRelleno(ByVal ff As NorsaNia.FEdicion) As Boolean
        Try
            _FEdicion = ff
            AddHandler _FEdicion.FormClosing, AddressOf FEdicion_FormClosing
        Catch ex As Exception
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs through the fields of the tracked form's layout. When a field is EmpleadoManipula,
    ''' FechaManipula or Origen (compared in upper case), the entry at the same index in Campos and
    ''' Valores is overwritten with Usuario, Now or "Manual". The arrays must therefore follow the
    ''' layout order and hold at least NumeroCampos entries. For example, if layout field 3 is
    ''' "fechaManipula", Campos(3) becomes "fechaManipula" and Valores(3) becomes the current time
    ''' before the base insert runs.
    ''' </summary>
    Public Overrides Function Nuevo(ByVal Campos() As String, ByVal Valores() As Object, Optional ByVal Comprobaciones() As String = Nothing) As Object
        ' Set first so that a caller gets Nothing back when any step below throws and the error is
        ' only shown.
        Nuevo = Nothing
        Dim sControl As String = ""
        Try
            Dim bResultado As Boolean = True
            ' With no edit form tracked, or no layout on it, the arrays reach the base insert
            ' unchanged.
            If _FEdicion IsNot Nothing AndAlso _FEdicion.StrLayout IsNot Nothing Then
                With _FEdicion.StrLayout
                    For iContador As Integer = 0 To .NumeroCampos - 1
                        With .DefinicionCampo(iContador)
                            Select Case .campo.ToUpper
                                Case "EmpleadoManipula".ToUpper
                                    Campos(iContador) = .campo : Valores(iContador) = Usuario
                                Case "FechaManipula".ToUpper
                                    Campos(iContador) = .campo : Valores(iContador) = Now
                                Case "Origen".ToUpper
                                    Campos(iContador) = .campo : Valores(iContador) = EnumOrigenes.Manual.ToString
                            End Select
                        End With
                    Next
                End With
            End If
            If bResultado Then
                Nuevo = MyBase.Nuevo(Campos, Valores, Comprobaciones)
            Else
                Throw New System.Exception(sControl)
            End If
        Catch ex As System.Exception
            ' Errors are shown to the user and never rethrown, so callers only see the Nothing
            ' result.
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Works like Nuevo for updates, but stamps only EmpleadoManipula and FechaManipula. An update
    ''' therefore leaves Origen as it was. The other arguments pass to the base unchanged, including
    ''' numMaxRegistrosUpdate, which is 0 when omitted. Any exception is shown, and the method
    ''' returns False.
    ''' </summary>
    Public Overrides Function ActualizarRegistro_C(ByVal condicionUnica As String,
                                                   ByVal campos() As String,
                                                   ByVal valores() As Object,
                                                   Optional ByVal comprobaciones() As String = Nothing,
                                                   Optional ByRef instruccionSql As String = "",
                                                   Optional ByVal noEjecutar As Boolean = False,
                                                   Optional ByVal noComprobarPermisos As Boolean = False,
                                                   Optional ByVal grabarLog As Boolean = True,
                                                   Optional ByVal numMaxRegistrosUpdate As Integer = Nothing) As Boolean
        ActualizarRegistro_C = False
        Dim sControl As String = ""
        Try
            Dim bResultado As Boolean = True
            ' The index-based overwrite needs campos and valores to line up with the tracked
            ' layout, just as in Nuevo.
            If _FEdicion IsNot Nothing AndAlso _FEdicion.StrLayout IsNot Nothing Then
                With _FEdicion.StrLayout
                    For iContador As Integer = 0 To .NumeroCampos - 1
                        With .DefinicionCampo(iContador)
                            Select Case .campo.ToUpper
                                Case "EmpleadoManipula".ToUpper
                                    campos(iContador) = .campo : valores(iContador) = Usuario
                                Case "FechaManipula".ToUpper
                                    campos(iContador) = .campo : valores(iContador) = Now
                            End Select
                        End With
                    Next
                End With
            End If
            If bResultado Then
                ActualizarRegistro_C = MyBase.ActualizarRegistro_C(condicionUnica, campos, valores,
                                                                   comprobaciones, instruccionSql, noEjecutar,
                                                                   noComprobarPermisos, grabarLog, numMaxRegistrosUpdate)
            Else
                Throw New System.Exception(sControl)
            End If
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Menú"

    ''' <summary>
    ''' Fails with a warning when the list selection is empty. Otherwise it builds the filter from
    ''' the focused row (FilaActual), not from the selected rows, and returns that jornada's row
    ''' through DataRow. For example, if CampoId is IdJornada and the focused row's id is 125,
    ''' filtro_ becomes "IdJornada = 125".
    ''' </summary>
    Private Function DameFiltro_BaseForm(ByRef filtro_ As String, Optional ByRef drJornada As DataRow = Nothing) As Boolean
        DameFiltro_BaseForm = True
        ' Cleared so that the += below starts from an empty string, whatever the caller passed in.
        filtro_ = ""
        If _FrmMaestroJornadas.Seleccion().Rows.Count = 0 Then
            DarMensaje(_FrmMaestroJornadas.Text, "No hay ningún registro seleccionado", New DialogResult() {DialogResult.OK}, SystemIcons.Exclamation)
            Return False
        Else
            Dim idJornada As Integer = DB.A_Integer(_FrmMaestroJornadas.FilaActual(CampoId))
            drJornada = DataRow(idJornada)
            filtro_ += CampoId & " = " & _FrmMaestroJornadas.FilaActual(CampoId).ToString
        End If
    End Function

    ''' <summary>
    ''' Acts on the focused row only. It refuses the row when its date is today or later, asks for
    ''' confirmation, then calls ReprocesarJornada and reloads the list only if that returns True.
    ''' </summary>
    Private Sub BBI_Actual_Reprocesar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim sTitulo As String = "Reprocesar (Actual)"
        Try
            If _FrmMaestroJornadas.FilaActual() IsNot Nothing Then
                Dim Fecha As DateTime = DB.A_Fecha(_FrmMaestroJornadas.FilaActual()("Fecha"))
                ' Now.Date is today at 00:00, so a row dated today compares equal and is refused,
                ' while yesterday's passes. A time part on Fecha still counts as the same day or
                ' later.
                If Fecha >= Now.Date Then
                    DarMensaje(sTitulo, "Atención. Sólo se pueden reprocesar jornadas anteriores al día en curso.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                Else
                    Dim respuesta As DialogResult = DarMensaje(sTitulo, "¿Está seguro de que desea reprocesar la jornada seleccionada?", New DialogResult() {DialogResult.Yes, DialogResult.No}, SystemIcons.Question)
                    If respuesta = DialogResult.Yes Then
                        ' No transaction is opened here. The batch handler passes False for both
                        ' flag arguments of ReprocesarJornada, while this single-row call passes
                        ' True.
                        If ReprocesarJornada(_FrmMaestroJornadas.FilaActual, True, "Reprocesando Jornada", True) Then
                            _FrmMaestroJornadas.RellenaLista(False)
                            DarMensaje(sTitulo, "Jornada reprocesada correctamente.", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, sTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the reprocess handler, but sets the focused jornada's state to Definitivo through
    ''' CambiarEstado, without opening a transaction.
    ''' </summary>
    Private Sub BBI_Actual_MarcarDefinitivo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim sTitulo As String = "Marcar Definitivo (Actual)"
        Try
            If _FrmMaestroJornadas.FilaActual() IsNot Nothing Then
                Dim Fecha As DateTime = DB.A_Fecha(_FrmMaestroJornadas.FilaActual()("Fecha"))
                If Fecha >= Now.Date Then
                    DarMensaje(sTitulo, "Atención. Sólo se pueden marcar 'Definitivo' jornadas anteriores al día en curso.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                Else
                    Dim respuesta As DialogResult = DarMensaje(sTitulo, "¿Está seguro de que marcar 'Definitivo' la jornada seleccionada?", New DialogResult() {DialogResult.Yes, DialogResult.No}, SystemIcons.Question)
                    If respuesta = DialogResult.Yes Then
                        Dim idJornada As Integer = DB.A_Integer(_FrmMaestroJornadas.FilaActual(CampoId))
                        ' The list is reloaded and success reported only when CambiarEstado
                        ' returns True. On False, nothing is shown here.
                        If CambiarEstado(idJornada, EnumEstados.Definitivo) Then
                            _FrmMaestroJornadas.RellenaLista(False)
                            DarMensaje(sTitulo, "Jornada marcada 'Definitivo' correctamente.", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, sTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the Definitivo handler with EnumEstados.Pendiente, and has the same rule that the
    ''' date must be before today.
    ''' </summary>
    Private Sub BBI_Actual_MarcarPendiente_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim sTitulo As String = "Marcar Pendiente (Actual)"
        Try
            If _FrmMaestroJornadas.FilaActual() IsNot Nothing Then
                Dim Fecha As DateTime = DB.A_Fecha(_FrmMaestroJornadas.FilaActual()("Fecha"))
                If Fecha >= Now.Date Then
                    DarMensaje(sTitulo, "Atención. Sólo se pueden marcar 'Pendiente' jornadas anteriores al día en curso.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                Else
                    Dim respuesta As DialogResult = DarMensaje(sTitulo, "¿Está seguro de que desea marcar 'Pendiente' la jornada seleccionada?", New DialogResult() {DialogResult.Yes, DialogResult.No}, SystemIcons.Question)
                    If respuesta = DialogResult.Yes Then
                        Dim idJornada As Integer = DB.A_Integer(_FrmMaestroJornadas.FilaActual(CampoId))
                        If CambiarEstado(idJornada, EnumEstados.Pendiente) Then
                            _FrmMaestroJornadas.RellenaLista(False)
                            DarMensaje(sTitulo, "Jornada marcada 'Pendiente' correctamente.", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, sTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Reprocesses every selected row as one unit. The work is committed only when every row
    ''' succeeds.
    ''' </summary>
    Private Sub BBI_Seleccion_Reprocesar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim sTitulo As String = "Reprocesar (Selección)"
        Dim barraProgreso As XF_BarraProgreso = Nothing
        Try
            If _FrmMaestroJornadas.Seleccion() IsNot Nothing Then
                ' A single selected row that is also the focused row is handed to the current-row
                ' handler, which reads FilaActual. Otherwise it goes through the batch path below.
                If _FrmMaestroJornadas.Seleccion().Rows.Count = 1 AndAlso _FrmMaestroJornadas.FilaActual() IsNot Nothing AndAlso DB.A_Integer(_FrmMaestroJornadas.Seleccion().Rows(0)(CampoId)) = DB.A_Integer(_FrmMaestroJornadas.FilaActual(CampoId)) Then
                    BBI_Actual_Reprocesar_ItemClick(sender, e)
                Else
                    Dim respuesta As DialogResult
                    Dim bResultado As Boolean

                    ' A first pass over all rows finds any row dated today or later. It stops at
                    ' the first one found, so nothing is reprocessed unless every row passes. With
                    ' an empty selection this pass succeeds, and after confirmation an empty
                    ' transaction is opened and committed.
                    bResultado = True
                    For Each drFila As DataRow In _FrmMaestroJornadas.Seleccion().Rows
                        Dim Fecha As DateTime = DB.A_Fecha(drFila("Fecha"))
                        If Fecha >= Now.Date Then
                            bResultado = False
                            DarMensaje(sTitulo, "Atención. Sólo se pueden reprocesar jornadas anteriores al día en curso.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                            Exit For
                        End If
                    Next
                    If bResultado Then
                        respuesta = DarMensaje(sTitulo, "¿Está seguro de que desea reprocesar las jornadas seleccionadas?", New DialogResult() {DialogResult.Yes, DialogResult.No}, SystemIcons.Question)
                        If respuesta = DialogResult.Yes Then
                            Dim cont As Integer = 0
                            ' The bar gets the row count plus one as its third argument, and is
                            ' advanced by one per row through cont.
                            barraProgreso = New XF_BarraProgreso(sTitulo, "", _FrmMaestroJornadas.Seleccion().Rows.Count + 1, 75)
                            barraProgreso.Show()
                            Cursor.Current = Cursors.WaitCursor
                            ' Opened before the first row, so the ReprocesarJornada calls for all
                            ' rows share this one transaction.
                            Me.DB.Transaccion("B")
                            For Each drFila As DataRow In _FrmMaestroJornadas.Seleccion().Rows
                                cont += 1
                                If barraProgreso IsNot Nothing Then barraProgreso.Valor(cont, "NULL")
                                bResultado = ReprocesarJornada(drFila, False, "Reprocesando Jornada", False)
                                ' The first row that returns False ends the loop. The rollback
                                ' below then undoes the rows already done.
                                If Not bResultado Then Exit For
                            Next
                            ' The cursor and the bar are restored before the transaction ends, so
                            ' the user is not left with a wait cursor while the final message is
                            ' shown.
                            Cursor.Current = Cursors.Default
                            If barraProgreso IsNot Nothing Then barraProgreso.Close()
                            If bResultado Then
                                Me.DB.Transaccion("C")
                                _FrmMaestroJornadas.RellenaLista(False)
                                DarMensaje(sTitulo, "Jornadas reprocesadas correctamente.", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
                            Else
                                Me.DB.Transaccion("R")
                                DarMensaje(sTitulo, "Atención. Se produjo un error al reprocesar las jornadas seleccionadas.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' HayTransaccion guards the rollback, because the exception may come before
            ' Transaccion("B") or after it has already been ended.
            If Me.DB.HayTransaccion Then Me.DB.Transaccion("R")
            Cursor.Current = Cursors.Default
            If barraProgreso IsNot Nothing Then barraProgreso.Close()
            MostrarError(ex, sTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Same structure as the batch reprocess: check all dates first, confirm, then set each row to
    ''' Definitivo inside one transaction. One failed CambiarEstado rolls back every row.
    ''' </summary>
    Private Sub BBI_Seleccion_MarcarDefinitivo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim sTitulo As String = "Marcar Definitivo (Selección)"
        Dim barraProgreso As XF_BarraProgreso = Nothing
        Try
            If _FrmMaestroJornadas.Seleccion() IsNot Nothing Then
                ' A selection of one row that is also the focused row is passed to the focused-row
                ' handler, which opens no transaction.
                If _FrmMaestroJornadas.Seleccion().Rows.Count = 1 AndAlso _FrmMaestroJornadas.FilaActual() IsNot Nothing AndAlso DB.A_Integer(_FrmMaestroJornadas.Seleccion().Rows(0)(CampoId)) = DB.A_Integer(_FrmMaestroJornadas.FilaActual(CampoId)) Then
                    BBI_Actual_MarcarDefinitivo_ItemClick(sender, e)
                Else
                    Dim respuesta As DialogResult
                    Dim bResultado As Boolean

                    bResultado = True
                    For Each drFila As DataRow In _FrmMaestroJornadas.Seleccion().Rows
                        Dim Fecha As DateTime = DB.A_Fecha(drFila("Fecha"))
                        If Fecha >= Now.Date Then
                            bResultado = False
                            DarMensaje(sTitulo, "Atención. Sólo se pueden poner en estado 'Definitivo' jornadas anteriores al día en curso.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                            Exit For
                        End If
                    Next
                    If bResultado Then
                        respuesta = DarMensaje(sTitulo, "¿Está seguro de que desea poner en estado 'Definitivo' las jornadas seleccionadas?", New DialogResult() {DialogResult.Yes, DialogResult.No}, SystemIcons.Question)
                        If respuesta = DialogResult.Yes Then
                            Dim cont As Integer = 0
                            barraProgreso = New XF_BarraProgreso(sTitulo, "", _FrmMaestroJornadas.Seleccion().Rows.Count + 1, 75)
                            barraProgreso.Show()
                            Cursor.Current = Cursors.WaitCursor
                            Me.DB.Transaccion("B")
                            For Each drFila As DataRow In _FrmMaestroJornadas.Seleccion().Rows
                                cont += 1
                                If barraProgreso IsNot Nothing Then barraProgreso.Valor(cont, "NULL")
                                ' The id is read from the selected row itself, not from
                                ' FilaActual, so each row in the selection is changed in turn.
                                Dim idJornada As Integer = DB.A_Integer(drFila(CampoId))
                                bResultado = CambiarEstado(idJornada, EnumEstados.Definitivo)
                                If Not bResultado Then Exit For
                            Next
                            Cursor.Current = Cursors.Default
                            If barraProgreso IsNot Nothing Then barraProgreso.Close()
                            If bResultado Then
                                Me.DB.Transaccion("C")
                                _FrmMaestroJornadas.RellenaLista(False)
                                DarMensaje(sTitulo, "Jornadas puestas en estado 'Definitivo' correctamente.", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
                            Else
                                Me.DB.Transaccion("R")
                                DarMensaje(sTitulo, "Atención. Se produjo un error al poner en estado 'Definitivo' las jornadas seleccionadas.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Rolls back only if the transaction is still open, then restores the cursor and
            ' closes the bar before showing the error.
            If Me.DB.HayTransaccion Then Me.DB.Transaccion("R")
            Cursor.Current = Cursors.Default
            If barraProgreso IsNot Nothing Then barraProgreso.Close()
            MostrarError(ex, sTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Batch counterpart of BBI_Actual_MarcarPendiente_ItemClick. It has the same date pre-check,
    ''' one shared transaction, and stops at the first row that CambiarEstado refuses.
    ''' </summary>
    Private Sub BBI_Seleccion_MarcarPendiente_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim sTitulo As String = "Marcar Pendiente (Selección)"
        Dim barraProgreso As XF_BarraProgreso = Nothing
        Try
            If _FrmMaestroJornadas.Seleccion() IsNot Nothing Then
                If _FrmMaestroJornadas.Seleccion().Rows.Count = 1 AndAlso _FrmMaestroJornadas.FilaActual() IsNot Nothing AndAlso DB.A_Integer(_FrmMaestroJornadas.Seleccion().Rows(0)(CampoId)) = DB.A_Integer(_FrmMaestroJornadas.FilaActual(CampoId)) Then
                    BBI_Actual_MarcarPendiente_ItemClick(sender, e)
                Else
                    Dim respuesta As DialogResult
                    Dim bResultado As Boolean

                    bResultado = True
                    For Each drFila As DataRow In _FrmMaestroJornadas.Seleccion().Rows
                        Dim Fecha As DateTime = DB.A_Fecha(drFila("Fecha"))
                        If Fecha >= Now.Date Then
                            bResultado = False
                            DarMensaje(sTitulo, "Atención. Sólo se pueden marcar 'Pendiente' jornadas anteriores al día en curso.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                            Exit For
                        End If
                    Next
                    If bResultado Then
                        respuesta = DarMensaje(sTitulo, "¿Está seguro de que desea marcar 'Pendiente' las jornadas seleccionadas?", New DialogResult() {DialogResult.Yes, DialogResult.No}, SystemIcons.Question)
                        If respuesta = DialogResult.Yes Then
                            Dim cont As Integer = 0
                            barraProgreso = New XF_BarraProgreso(sTitulo, "", _FrmMaestroJornadas.Seleccion().Rows.Count + 1, 75)
                            barraProgreso.Show()
                            Cursor.Current = Cursors.WaitCursor
                            Me.DB.Transaccion("B")
                            For Each drFila As DataRow In _FrmMaestroJornadas.Seleccion().Rows
                                cont += 1
                                If barraProgreso IsNot Nothing Then barraProgreso.Valor(cont, "NULL")
                                Dim idJornada As Integer = DB.A_Integer(drFila(CampoId))
                                ' Any False result leaves bResultado False after the loop, and the
                                ' rollback then undoes the earlier rows too.
                                bResultado = CambiarEstado(idJornada, EnumEstados.Pendiente)
                                If Not bResultado Then Exit For
                            Next
                            Cursor.Current = Cursors.Default
                            If barraProgreso IsNot Nothing Then barraProgreso.Close()
                            If bResultado Then
                                Me.DB.Transaccion("C")
                                _FrmMaestroJornadas.RellenaLista(False)
                                DarMensaje(sTitulo, "Jornadas marcadas 'Pendiente' correctamente.", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
                            Else
                                Me.DB.Transaccion("R")
                                DarMensaje(sTitulo, "Atención. Se produjo un error al marcar 'Pendiente' las jornadas seleccionadas.", New DialogResult() {DialogResult.OK}, SystemIcons.Warning)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            If Me.DB.HayTransaccion Then Me.DB.Transaccion("R")
            Cursor.Current = Cursors.Default
            If barraProgreso IsNot Nothing Then barraProgreso.Close()
            MostrarError(ex, sTitulo)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Marcajes master form for the focused jornada. This happens only when the list has
    ''' a selection, because DameFiltro_BaseForm refuses an empty one.
    ''' </summary>
    Private Sub BBI_Marcajes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim filtro As String = String.Empty
            Dim drJornada As DataRow = Nothing
            If DameFiltro_BaseForm(filtro, drJornada) Then
                ' drJornada must be set before WinForm_Maestro is called, so the form is built
                ' with this jornada. The value stays on the shared Marcajes object after the form
                ' closes.
                Marcajes.drJornada = drJornada
                Dim ff As FMaestro = Marcajes.WinForm_Maestro(Nothing, "", True)
                If ff IsNot Nothing Then ff.Mostrar()
            End If
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as BBI_Marcajes_ItemClick, but on the Accesos object held by _Fichajes.
    ''' </summary>
    Private Sub BBI_Accesos_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim filtro As String = String.Empty
            Dim drJornada As DataRow = Nothing
            If DameFiltro_BaseForm(filtro, drJornada) Then
                Accesos.drJornada = drJornada
                Dim ff As FMaestro = Accesos.WinForm_Maestro(Nothing, "", True)
                If ff IsNot Nothing Then ff.Mostrar()
            End If
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Marks one jornada's schedule as changed: Calendario becomes "MODIFICADO" and the new range
    ''' goes into CalendarioDesde and CalendarioHasta. The row is stamped with Usuario and the text
    ''' "GETDATE()" as the value for FechaManipula. It goes through the ActualizarRegistro_C
    ''' override, so when an edit form is tracked, the layout-based stamping also runs on these
    ''' five-element arrays.
    ''' </summary>
    Private Function ModificarHorario(ByVal Actual As DataRow, ByVal fDesde As DateTime, ByVal fHasta As DateTime) As Boolean
        ' Overwritten by the update result below. The True only survives if the assignment itself
        ' is never reached.
        ModificarHorario = True
        Dim aCampos() As String = {"Calendario", "CalendarioDesde", "CalendarioHasta", "EmpleadoManipula", "FechaManipula"}
        Dim aValores() As Object = {"MODIFICADO", fDesde, fHasta, Usuario, "GETDATE()"}
        ' The field value is converted to Integer implicitly here, with no call to DB.A_Integer.
        Dim idJornada As Integer = Actual(CampoId)
        ' The condition selects the jornada by its id, formatted through DB.A_Texto, and only
        ' while FechaAnulacion IS NULL. An annulled jornada therefore matches no row.
        Dim Condicion As String = String.Format("{0} = {1} AND FechaAnulacion IS NULL", CampoId, DB.A_Texto(idJornada))
        ModificarHorario = Me.ActualizarRegistro_C(Condicion, aCampos, aValores)
    End Function

#End Region

End Class

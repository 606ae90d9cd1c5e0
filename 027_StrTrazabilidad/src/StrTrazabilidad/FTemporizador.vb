' Runs a background task scheduler inside a form: a timer fires every configured number of
' seconds, and each tick advances a per-task counter for every task loaded from
' TbTemporizadorTareas. A task runs when its counter reaches its cycle count. CargarTareas fills
' the Tareas array, LeerConfiguracion and GrabarConfiguracion load and save the tick length, and
' the start and stop radio buttons switch the timer and the tray icon. EjecutarCiclo dispatches
' each due task by name to imports, exports, file moves, SQL or external programs, and writes
' results through NuevoLog. FinalizarAlCerrar decides whether the form starts hidden and running
' and whether closing ends the process.
Imports DevExpress.XtraEditors.Repository
Imports System.IO
Imports DorraLor.ClXtraEditors
Imports StrExtensiones
Imports CalriRia
Imports SW

Namespace StrTrazabilidad
Public Class FTemporizador
    ''' <summary>
    ''' Set before the form is shown; when True the minimize button is visible, the first activation
    ''' starts the timer and hides the form, and closing ends the whole process.
    ''' </summary>
    Public FinalizarAlCerrar As Boolean

    ''' <summary>
    ''' Count of loaded tasks, and the upper bound of the 1-based loop over Tareas; index 0 of the
    ''' array is never used.
    ''' </summary>
    Private NTareas As Integer
    Private Tareas() As TareasTemp
    ''' <summary>
    ''' One scheduled task: Tarea is the command key matched in EjecutarCiclo, Ciclos is how many
    ''' timer ticks apart it runs, and CiclosAcum counts ticks since its last run.
    ''' </summary>
    Public Structure TareasTemp
        Public Tarea As String
        Public Descripcion As String
        Public Ciclos As Integer
        Public CiclosAcum As Integer
    End Structure
    'Delegado para ejecutar en el Temporizador
    Public Delegate Sub DelegadoControl_CambiarTexto(ctr As Control, texto As String)
    ''' <summary>
    ''' Delegate target used through Me.Invoke so label updates run on the form's thread; Refresh
    ''' repaints at once, so the text shows even while the rest of the cycle is still running.
    ''' </summary>
    Private Sub Control_CambiarTexto(ctr As Control, texto As String)
        ctr.Text = texto
        Me.Refresh()
    End Sub

#Region "VARIOS"
    ''' <summary>
    ''' Stops and disposes the timer before saving settings, so no tick can start a cycle while the
    ''' form is closing; with FinalizarAlCerrar set, End then ends the process.
    ''' </summary>
    Private Sub FTemporizador_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Timer1.Stop()
            Timer1.Enabled = False
            Timer1.Dispose()
            GrabarConfiguracion()
            If FinalizarAlCerrar Then End
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Settings load before tasks, and the minimize button only appears in the mode where the form
    ''' runs hidden.
    ''' </summary>
    Private Sub FTemporizador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LeerConfiguracion()
            If FinalizarAlCerrar Then
                BMinimizar.Visible = True
            End If
            CargarTareas()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    
    ''' <summary>
    ''' Shows the stored tick length in TCiclo, raised to at least 10 seconds; a stored 4 shows as
    ''' 10, and any exception returns False.
    ''' </summary>
    Private Function LeerConfiguracion() As Boolean
        Try
            Dim ciclo As Integer = My.Settings.TemporizadorSegundosCiclo
            ciclo = Math.Max(ciclo, 10)
            TCiclo.Text = ciclo.ToString()

            Return True
        Catch
        End Try

    End Function


    ''' <summary>
    ''' Saves the seconds typed in TCiclo with the same 10-second minimum, so a typed 5 runs at 5
    ''' seconds this session but is stored as 10.
    ''' </summary>
    Private Function GrabarConfiguracion() As Boolean
        Try
            Dim ciclo As Integer = TCiclo.Text.A_Integer
            ciclo = Math.Max(ciclo, 10)
            My.Settings.TemporizadorSegundosCiclo = ciclo
            Return True
        Catch
        End Try

    End Function

    ''' <summary>
    ''' Reloads the task list in TAREA order, keeping only rows whose Ciclos is positive; with no
    ''' such rows NTareas stays 0 and every cycle runs no task.
    ''' </summary>
    Private Function CargarTareas() As Boolean
        Try
            NTareas = 0
            Dim dt As DataTable = _Sesion.Db.DataTable("Select Tarea,Descripcion,Ciclos FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbTemporizadorTareas") & " ORDER BY TAREA", Nothing, "Table", False)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    Dim ciclos As Integer = dr(2).ToString.A_Integer
                    If ciclos > 0 Then
                        NTareas += 1
                        ' The first kept row sizes the array to 0..1 without Preserve, dropping
                        ' any tasks and accumulated counts from an earlier load; later rows grow
                        ' it while keeping earlier entries.
                        If NTareas = 1 Then
                            ReDim Tareas(NTareas) 'Meter 0 y 1
                        Else
                            ReDim Preserve Tareas(NTareas)
                        End If
                        Tareas(NTareas).Tarea = dr(0).ToString()
                        Tareas(NTareas).Descripcion = dr(1).ToString()
                        Tareas(NTareas).Ciclos = ciclos
                    End If
                Next
            End If
            If dt IsNot Nothing Then dt.Dispose()
        Catch ex As Exception
            MsgBox("Error cargando tareas:" & ex.ToString())
        End Try

    End Function

    ''' <summary>
    ''' Converts the seconds in TCiclo to milliseconds for the timer, so 10 gives an interval of
    ''' 10000; a zero or non-numeric value leaves the timer stopped.
    ''' </summary>
    Private Sub RaIniciar_CheckedChanged(sender As Object, e As EventArgs) Handles RaIniciar.CheckedChanged
        Try
            Dim ciclo As Integer = TCiclo.Text.A_Integer

            If ciclo > 0 Then
                Timer1.Interval = ciclo * 1000
                Timer1.Start()
                LInfo.Text = "INICIADO: " + Format(NTareas, "") + " tareas"
                Util.DarMensaje(LInfo.Text)
                NotifyIcon1.Icon = NotifyIni.Icon
                ' Task editing and help are disabled while running, so the Tareas array is only
                ' reloaded while the timer is stopped.
                TareasMenuItem.Enabled = False
                TSM_Ayuda.Enabled = False
            Else
                MsgBox("DEBE INDICAR UN CICLO VÁLIDO")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BMinimizar_Click(sender As Object, e As EventArgs) Handles BMinimizar.Click
        Try
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' The tray menu drives the radio buttons, so starting and stopping go through their
    ''' CheckedChanged handlers.
    ''' </summary>
    Private Sub MenuIniciar_Click(sender As Object, e As EventArgs) Handles MenuIniciar.Click
        RaIniciar.Checked = True
    End Sub

    Private Sub MenuDetener_Click(sender As Object, e As EventArgs) Handles MenuDetener.Click
        RaDetener.Checked = True
    End Sub

    Private Sub FTemporizador_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            If Me.WindowState = FormWindowState.Minimized Then
            Else
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

#End Region

#Region "EJECUTAR CICLO"

    ''' <summary>
    ''' Writes a log entry under the "Temporizador" source, flagged as an error when ko is True; if
    ''' logging throws, the exception is swallowed and False is returned.
    ''' </summary>
    Private Function NuevoLog(Texto As String, Optional ko As Boolean = False) As Boolean
        Try
            Return _ST.Core.Utilidades.RegistrarLog("Temporizador", Texto, ko, Nothing)
        Catch

        End Try

    End Function


    ''' <summary>
    ''' Importando registros de Videojet
    ''' </summary>
    Private Function ImportarPesadasVideoJet() As Boolean

        Try
            ' Exits without importing when no Videojet connection string is configured, logging
            ' the missing setting.
            Dim ConexVideo As String = _ST.Core.ParametroConfiguracion("ConexionVideojet")
            If ConexVideo = "" Then
                NuevoLog("*** ERROR *** No se ha definido la conexión con Videojet")
                Exit Function
            End If

            Dim _dbV As New __DB(SL.__DB.TiposConexion.ODBC, ConexVideo, "Videojet", Nothing, "", "", 45, "")
            Dim dtV As DataTable = _dbV.DataTable("SELECT * FROM ELEM_VIDEOJET WHERE FechaImportacion IS NULL", Nothing, "Table", False)
            ' With nothing pending, deletes source rows whose FechaImportacion is more than 30
            ' days old.
            If dtV Is Nothing OrElse dtV.Rows.Count = 0 Then
                _dbV.EjecutarSql("DELETE FROM ELEM_VIDEOJET WHERE FechaImportacion<GETDATE()-30", False)
                Exit Try
            End If

            Dim nRegs As Integer = 0
            For Each dr As DataRow In dtV.Rows

                'Id=NumSerieOrigen
                Dim Id As String = dr("ID").ToString
                Dim Art As String = dr("COD_ARTICULO").ToString
                ' Source weights are stored scaled by 100, so a stored 1250 becomes 12.50; the
                ' same scaling applies to net and real weight.
                Dim PesoB As Decimal = Extensiones.A_Decimal_O(dr("PESO_BRUTO")) / 100 'El punto (,) decimal lo toma como miles
                Dim Lote As Integer = Extensiones.A_Integer_O(dr("LOTE"))
                Dim NBultos As Integer = Extensiones.A_Integer_O(dr("NUM_BULTOS"))
                Dim Fecha As Date
                If IsDate(dr("FECHA_PROD")) Then
                    Fecha = CDate(dr("FECHA_PROD"))
                Else
                    Fecha = Now
                End If
                Dim FCad As Date
                Dim TieneFCad As Boolean = False
                If IsDate(dr("FECHA_CAD")) Then
                    FCad = CDate(dr("FECHA_CAD"))
                    TieneFCad = True
                End If
                Dim SNS As String = dr("SeriePrOrigen").ToString
                Dim PesoN As Decimal = Extensiones.A_Decimal_O(dr("PESO_NETO")) / 100
                Dim PesoReal As Double = Extensiones.A_Double_O(dr("PESO_REAL")) / 100
                Dim FCadCong As Date
                Dim TieneFCadCong As Boolean = False
                ' Frozen expiry is optional; TieneFCadCong records whether it was present so the
                ' state and the element field can depend on it.
                If IsDate(dr("FECHACADCONG")) Then
                    FCadCong = CDate(dr("FECHACADcong"))
                    TieneFCadCong = True
                End If

                ' Unit weight is gross minus net: gross 12.50 and net 12.00 give 0.50.
                Dim UbicacionVJ As String = _ST.Core.ParametroConfiguracion("UbicacionVideojet")
                'Grabando
                'Generar un nuevo registro de elemento
                Dim PesoU As Decimal = PesoB - PesoN
                Dim Est As String = StrT.Datos.Articulos.DimeValorCampo(Art, "ESTADO")
                ' An article with no ESTADO defaults to "F", or to "C" when the row has a frozen
                ' expiry date but no regular one.
                If Est = "" Then
                    Est = "F"
                    If TieneFCadCong And (Not TieneFCad) Then
                        Est = "C"
                    End If
                End If
                Dim E2 As New Elemento
                Dim Logistica As __Logistica = __Logistica.__NuevaLogistica(_ST.Core, __Core.__Empresa.__ProduccionElementos.tiposOrigen.Transformacion, Art, PesoU, PesoN, NBultos)
                E2.AsignarDatosBasicos(Logistica, Est, "Transformacion", "Almacen", Fecha, Fecha, Lote.ToString, UbicacionVJ, Lote.ToString, "", "", 0, 0, "", Lote.ToString, "", "", False)
                If TieneFCad Then
                    E2.FechaCaducidad = Format(FCad, "d")
                End If
                If TieneFCadCong Then
                    E2.FechaCaducidadCong = Format(FCadCong, "d")
                End If
                E2.SeriePrOrigen = SNS
                E2.Ubicacion = UbicacionVJ

                ' Id takes the value returned by GrabarNuevo, and both following updates use that
                ' returned value.
                Id = E2.GrabarNuevo(Id, "ELEM_RECEPCION")
                Dim qU As String
                ' PesoReal is written in a separate update whose errors are swallowed, so a
                ' failure there does not stop the Videojet row from being marked.
                Try
                    'ACTUALIZACIONES POR SI ACASO FALTAN CAMPOS IMPORTANTES:
                    qU = "UPDATE ELEM_RECEPCION SET"
                    qU += " PesoReal=" & _Sesion.Db.SQL.A_Numero(PesoReal)
                    qU += " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                    If _Sesion.Db.EjecutarSql(qU, False) <> 0 Then
                    End If
                Catch ex As Exception

                End Try

                'Marcar como importada
                qU = "UPDATE ELEM_VIDEOJET SET FechaImportacion=GETDATE()"
                qU += " WHERE Id=" & _dbV.SQL.PonComillas(Id)
                ' Only rows whose marking update affected something count toward the logged total.
                If _dbV.EjecutarSql(qU, False) <> 0 Then
                    nRegs += 1
                End If
            Next
            If nRegs <> 0 Then
                NuevoLog(nRegs & " Registros VIDEOJET")
            End If
        Catch ex As Exception
            NuevoLog(ex.ToString, True)
        End Try

    End Function


    ''' <summary>
    ''' One timer cycle: for each task, increments its counter and runs it when the counter reaches
    ''' Ciclos, then increases the cycle count shown in LCiclos. With a 10-second tick and Ciclos =
    ''' 3, the counter goes 1, 2, 3, resets to 0 and the task runs every 30 seconds.
    ''' </summary>
    Private Function EjecutarCiclo() As Boolean
        Dim delegado As DelegadoControl_CambiarTexto = New DelegadoControl_CambiarTexto(AddressOf Control_CambiarTexto)
        Try
            ' The working icon stays until the cycle finishes normally; an exception logs and
            ' skips the reset to the idle icon.
            NotifyIcon1.Icon = NotifyWork.Icon
            Me.Invoke(delegado, LNumCiclo, ".")

            For i As Integer = 1 To NTareas
                Tareas(i).CiclosAcum += 1
                If Tareas(i).CiclosAcum >= Tareas(i).Ciclos Then
                    Tareas(i).CiclosAcum = 0
                    Me.Invoke(delegado, LTarea, Tareas(i).Descripcion & Format(Now, "G"))
                    Dim n As Integer = 0
                    Select Case Tareas(i).Tarea
                        ' A task named END or End terminates the whole process as soon as it comes
                        ' due.
                        Case "END", "End"
                            End

                        Case "VIDEOJET"
                            ImportarPesadasVideoJet()

                        Case "KJ_ET"
                            StrT.Datos.Almacen.KJ.ImportarPesadas("ET", Nothing, n)
                            If n <> 0 Then
                                NuevoLog(n & " Registros KJ_ET")
                            End If

                        Case "KJ_PT"
                            StrT.Datos.Almacen.KJ.ImportarPesadas("PT", Nothing, n)
                            If n <> 0 Then
                                NuevoLog(n & " Registros KJ_PT")
                            End If

                        Case "POCKET"
                            ' A new FPocketPc form is created for each download and disposed
                            ' afterwards; the OK and failed counts are shown in LTarea and logged
                            ' separately.
                            Dim FPoc As FPocketPc = New FPocketPc()
                            Dim nKO As Integer
                            FPoc.DescargarPedidos(n, nKO)
                            Dim mo As String = "Desc.Ok:" & n & "-Ko:" & nKO & "-H:" & Format(Now, "HH:mm:ss")
                            Me.Invoke(delegado, LTarea, mo)

                            If n > 0 Then
                                NuevoLog(n & " PEDIDOS DESCARGADOS")
                            End If
                            If nKO > 0 Then
                                NuevoLog(nKO & " **** PEDIDOS FALLARON **** ")
                            End If
                            FPoc.Dispose()

                        Case "ALMACEN_SGI"
                            Dim nImp As Integer = 0
                            Dim nKO As Integer = 0
                            Dim msgKo As String = ""
                            ' Successes and failures are logged separately, each with msgKo
                            ' attached; msgKo alone is logged only when nothing was imported or
                            ' failed.
                            Dim ok As Boolean = _ST.Core.SGI.ImportarMovimientosAlmacen(True, nImp, nKO, msgKo, 20)
                            Dim msg As String = "Almacen SGI: OK:" & nImp & "  KO:" & nKO & "  H:" & Format(Now, "HH:mm:ss")

                            Me.Invoke(delegado, LTarea, msg)
                            If nImp > 0 Then
                                NuevoLog(nImp & " REGISTROS SGI IMPORTADOS: " & msgKo)
                            End If
                            If nKO > 0 Then
                                NuevoLog(nKO & " **** REGISTROS SGI FALLARON **** " & msgKo)
                            End If
                            If nImp = 0 AndAlso nKO = 0 AndAlso msgKo <> "" Then
                                NuevoLog(msgKo)
                            End If

                        Case "ExpNexus"
                            'Grabar pendientes facturas recepcionadas
                            n += StrT.Doc.Fra.ExportarPendientes(True)
                            n += StrT.Doc.Fra.ExportarPendientes(False)
                            If n > 0 Then
                                NuevoLog(n & " FACTURAS EXPORTADAS")
                            End If

                        Case "IdContainer"
                            Dim q As String
                            Dim min As String = _ST.Core.ParametroConfiguracion("MinutosCaducidadIdC")
                            ' Runs only when MinutosCaducidadIdC is numeric. With 60 at 10:00,
                            ' rows created at or before 09:00 with IdContainer above 0 have
                            ' IdContainer copied to Contador and set to -1.
                            If IsNumeric(min) Then
                                q = "UPDATE ELEM_RECEPCION SET Contador=IdContainer,IdContainer=-1"
                                q += " WHERE FECHACREA<=" & _ST.Core.dbE.SQL.A_Fecha(DateAdd(DateInterval.Minute, -CInt(min), Now), True)
                                q += " AND IdContainer>0"
                                n = _Sesion.Db.EjecutarSql(q, False)
                                If n > 0 Then
                                    NuevoLog(n & " IdContainer cancelados")
                                End If
                            End If

                        Case "MECALUX_CEP"
                            'Mover como OK o KO, y teneter en cuenta el rotulador de la caja
                            'Variables conf
                            Dim RutaCEP As String = _ST.Core.ParametroConfiguracion("MecaluxRutaCEP")
                            Dim RutaOK As String = _ST.Core.ParametroConfiguracion("MecaluxRutaOk")
                            Dim RutaKO As String = _ST.Core.ParametroConfiguracion("MecaluxRutaKo")

                            ' Handles every CEP*.txt file in the configured folder; a processed
                            ' file is moved to the OK or KO folder, so it is not picked up again
                            ' on the next cycle.
                            Dim f As String() = Directory.GetFiles(RutaCEP, "CEP*.txt")
                            For Each Fic As String In f
                                Dim txt As String = File.ReadAllText(Fic)
                                txt = SL.Datos.VCad(txt, vbCr)
                                If txt = "" Then
                                    Continue For
                                End If
                                ' Content of 14 characters or fewer is skipped and left in place,
                                ' because the substrings below need at least that length.
                                If txt.Length <= 14 Then
                                    Continue For
                                End If

                                'CEP SERE510003201000000035
                                'Buscar complemento elemento en Palet (entre asteriscos)
                                'Buscar la normalidad
                                'Mover
                                Dim CP As String = txt.Substring(0, 13).Trim()
                                Dim Norm As String
                                ' When the first 13 characters are all asterisks, the asterisks
                                ' are removed and the first four remaining characters are a short
                                ' code resolved to an element Id through
                                ' Elemento.DimeIdDadoCodCorto.
                                If CP = "*************" Then
                                    txt = txt.Replace("*", "")
                                    CP = txt.Substring(0, 4)

                                    CP = Elemento.DimeIdDadoCodCorto(CP, False, 0, True)
                                End If
                                ' The last character decides the outcome: "0" clears PROVISIONAL
                                ' on the element and moves the file to the OK folder; anything
                                ' else moves the element to location MEC_ERR and the file to the
                                ' KO folder.
                                Norm = txt.Substring(txt.Length - 1, 1)
                                If Norm = "0" Then 'OK 
                                    _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION Set PROVISIONAL=0 WHERE ID=" & _Sesion.Db.SQL.PonComillas(CP), False)
                                    File.Move(Fic, RutaOK & "\" & Path.GetFileName(Fic))
                                    NuevoLog("MECALUX OK:" & CP)
                                Else 'KO
                                    _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(CP, "MEC_ERR", False, "", "", "")
                                    File.Move(Fic, RutaKO & "\" & Path.GetFileName(Fic))
                                    NuevoLog("MECALUX ERROR: " & CP)
                                End If


                            Next


                        Case Else
                            ' Any other name longer than four characters runs as a command when it
                            ' starts with a case-insensitive "EXE:" or "SQL:" prefix. For example,
                            ' "sql:UPDATE X SET A=1" runs "UPDATE X SET A=1" and logs when rows
                            ' are affected. Names matching none of these do nothing.
                            If Tareas(i).Tarea <> "" AndAlso Tareas(i).Tarea.Length > 4 Then
                                If Tareas(i).Tarea.Substring(0, 4).ToUpper = "EXE:" Then 'Es ejecutable
                                    Dim run As String = Tareas(i).Tarea.Substring(4)
                                    Sistema.EjecutarArchivo(run, "", "", ProcessWindowStyle.Normal, "open", 0)
                                    NuevoLog(run)
                                ElseIf Tareas(i).Tarea.Substring(0, 4).ToUpper = "SQL:" Then
                                    Dim run As String = Tareas(i).Tarea.Substring(4)
                                    n = _Sesion.Db.EjecutarSql(run, False)
                                    If n <> 0 Then
                                        NuevoLog(n & " registros afectados: " & run)
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next
            'Acumular ciclo
            Me.Invoke(delegado, LCiclos, Format(LCiclos.Text.A_Integer + 1, ""))
            NotifyIcon1.Icon = NotifyIni.Icon

        Catch ex As Exception
            NuevoLog(ex.ToString, True)
        End Try

    End Function
    Dim EnCiclo As Boolean
    ''' <summary>
    ''' A tick that arrives while EnCiclo is set returns without starting another cycle; the Finally
    ''' block clears the flag after the cycle ends, whether or not it threw.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If EnCiclo Then
                Exit Sub
            End If
            EnCiclo = True
            EjecutarCiclo()
        Catch ex As Exception
            NuevoLog(ex.ToString, True)
        Finally
            EnCiclo = False
        End Try
    End Sub

    ''' <summary>
    ''' Stops the timer without touching the task counters, so accumulated counts carry over when
    ''' the timer is started again.
    ''' </summary>
    Private Sub RaDetener_CheckedChanged(sender As Object, e As EventArgs) Handles RaDetener.CheckedChanged
        Timer1.Stop()
        Util.DarMensaje("Detenido")
        LInfo.Text = "DETENIDO"
        NotifyIcon1.Icon = NotifyStop.Icon
        TareasMenuItem.Enabled = True
        TSM_Ayuda.Enabled = True
    End Sub
#End Region

    Private Sub PanelTop_Paint(sender As Object, e As PaintEventArgs) Handles PanelTop.Paint
    End Sub

    Dim PrimeraVez As Boolean
    ''' <summary>
    ''' Only the first activation does anything, because PrimeraVez is set True afterwards; in
    ''' FinalizarAlCerrar mode it starts the timer and hides the form, leaving the tray menu to show
    ''' it again.
    ''' </summary>
    Private Sub FTemporizador_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If PrimeraVez Then Exit Sub
            If FinalizarAlCerrar Then
                RaIniciar.Checked = True
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False
            End If
            PrimeraVez = True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Brings the hidden form back from the tray; Visible has to be set as well as WindowState
    ''' because the first activation set both.
    ''' </summary>
    Private Sub MenuMostrarTemporizador_Click(sender As Object, e As EventArgs) Handles MenuMostrarTemporizador.Click
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MenuCerrar_Click(sender As Object, e As EventArgs) Handles MenuCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the task table for editing in a grid, then reloads Tareas, which resets every task's
    ''' accumulated count.
    ''' </summary>
    Private Sub TareasMenuItem_Click(sender As Object, e As EventArgs) Handles TareasMenuItem.Click
        Try
            Dim F As New FGrDatos
            F.MostrarLista(_Sesion.Db, "SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbTemporizadorTareas"), "Temporizador", False, True, True, False, True, Nothing)
            CargarTareas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the task names a user can enter in the task table.
    ''' </summary>
    Private Sub TSM_Ayuda_Click(sender As Object, e As EventArgs) Handles TSM_Ayuda.Click
        Dim t As String = "Posibles tareas:" & vbCrLf
        t += "EXE:Programa ejecutable" & vbCrLf
        t += "SQL:Instrucción SQL" & vbCrLf
        t += "POCKET" & vbCrLf
        t += "ExpNexus" & vbCrLf
        t += "KJ_ET" & vbCrLf
        t += "KJ_PT" & vbCrLf
        t += "ALMACEN_SGI" & vbCrLf
        t += "VIDEOJET" & vbCrLf

        MsgBox(t)
    End Sub

    ''' <summary>
    ''' Copies the contents of the log list through ClXtraList.CopiaListado and confirms with a
    ''' message.
    ''' </summary>
    Private Sub CopiarListadoLogMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarListadoLogMenuItem.Click
        Try
            ClXtraList.CopiaListado(ListLog)
            Util.DarMensaje("OK")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace

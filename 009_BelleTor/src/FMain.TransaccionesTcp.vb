' Event handlers of the main form's test and utility tabs, each wired through a Handles clause.
' Most wrap their work in Try/Catch and pass the exception to SW.Util.MostrarError, so a failure
' shows a message instead of closing the form. The TCP handlers share the WithEvents fields
' _TcpAgente and _ClienteTcp: a start or connect click creates the object, events raised by it
' append text to the form, and a stop or close click ends it and sets the field to Nothing.
' Transaction and SQL clicks act on the shared db field and then re-read its state to refresh the
' toolbar buttons and the pool label.
Imports System.Drawing.Printing
Imports DevExpress.DataAccess
Imports DevExpress.Utils.Html
Imports Microsoft.VisualBasic.ApplicationServices
Imports DorraLor
Imports StrExtensiones
Imports StrL
Imports StrL.Utils.TcpIp
Partial Public Class FMain
    Inherits System.Windows.Forms.Form
#Region " VariasBases"

    Private Sub BBorrarTablas_Click(sender As Object, e As EventArgs) Handles BBorrarTablas.Click
        Try
            ' db is assigned before ShowDialog so the modal form has it while it is open.
            Dim f As New FBorrarTablas
            f.z_DB = db
            f.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BEjecutarArchivo_Click(sender As Object, e As EventArgs) Handles BEjecutarArchivo.Click
        Try
            Dim a As String = TEjecutar.Text
            ' The path must be non-blank and name an existing file; anything else only shows a
            ' message.
            If a.Trim <> "" AndAlso IO.File.Exists(a) Then
                SW.Sistema.EjecutarArchivo(a)
            Else
                SW.Util.DarMensaje("Archivo incorrecto")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub
    Private Sub BEjecutar_Click(sender As Object, e As EventArgs) Handles BEjecutar.Click
        Try
            Dim a As String = SW.Util.FormAbrirArchivo("Abrir archivo")
            ' A cancelled dialog returns an empty string, so the previous text is kept.
            If a <> "" Then
                TEjecutar.Text = a
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

#End Region


#Region " Transacciones Base datos"
    Private Sub BAplicarFomatoDatos_Click(sender As Object, e As EventArgs) Handles BAplicarFomatoDatos.Click
        Try
            ' Same pattern as the table-deletion dialog: db is handed over before the modal dialog
            ' opens.
            Dim f As New FRedondeo
            f.z_DB = db
            f.ShowDialog()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the number returned by db.Info.SqlServer_Pool_NumeroConexiones for _BaseDatos into
    ''' LPool. It returns False after showing the error, but the callers in this file ignore the
    ''' result.
    ''' </summary>
    Private Function ColocaPool() As Boolean

        Try
            LPool.Text = db.Info.SqlServer_Pool_NumeroConexiones(_BaseDatos).ToString
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub TSB_EjecutarSql_Click(sender As Object, e As EventArgs) Handles TSB_EjecutarSql.Click
        Try
            Dim a As String = TEjecutarSql.Text
            Dim registros As Integer
            ' Whatever text is in TEjecutarSql is executed as is; the returned count is shown as
            ' the number of affected records.
            registros = db.EjecutarSql(a)
            MsgBox(CStr(registros) & " registros afectados")

            ' The pool label is refreshed after each execution, so it shows the count as it stands
            ' after the statement ran.
            ColocaPool()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BPrueba_Click(sender As Object, e As EventArgs) Handles BPrueba.Click
        Dim listaMensajes As New SW.FListaMensajes
        listaMensajes.NuevaLinea("Hola")
        listaMensajes.ShowDialog()
    End Sub


#End Region

#Region " Transacciones"


    Private Sub TSB_Seleccion_Click(sender As Object, e As EventArgs) Handles TSB_Seleccion.Click
        Try
            Dim a As String
            a = TEjecutarSql.Text
            Dim dt As DataTable
            Dim dr As DataRow = Nothing
            Dim ds As DataSet = Nothing
            ' ds and dr start as Nothing and are passed along with the SQL text; only the returned
            ' table is used here.
            dt = DorraLor.XtraGridManager.MostrarGrid_Seleccion("Selección", db, a, "", True, , , False, ds, dr)
            ' A Nothing result and an empty table are treated alike. Otherwise, for example, three
            ' rows show "3 filas seleccionadas" followed by the first column of the first row.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                SW.Util.DarMensaje("No hay selección")
            Else
                MsgBox(CStr(dt.Rows.Count) & " filas seleccionadas" & vbCrLf & dt.Rows(0)(0).ToString)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TSB_Transaccion_B_Click(sender As Object, e As EventArgs) Handles TSB_Transaccion_B.Click
        Try
            Dim s As String

            ' "B", "R" and "C" select the operation for the B, R and C buttons. The returned
            ' string is not used; the buttons are refreshed from db.HayTransaccion instead.
            s = db.Transaccion("B")
            ColocaControlesTransaccion()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Derives the state of the three transaction buttons from db.HayTransaccion alone. When it is
    ''' True, B is checked and disabled while C and R are enabled; when it is False, the reverse. So
    ''' the buttons follow the real state even if a call did not change it.
    ''' </summary>
    Private Function ColocaControlesTransaccion() As Boolean

        Try

            Dim s As Boolean
            s = db.HayTransaccion

            TSB_Transaccion_B.Checked = s
            TSB_Transaccion_B.Enabled = Not s
            TSB_Transaccion_C.Enabled = s
            TSB_Transaccion_R.Enabled = s

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try

    End Function
    Private Sub TSB_Transaccion_R_Click(sender As Object, e As EventArgs) Handles TSB_Transaccion_R.Click
        Try
            Dim s As String

            ' If Transaccion throws, the catch skips the refresh and the buttons keep their
            ' previous state.
            s = db.Transaccion("R")
            ColocaControlesTransaccion()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TSB_Transaccion_C_Click(sender As Object, e As EventArgs) Handles TSB_Transaccion_C.Click
        Try
            Dim s As String

            s = db.Transaccion("C")
            ColocaControlesTransaccion()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the label re-reads the pool count on demand.
    ''' </summary>
    Private Sub LPool_Click(sender As Object, e As EventArgs) Handles LPool.Click
        ColocaPool()

    End Sub

    Private Sub BDiccionario_Click(sender As Object, e As EventArgs) Handles BDiccionario.Click
        Try
            ' With no dictionary attached, the shared __w_Mostrar is called with db; otherwise the
            ' attached dictionary shows itself.
            If db.Diccionario Is Nothing Then
                SW.__Diccionario.__w_Mostrar(, , db)
            Else
                db.Diccionario.w_Mostrar(db:=db)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub LConexionInternet_Click(sender As Object, e As EventArgs) Handles LConexionInternet.Click
        Try

            Dim ip As String = "www.google.es"
            ' InputBox returns an empty string on cancel, so nothing is tested or changed in that
            ' case.
            ip = InputBox("Dirección IP", , ip)
            If ip <> "" Then
                ' The label text reports the outcome and repeats the host that was tested.
                If SL.Sistema.HayConexionInternet(ip, 1000, 3) Then
                    LConexionInternet.Text = "Conexión correcta a " & ip
                Else
                    LConexionInternet.Text = "Sin conexión a " & ip
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BProcesos_Click(sender As Object, e As EventArgs) Handles BProcesos.Click
        StrL.Sistema.ClTerminalServer.WinPantalla()
    End Sub

#End Region

#Region " TCP"
    Private Sub BAgenteEscuchar_Click(sender As Object, e As EventArgs) Handles BAgenteEscuchar.Click
        Try
            Dim m As String = ""
            ' A new listener object is created on every start click. Assigning it to the
            ' WithEvents field hooks Recibido to its TextoRecibido event.
            _TcpAgente = New AgenteEscucha()
            ' The port text is converted with A_Integer. On failure m carries the message that is
            ' shown, and the buttons stay as they were.
            If _TcpAgente.IniciarEscucha(TAgenteIp.Text, TAgentePuerto.Text.A_Integer, TAgenteArchivo.Text, TAgenteTcpRespuesta.Text, 5, m) Then
                ' After a successful start only the stop button is enabled, so the form starts one
                ' listener at a time.
                BAgenteEscuchar.Enabled = False
                BAgenteDetener.Enabled = True
            Else
                MsgBox(m)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each text received is shown as a message and appended on a new line to TAgenteContenido.
    ''' Exceptions here are caught and dropped.
    ''' </summary>
    Private Sub Recibido(ByVal Texto As String) Handles _TcpAgente.TextoRecibido
        Try
            SW.Util.DarMensaje(Texto)
            TAgenteContenido.Text &= vbNewLine & Texto
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BAgenteDetener_Click(sender As Object, e As EventArgs) Handles BAgenteDetener.Click
        Try

            ' Setting the WithEvents field to Nothing afterwards also detaches Recibido from the
            ' old listener.
            _TcpAgente.DetenerEscucha()
            BAgenteDetener.Enabled = False
            BAgenteEscuchar.Enabled = True
            _TcpAgente = Nothing
            LTimerAgente.Text = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BClienteTcpAyuda_Click(sender As Object, e As EventArgs) Handles BClienteTcpAyuda.Click
        Try
            Dim c As New ClienteTcp()
            c.DarMensajeDeAyuda()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BClienteTcpConectar_Click(sender As Object, e As EventArgs) Handles BClienteTcpConectar.Click
        Try
            ' The outgoing text is logged with an HH:mm:ss timestamp before sending, so it appears
            ' even if the send fails.
            TClienteTcpDatosLog.Text &= vbNewLine & Format(Now, "HH:mm:ss") & "-> " & TClienteTcpDatosEnvio.Text


            Dim datos As String = TClienteTcpDatosEnvio.Text
            Dim tiempo As Integer
            Dim d_respuesta, d_log_inicio, d_log_fin As String
            Dim s_ok As Boolean

            ' The timeout text from TClienteTcpSegundos is converted with A_Integer and passed as
            ' the time argument.
            tiempo = TClienteTcpSegundos.Text.A_Integer
            d_respuesta = ""
            d_log_inicio = ""
            d_log_fin = ""
            s_ok = False

            ' The response and the two log strings come back through the arguments. They start
            ' empty so a send that fills none of them leaves nothing stale.
            If ClienteTcp.sh_EnviarDatos("STR", TClienteTcpIp.Text, TClienteTcpPuerto.Text.A_Integer, datos, tiempo, "@<", ">", d_respuesta, d_log_inicio, d_log_fin, s_ok) Then
                ' This only runs when the send returns True. The end log line is added only if
                ' non-empty, and the send box is cleared only on success, so a failed text stays
                ' for another try.
                TClienteTcpDatosLog.Text &= vbNewLine & Format(Now, "HH:mm:ss") & "-" & d_log_inicio & "<- " & d_respuesta
                If d_log_fin <> "" Then
                    TClienteTcpDatosLog.Text &= vbNewLine & d_log_fin
                End If
                TClienteTcpDatosRespuesta.Text &= vbNewLine & d_respuesta


                TClienteTcpDatosEnvio.Text = ""
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BConexionTcpAbrir_Click(sender As Object, e As EventArgs) Handles BConexionTcpAbrir.Click
        Try
            ' A new Cliente replaces any previous one in the WithEvents field, which moves the
            ' DatosRecibidos and ConexionTerminada handlers to it.
            _ClienteTcp = New Cliente()
            _ClienteTcp.IPDelHost = TConexionTcpIp.Text
            _ClienteTcp.PuertoDelHost = TConexionTcpPuerto.Text.A_Integer
            ' Conectar runs before the controls change, so if it throws, the address fields and
            ' the open button stay enabled.
            _ClienteTcp.Conectar()

            LConexionTcpInfo.Text = "Conectado " & Format(Now, "dd/MM/yyyy HH:mm:ss")
            TConexionTcpIp.Enabled = False
            TConexionTcpPuerto.Enabled = False
            BConexionTcpAbrir.Enabled = False
            BConexionTcpCerrar.Enabled = True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ClienteTcp_DatosRecibidos(datos As String) Handles _ClienteTcp.DatosRecibidos
        ' Received data is appended as is, with no separator or timestamp.
        TConexionTcpContenido.Text &= datos
    End Sub

    ''' <summary>
    ''' When the other side ends the connection, the address fields and the open button become
    ''' usable again.
    ''' </summary>
    Private Sub ClienteTcp_ConexionTerminada() Handles _ClienteTcp.ConexionTerminada
        Try
            LConexionTcpInfo.Text = "Conexión finalizada " & Format(Now, "dd/MM/yyyy HH:mm:ss")
            TConexionTcpIp.Enabled = True
            TConexionTcpPuerto.Enabled = True
            BConexionTcpAbrir.Enabled = True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BConexionTcpCerrar_Click(sender As Object, e As EventArgs) Handles BConexionTcpCerrar.Click
        Try
            ' The field is set to Nothing after disconnecting, which detaches this form's handlers
            ' from that client.
            _ClienteTcp.Desconectar()
            _ClienteTcp = Nothing
            LConexionTcpInfo.Text = ""
            TConexionTcpIp.Enabled = True
            TConexionTcpPuerto.Enabled = True
            BConexionTcpAbrir.Enabled = True
            BConexionTcpCerrar.Enabled = False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "PivotGrid"
    Private Sub TSB_MostrarBI_Click(sender As Object, e As EventArgs) Handles TSB_MostrarBI.Click
        Try
            Dim sql As String
            sql = TEjecutarSql.Text
            Dim fMDI As Form = Nothing
            ' The SQL box text, the connection type and the full connection string returned by
            ' db.CnxCadenaCompleta are passed; fMDI stays Nothing.
            DorraLor.__XtraPivotGrid.__MostrarPivotGrid("DalteTix", sql, db.TipoConexion, db.CnxCadenaCompleta("5tr"), "", "", fMDI, True, True)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "__VISOR PDF"

    Private Sub TabAplicaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabAplicaciones.Click

    End Sub

    Private Sub BVisorPdf_Click(sender As Object, e As EventArgs) Handles BVisorPdf.Click
        Try
            Dim f As New SW.__VisorPDF
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

#End Region


#Region " Layout"
    Private Sub BSnap_Click(sender As Object, e As EventArgs) Handles BSnap.Click
        Dim f As New XF_Snap()
        f.ShowDialog()
    End Sub

#End Region

#Region " Diccionario"
    ''' <summary>
    ''' Without an attached dictionary it only shows a message; otherwise the dictionary runs
    ''' ComprobarEstructura against db.
    ''' </summary>
    Private Sub BDiccionarioComprobar_Click(sender As Object, e As EventArgs) Handles BDiccionarioComprobar.Click
        Try
            If db.Diccionario Is Nothing Then
                MsgBox("No existe un diccionario asociado a la base de datos")

            Else
                db.Diccionario.ComprobarEstructura(db:=db)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BRutaDiccionario_Click(sender As Object, e As EventArgs) Handles BRutaDiccionario.Click
        Dim r As String
        ' Opens at the current path text and filters for *.XmlDiccionario files. An empty return
        ' keeps the current text.
        r = SW.Util.FormAbrirArchivo("", TRutaDiccionario.Text, "Diccionario|*.XmlDiccionario")
        If r <> "" Then
            TRutaDiccionario.Text = r
        End If
    End Sub

    Private Sub BDiccionarioAplicar_Click(sender As Object, e As EventArgs) Handles BDiccionarioAplicar.Click
        Try
            If IO.File.Exists(TRutaDiccionario.Text) Then
                Dim d As New SW.__Diccionario
                ' db.Diccionario is replaced only when Leer returns True, so a file that fails to
                ' read leaves the previous dictionary attached.
                If d.Leer(TRutaDiccionario.Text) Then
                    db.Diccionario = d
                End If
            Else
                MsgBox("Indique un archivo válido")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

#End Region


#Region "Actividad"

    Private Sub TimerActividad_Tick(sender As Object, e As EventArgs) Handles TimerActividad.Tick
        Try
            Dim info As String
            ' TickCount is milliseconds since system start, and / gives a Double, so 12345678 ms
            ' shows as 12345.678 s.
            info = "Sistema encedido: " & (System.Environment.TickCount / 1000).ToString & " s   "
            info &= "    Sistema inactivo desde: " & SW.Sistema.SegundosInactividad.ToString & " s"
            LInfoActividad.Text = info
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the timer. When started, the interval is set to 1000 ms, so the label refreshes once
    ''' per second; the button caption names the next action.
    ''' </summary>
    Private Sub BActividadIniciar_Click(sender As Object, e As EventArgs) Handles BActividadIniciar.Click
        If TimerActividad.Enabled Then
            TimerActividad.Enabled = False
            BActividadIniciar.Text = "Iniciar"
        Else
            TimerActividad.Interval = 1000
            TimerActividad.Start()
            BActividadIniciar.Text = "Detener"
        End If

    End Sub

#End Region

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        ' Fills the date box with the current date as formatted by SL.Datos.Fecha.sFecha.
        TFechaActual.Text = SL.Datos.Fecha.sFecha(Now)
    End Sub

    Private Sub BSquare_Click(sender As Object, e As EventArgs) Handles BSquare.Click
        Try
            Dim f As New VisorExcel()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BOperaciones_Click(sender As Object, e As EventArgs) Handles BOperaciones.Click
        Try
            ' The result is wrapped in single quotes, which makes leading or trailing spaces
            ' visible in the label.
            LOperaciones.Text = "'" & SL.Datos.ReemplazarOperaciones(TOperaciones.Text) & "'"

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BImpresoraPredeterminar_Click(sender As Object, e As EventArgs) Handles BImpresoraPredeterminar.Click
        Try
            ' An empty printer box does nothing, and the change needs a Yes to the confirmation.
            If CoImpresoras.Text <> "" Then
                If MsgBox("¿Desea establecer la impresora '" & CoImpresoras.Text & "' como predeterminada?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If SW.Impresora.EstablecerPredeterminada(CoImpresoras.Text) Then
                        SW.Util.DarMensaje("OK")
                    Else
                        MsgBox("Hubo problemas estableciendo la impresora predeterminada")
                    End If

                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BGenerarPDF_Click(sender As Object, e As EventArgs) Handles BGenerarPDF.Click
        Try
            ' A new PrinterSettings reads the current default printer, so its name is kept in
            ' impactual for restoring later.
            Dim v As New PrinterSettings
            Dim impactual As String
            impactual = v.PrinterName
            Dim PDFCreator As String = "PDFCreator"
            Dim s_generada As Boolean
            Dim a As Reflection.Assembly

            ' The form is printed only if the switch of the default printer succeeded.
            If SW.Impresora.EstablecerPredeterminada(PDFCreator) Then
                Try
                    a = Reflection.Assembly.LoadFile("PDFCreator.clsPDFCreator")

                    MsgBox(a.GetName)
                    s_generada = SW.Form.Imprimir(Me, False)
                Finally
                    ' The Finally block restores the earlier default printer even when loading or
                    ' printing throws.
                    SW.Impresora.EstablecerPredeterminada(impactual)
                End Try

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The input is converted with CInt, which rounds, so "7.6" becomes 8. Text that is not
            ' a number throws and goes to the catch.
            Dim n As Integer = 1
            Dim b As String
            Dim c As String
            b = InputBox("Número", , "1")
            If b <> "" Then
                n = CInt(b)
                ' The string is character code 2, the number and "00P"; for 5 that is Chr(2) &
                ' "500P". Its STR_XOR_CheckSum result is shown.
                c = (Chr(2) & CStr(n) & "00P").STR_XOR_CheckSum
                MsgBox(c)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BSeleccionBotones_Click(sender As Object, e As EventArgs) Handles BSeleccionBotones.Click
        Try
            Dim d As New DataTable("Prueba")
            d.Columns.Add("Código")
            d.Columns.Add("Nombre")
            For i As Integer = 1 To 100
                ' Format(i, "0000") gives codes "0001" to "0100", so 100 becomes "0100".
                d.Rows.Add(Format(i, "0000"), "COCHES " & CStr(i))
            Next
            ' A 101st row reuses code "0002" with another name, so two rows share that code in the
            ' selection.
            d.Rows.Add("0002", "MOTOS")
            Dim f As New FSeleccionBotones("Seleccione opción:", d, 1, 1, 1)
            If f.ShowDialog = DialogResult.OK Then
                MsgBox(f.z_SeleccionCodigo)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BPreguntarValores_Click(sender As Object, e As EventArgs) Handles BPreguntarValores.Click
        Try

            ' x1 and x2 are built through db.Info.evdebexCampo with "datetime" and "bit" types. x3
            ' is filled field by field as a 12-character "string".
            Dim x1, x2, x3 As SL.__DB.__Info.EvdebexCampos
            x1 = db.Info.evdebexCampo("FechaDesde", "Fecha desde", "Fecha desde", "datetime",
                                   0, 0, 0, "", "", True, "", "", "", "", "", "", "",
                                   "", "", "", False, False, False, False)

            x2 = db.Info.evdebexCampo("Marcar", "Marcar", "Marcar", "bit",
                                   0, 0, 0, "", "", True, "", "", "", "", "", "", "",
                                   "", "", "", False, False, False, False)
            x3 = New SL.__DB.__Info.EvdebexCampos() With {.campo = "NombreAlumno",
                                             .descripcion = "Nombre del alumno",
                                             .dataType = "string",
                                             .longitud = 12
                                            }
            Dim s As Boolean = False
            ' s is True only for the DWSQL_txt connection type and is passed to
            ' TipoSqlDadoDataType.
            If db.TipoConexion = SL.__DB.TiposConexion.DWSQL_txt Then
                s = True
            End If
            x3.tipoSQL = SL.Datos.TipoSqlDadoDataType(x3.dataType, 12, 0, 0, s, x3.tipoBasico)
            ' This runs after TipoSqlDadoDataType, so whatever tipoBasico held after that call is
            ' replaced by Texto.
            x3.tipoBasico = SL.Datos.TiposBasicos.Texto
            ' The three field descriptions are passed together as one array.
            Dim f As New FEdicion(db, "Introduzca valores", "Valores", "", "", New SL.__DB.__Info.EvdebexCampos() {x1, x2, x3})
            ' Cancel shows an alert and returns before any values are read.
            If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                __XtraAlerta.sh_mostrar(Me, ":(", "Cancelado")
                Exit Sub
            End If

            Dim drvalores As DataRow = f.strLayout.DrValores
            Dim mostrarSelec As String = ""
            ' Lists every column of the returned values row as "name==value", one per line. Any
            ' exception in this handler is caught with no message.
            For Each c As DataColumn In drvalores.Table.Columns
                Dim key As String = c.ColumnName
                Dim value As String = drvalores(key).ToString
                mostrarSelec &= vbNewLine & key & "==" & value
            Next
            MsgBox(mostrarSelec)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim t As String
            Dim i As String
            Dim s As String

            ' An empty answer is passed on as the file name.
            t = InputBox("Nombre de archivo")

            i = InputBox("Caracter DEC")
            ' Only numeric input writes anything. Chr throws for codes outside its accepted range,
            ' and the catch reports it.
            If IsNumeric(i) Then
                s = Chr(CInt(i))
                ' The file holds a single character whose code is the number typed.
                If SL.Sistema.Archivo.GrabarTexto(t, s) Then
                    MsgBox("Archivo generado" & vbCrLf & t)
                Else
                    MsgBox("Archivo no generado" & vbCrLf & t)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

#Region "WindowsInfo"
    Private Sub TWindowsInfoRutaPrograma_TextChanged(sender As Object, e As EventArgs) Handles TWindowsInfoRutaPrograma.TextChanged

    End Sub

#End Region


End Class

' Handles the main form's menu and toolbar clicks. Most handlers only pass the click on to a
' module under StrT or _ST, or to StrT.Datos.EjecutarScic with a command-line switch, so the menu
' text and the switch string are all that tell them apart. A few handlers do the work here: they
' list tables in an FGrDatos grid from _Sesion.Db, convert between dates and ID day numbers, work
' out an age and build help text. The _ST object provides configuration, permissions and the
' user's identity. Where a handler has a Try block, most failures go to MostrarError, but some
' handlers have none and one ignores errors silently.
Imports Microsoft.VisualBasic.Strings
Imports System.Windows.Forms

Imports SW.Form
Imports SW.Util
Imports Util = SW.Util
Imports FGrDatos = SW.FGrDatos

Namespace LorvaRa
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "Cerrar ventanas"
    ''' <summary>
    ''' Closes every MDI child and returns True once the loop ends. If any Close throws, the error
    ''' is shown and the function falls through to its end, so it returns False, the default Boolean
    ''' value, and the remaining children stay open.
    ''' </summary>
    Private Function CerrarVentanasAbiertas() As Boolean
        Try
            Dim Hijas() As Form

            ' MdiChildren returns an array snapshot, so closing a child inside the loop does not
            ' change the sequence being iterated.
            Hijas = Me.MdiChildren
            For Each Ventana As Form In Hijas
                Ventana.Close()
            Next

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Mdi"

    ''' <summary>
    ''' Opens the properties screen for the company code held in the core system. Unlike most
    ''' handlers here, any exception is ignored with no message shown.
    ''' </summary>
    Private Sub EmpresaMenuItem_Click(sender As Object, e As EventArgs) Handles EmpresaMenuItem.Click
        Try
            _ST.Empresa.PantallaPropiedades(_ST.Core.Sistema.Empresa.Codigo)

        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Starts the report module, passing the name of the print-control type as a string. A change
    ''' to that type name must be matched in this literal.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        StrT.Informes.StrReportsIniciar("STRReports.ControlImpresionStrReports")
    End Sub

    Private Sub ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem.Click
        Try
            Dim Sql As String
            Dim fTablas As New FGrDatos

            ' Shows the whole TB_ARCHIVOS_EXP table ordered by CODIGO, with no title and all
            ' boolean options of MostrarList off.
            Sql = "SELECT * FROM TB_ARCHIVOS_EXP ORDER BY CODIGO"
            fTablas.MostrarLista(_Sesion.Db, Sql, "", False, False, False, False, False, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LogMenuItem_Click(sender As Object, e As EventArgs) Handles LogMenuItem.Click
        Try
            _ST.Log.PantallaLogs()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same log screen as LogMenuItem_Click, so both menu entries lead to one place.
    ''' </summary>
    Private Sub LogCfgMenuItem_Click(sender As Object, e As EventArgs) Handles LogCfgMenuItem.Click
        Try
            _ST.Log.PantallaLogs()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MostrarPanelMdi_Click(sender As Object, e As EventArgs) Handles MostrarPanelMdi.Click
        Try
            ' The menu item's Checked state drives both the panel and BOffice, so the two are
            ' always shown or hidden together.
            PanelMdi.Visible = MostrarPanelMdi.Checked
            BOffice.Visible = PanelMdi.Visible
            ' The choice is written to the user setting FMain_PanelMdi each time the item is
            ' clicked.
            My.Settings.FMain_PanelMdi = MostrarPanelMdi.Checked
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only for radio buttons whose CheckedChanged event
    ''' is attached with AddHandler.
    ''' </summary>
    Private Sub RadioButtonMdi_CheckedChanged(sender As Object, e As EventArgs)
        Dim Form As String
        Try
            Dim Rb As RadioButton = DirectCast(sender, RadioButton)

            ' CheckedChanged fires both for the button being cleared and for the one being set, so
            ' only the newly checked button acts. This stops the form being looked up twice per
            ' switch.
            If Rb.Checked Then
                If Rb.Tag IsNot Nothing Then
                    ' The Tag holds the form's name as text, and MDI.EstaCargado receives it along
                    ' with this form as the MDI parent. Buttons with no Tag do nothing.
                    Form = Rb.Tag.ToString
                    MDI.EstaCargado(Me, Form, True)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_CapturarPantalla_Click(sender As Object, e As EventArgs) Handles TSM_CapturarPantalla.Click
        Try
            ' Repaints first so the capture does not show a half-drawn window, for example under a
            ' closed menu.
            Refresh()
            ' Sends Alt+PrintScreen, which in Windows copies the active window to the clipboard.
            ' SendWait blocks until the keystroke has been processed.
            SendKeys.SendWait("%{PRTSC}")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_MatanzaClasificacion_Click(sender As Object, e As EventArgs) Handles MatPClasificacionMenuItem.Click, TSB_MatanzaClasificacion.Click
        ' When the MatP_Reiniciar configuration flag is set, classification runs in a new process
        ' of this same executable. Otherwise the screen opens inside this instance.
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            ' The executable path is wrapped in Chr(34) quotes so a directory containing spaces
            ' stays one argument. USUARIO, PUESTO and INICIAR pass the current user, the
            ' workstation and the screen to open to the new instance.
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO:CLASIFICACION")
        Else
            ClMatanzaPorcino.MostrarPantallaClasificacion()
        End If
    End Sub

    Private Sub BMensajeNuevo_Click(sender As Object, e As EventArgs) Handles BMensajeNuevo.Click
        StrT.Utilidades.MensajesInternos.NuevoMensaje()
    End Sub

    Private Sub HojasDeControlDeTransporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HojasDeControlDeTransporteToolStripMenuItem.Click
        StrT.Doc.AlbV.ControlTte.PantallaLista()
    End Sub

    Private Sub NexusContaAsientoLiquidacionMenuItem_Click(sender As Object, e As EventArgs) Handles NexusContaAsientoLiquidacionMenuItem.Click
        ClNexus.PantallaAsientoLiquidacion()
    End Sub

    Private Sub StrMenuDesignMenuItem_Click(sender As Object, e As EventArgs) Handles StrMenuDesignMenuItem.Click
        StrT.Utilidades.StrMenus.Mostrar()
    End Sub

    Private Sub ListadosMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosMenuItem.Click
        _ST.Core.Conexion.Listados.WinPantallaListados("")
    End Sub

    ''' <summary>
    ''' Permissions are read again every time the dropdown opens, so a change in permissions takes
    ''' effect without restarting the form.
    ''' </summary>
    Private Sub MatanzaVacunoMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles MatanzaVacunoMenuItem.DropDownOpening

        Try
            MatVPartidasMenuItem.Enabled = _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", False)
            MatVRomaneosMenuItem.Enabled = _ST.Core.Permisos.TienePermisos("Matanza_V_Romaneos", False)
            MatVDatosBasicosMenuItem.Enabled = _ST.Core.Permisos.TienePermisos("Matanza_V_Admin", False)
            ' The child items of the basic-data submenu follow their parent's state, so a user
            ' without Matanza_V_Admin cannot reach any of them.
            For Each MenuItem As ToolStripItem In MatVDatosBasicosMenuItem.DropDownItems
                ' Each child has its own Try, so one item that fails to update does not stop the
                ' rest from being set.
                Try
                    MenuItem.Enabled = MatVDatosBasicosMenuItem.Enabled
                Catch ex As Exception
                End Try
            Next
            MatVRegistroOrdenMatanzaMenuItem.Enabled = _ST.Core.Permisos.TienePermisos("Matanza_V_Op_Orden", False)
            MatVClasificacionTasadoMenuItem.Enabled = _ST.Core.Permisos.TienePermisos("Matanza_V_Op_Clasificacion", False)

        Catch ex As Exception
            ' If any permission check throws, all five entries are disabled rather than left in
            ' their previous state, and then the error is shown.
            MatVPartidasMenuItem.Enabled = False
            MatVRomaneosMenuItem.Enabled = False
            MatVDatosBasicosMenuItem.Enabled = False
            MatVRegistroOrdenMatanzaMenuItem.Enabled = False
            MatVClasificacionTasadoMenuItem.Enabled = False
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub EjecutarComandoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EjecutarComandoToolStripMenuItem.Click
        Try
            Dim Comando As String = ""

            ' The command runs only when StrInputBox returns True. Otherwise the handler does
            ' nothing.
            If Util.StrInputBox("Archivo a ejecutar", Comando, False, False, "", False, False, False, False) Then StrT.Utilidades.EjecutarComando(Comando)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles NuevoEmailMenuItem.Click
        StrT.Utilidades.NuevoEmail("", False)
    End Sub

    Private Sub RistraEtiMenuItem_Click(sender As Object, e As EventArgs) Handles RistraEtiMenuItem.Click
        _ST.Core.Empresa.Etiquetas.SacarRistraGenerica()
    End Sub

    ''' <summary>
    ''' This and the handlers below open the external tool through EjecutarScic, and each one
    ''' differs only in the switch string. Changing a switch changes which screen opens.
    ''' </summary>
    Private Sub ProgramaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScicProgramaMenuItem.Click
        StrT.Datos.EjecutarScic("/NORMAL")
    End Sub

    Private Sub ScicAgendaMenuItem_Click(sender As Object, e As EventArgs) Handles ScicAgendaMenuItem.Click
        StrT.Datos.EjecutarScic("/AGENDA")
    End Sub

    Private Sub ScicBtpMenuItem_Click(sender As Object, e As EventArgs) Handles ScicBtpMenuItem.Click
        StrT.Datos.EjecutarScic("/BTP")
    End Sub

    Private Sub ScicRomaneoMenuItem_Click(sender As Object, e As EventArgs) Handles ScicRomaneoMenuItem.Click
        StrT.Datos.EjecutarScic("/ROMANEO")
    End Sub

    Private Sub ScicOperacionesMenuItem_Click(sender As Object, e As EventArgs) Handles ScicOperacionesMenuItem.Click
        StrT.Datos.EjecutarScic("/OPERACIONES")
    End Sub

    Private Sub BizerbaExportarMenuItem_Click(sender As Object, e As EventArgs) Handles BizerbaExportarMenuItem.Click
        StrT.Datos.EjecutarScic("/BIZERBA_EXP")
    End Sub

    Private Sub ScicExpedientesMenuItem_Click(sender As Object, e As EventArgs) Handles ScicExpedientesMenuItem.Click
        StrT.Datos.EjecutarScic("/EXPEDIENTES")
    End Sub

    Private Sub ScicIncidenciasMenuItem_Click(sender As Object, e As EventArgs) Handles ScicIncidenciasMenuItem.Click
        StrT.Datos.EjecutarScic("/INCIDENCIAS")
    End Sub

    Private Sub ScicEscandalloMenuItem_Click(sender As Object, e As EventArgs) Handles ScicEscandalloMenuItem.Click
        StrT.Datos.EjecutarScic("/ESCANDALLO")
    End Sub

    Private Sub ScicPesajePiezasMenuItem_Click(sender As Object, e As EventArgs) Handles ScicPesajePiezasMenuItem.Click
        StrT.Datos.EjecutarScic("/PIEZAS")
    End Sub

    Private Sub ScicPesajeProductoMenuItem_Click(sender As Object, e As EventArgs) Handles ScicPesajeProductoMenuItem.Click
        StrT.Datos.EjecutarScic("/PT")
    End Sub

    Private Sub ScicListaPtMenuItem_Click(sender As Object, e As EventArgs) Handles ScicListaPtMenuItem.Click
        StrT.Datos.EjecutarScic("/LISTA_PT")
    End Sub

    Private Sub ScicEntradaTransformacionMenuItem_Click(sender As Object, e As EventArgs) Handles ScicEntradaTransformacionMenuItem.Click
        StrT.Datos.EjecutarScic("/TRANSF_ASIGNAR_MP")
    End Sub

    Private Sub ScicListaLotesFinalesMenuItem_Click(sender As Object, e As EventArgs) Handles ScicListaLotesFinalesMenuItem.Click
        StrT.Datos.EjecutarScic("/LISTA_LOTES_FINALES")
    End Sub

    Private Sub ScicTpvMenuItem_Click(sender As Object, e As EventArgs) Handles ScicTpvMenuItem.Click
        StrT.Datos.EjecutarScic("/TPV")
    End Sub

    Private Sub ScicComprasRecepcionMenuItem_Click(sender As Object, e As EventArgs) Handles ScicComprasRecepcionMenuItem.Click
        StrT.Datos.EjecutarScic("/COMPRAS:ALB:RECEPCION")
    End Sub

    Private Sub ScicNuevoPedidoVentaMenuItem_Click(sender As Object, e As EventArgs) Handles ScicNuevoPedidoVentaMenuItem.Click
        StrT.Datos.EjecutarScic("/VENTAS:PED:NUEVO")
    End Sub

    Private Sub ScicDevolucionDeEnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles ScicDevolucionDeEnvasesMenuItem.Click
        StrT.Datos.EjecutarScic("/DEVOL_ENVASES")
    End Sub

    Private Sub ScicListaPedidosMenuItem_Click(sender As Object, e As EventArgs) Handles ScicListaPedidosMenuItem.Click
        StrT.Datos.EjecutarScic("/VENTAS:PED:LISTA")
    End Sub

    Private Sub ScicExpedicionMenuItem_Click(sender As Object, e As EventArgs) Handles ScicExpedicionMenuItem.Click
        StrT.Datos.EjecutarScic("/EXPEDICION")
    End Sub

    Private Sub ScicListaAlbaranesVentaMenuItem1_Click(sender As Object, e As EventArgs) Handles ScicListaAlbaranesVentaMenuItem1.Click
        StrT.Datos.EjecutarScic("/VENTAS:ALB:LISTA")
    End Sub

    Private Sub ImportarPedidosTXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarPedidosTXTMenuItem.Click
        ' Passes the same switch as ScicPocketPCImportarMenuItem_Click, so both menu entries open
        ' the same import.
        StrT.Datos.EjecutarScic("/POCKETPC_IMPORTAR")
    End Sub

    Private Sub ActualizarPreciosDePedidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarPreciosDePedidosToolStripMenuItem.Click
        StrT.Datos.EjecutarScic("/PEDV_ACTUALIZAR_PRECIOS")
    End Sub

    Private Sub ScicNuevoAlbaranDirectoMenuItem_Click(sender As Object, e As EventArgs) Handles ScicNuevoAlbaranDirectoMenuItem.Click
        StrT.Datos.EjecutarScic("/VENTAS:ALB:NUEVO")
    End Sub

    Private Sub ScicNuevoAlbaranDevolucionMenuItem_Click(sender As Object, e As EventArgs) Handles ScicNuevoAlbaranDevolucionMenuItem.Click
        StrT.Datos.EjecutarScic("/VENTAS:ALB:DEVOLUCION")
    End Sub

    Private Sub ScicNuevoAlbaranFicticioMenuItem_Click(sender As Object, e As EventArgs) Handles ScicNuevoAlbaranFicticioMenuItem.Click
        StrT.Datos.EjecutarScic("/VENTAS:ALB:FICTICIO")
    End Sub

    Private Sub ImprimirPedidosPendientesPorRutaMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPedidosPendientesPorRutaMenuItem.Click
        ' Using disposes the dialog once ShowDialog returns, so every click builds a fresh form.
        Using Frm As New FImprimirPedidosPtes
            Frm.ShowDialog()
        End Using
    End Sub

    Private Sub ScicEdiOrdersMenuItem_Click(sender As Object, e As EventArgs) Handles ScicEdiOrdersMenuItem.Click
        StrT.Datos.EjecutarScic("/EDI_ORDERS")
    End Sub

    Private Sub ScicEdiDesadvMenuItem_Click(sender As Object, e As EventArgs) Handles ScicEdiDesadvMenuItem.Click
        StrT.Datos.EjecutarScic("/EDI_DESADV")
    End Sub

    Private Sub AlbVModificarRepartidorMenuItem_Click(sender As Object, e As EventArgs) Handles AlbVModificarRepartidorMenuItem.Click
        StrT.Doc.AlbV.ModificarRepartidor()
    End Sub

    Private Sub ConformarAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles ConformarAlbaranesMenuItem.Click
        StrT.Doc.AlbV.ConformarVarios()
    End Sub

    Private Sub ScicNuevoMovInternoMenuItem_Click(sender As Object, e As EventArgs) Handles ScicNuevoMovInternoMenuItem.Click
        StrT.Datos.EjecutarScic("/MOV_INTERNO")
    End Sub

    Private Sub ScicGenerarAbonosPorConsumoMenuItem_Click(sender As Object, e As EventArgs) Handles ScicGenerarAbonosPorConsumoMenuItem.Click
        StrT.Datos.EjecutarScic("/ABONOS_CONSUMO")
    End Sub

    Private Sub ScicConfiguracionVentasMenuItem_Click(sender As Object, e As EventArgs) Handles ScicConfiguracionVentasMenuItem.Click
        StrT.Datos.EjecutarScic("/CONF_VENTAS")
    End Sub

    Private Sub ScicPocketPCExportarMenuItem_Click(sender As Object, e As EventArgs) Handles ScicPocketPCExportarMenuItem.Click
        StrT.Datos.EjecutarScic("/POCKETPC_EXPORTAR")
    End Sub

    Private Sub ScicPocketPCImportarMenuItem_Click(sender As Object, e As EventArgs) Handles ScicPocketPCImportarMenuItem.Click
        StrT.Datos.EjecutarScic("/POCKETPC_IMPORTAR")
    End Sub

    Private Sub CalculoFechaJulianaMenuItem_Click(sender As Object, e As EventArgs) Handles CalculoFechaJulianaMenuItem.Click
        Try
            Dim Fecha As Date
            Dim FechaStr As String = ""

            ' Continues only when a date was chosen in the calendar. FechaStr then holds that date
            ' as text.
            If MostrarCalendario(Nothing, FechaStr) Then
                ' The String-to-Date assignment relies on implicit conversion, which parses the
                ' text with the current culture.
                Fecha = FechaStr

                Dim FechaJuliana As String = "Fecha: " & Format(Fecha, "d") & vbCrLf
                ' Each line of the message comes from a helper in SL.Datos.Fecha. The weekday is
                ' shown both as a name and as a number.
                FechaJuliana &= "Fecha juliana: " & SL.Datos.Fecha.DiaJuliano(Fecha) & vbCrLf
                FechaJuliana &= "Semana: " & SL.Datos.Fecha.Semana(Fecha) & vbCrLf
                FechaJuliana &= "Día de la semana: " & SL.Datos.Fecha.DiaSemanaLetra(Fecha) &
                            " (" & SL.Datos.Fecha.DiaSemanaNumero(Fecha) & ")" & vbCrLf
                ' The ID day number is the OLE Automation date minus 36111, which is the inverse
                ' of CalcularFechaDelIDMenuItem_Click. For example, a date whose ToOADate is 36211
                ' shows 100. A time of day would appear as a fraction.
                FechaJuliana &= "Numero de fecha en ID: " & Format(Fecha.ToOADate - 36111, "")

                MsgBox(FechaJuliana)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CalcularFechaDelIDMenuItem_Click(sender As Object, e As EventArgs) Handles CalcularFechaDelIDMenuItem.Click
        Try
            ' InputBox returns an empty string when the user cancels, which the check below treats
            ' as nothing to do.
            Dim ID As String = InputBox("Introduzca ID:")
            If ID <> "" Then
                Dim IDFecha As String
                Dim Fecha As Date

                ' The length of the input decides which characters hold the date. A 13-character
                ' ID keeps the fifth through eighth characters, so "ABCD0123EFGHI" gives "0123". A
                ' 4-character input is taken as the day number itself.
                Select Case ID.Length
                    Case 13 : IDFecha = ID.Substring(4, 4)
                    Case 4 : IDFecha = ID

                    ' Any other length shows a warning and then still tries to read the whole
                    ' input as the day number.
                    Case Else
                        MsgBox("Creo que el ID dado es incorrecto: " & ID)
                        IDFecha = ID
                End Select

                ' Adds 36111 back to reverse the offset used by the Julian-date screen. For
                ' example, "0123" becomes the OA date 36234. Text that cannot be read as a number
                ' makes the error handler run.
                Fecha = Date.FromOADate(IDFecha.A_Double + 36111)
                MsgBox("Fecha del ID " & ID & ": " & Format(Fecha, "d"))
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    Private Sub EdadMesesMenuItem_Click(sender As Object, e As EventArgs) Handles EdadMesesMenuItem.Click
        Dim FechaNacStr As String
        Dim FechaNac As Date

        Dim FechaFinStr As String
        Dim FechaFin As Date

        Dim Meses As Integer
        Dim Dias As Integer

        Try
            FechaNacStr = ""
            ' Asks for the birth date first. The calculation date is only requested if that prompt
            ' returns True, and cancelling either prompt shows "Fecha incorrecta" with the text
            ' typed so far.
            If StrInputBox("Fecha de nacimiento", FechaNacStr, False, True, "", False, False, False, False) Then
                ' The typed text is converted implicitly to a Date, so text that is not a date
                ' throws and reaches MostrarError.
                FechaNac = FechaNacStr
                FechaFinStr = ""
                If StrInputBox("Fecha de cálculo", FechaFinStr, False, True, "", False, False, False, False) Then
                    FechaFin = FechaFinStr
                    ' Dias and Meses are only read after this call, so the age in days and months
                    ' comes back through those two arguments.
                    StrT.Doc.MatV.Edad(FechaNac, FechaFin, Dias, Meses)

                    Dim Mensaje As String = "Fecha de nacimiento: " & FechaNacStr
                    Mensaje &= vbCrLf & "Fecha de cálculo:    " & FechaFinStr
                    Mensaje &= vbCrLf & "Edad días:  " & Dias.ToString
                    Mensaje &= vbCrLf & "Edad meses: " & Meses.ToString

                    MsgBox(Mensaje)
                Else
                    MsgBox("Fecha incorrecta " & FechaFinStr)
                End If
            Else
                MsgBox("Fecha incorrecta " & FechaNacStr)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#Region "Variables Informes"

    ''' <summary>
    ''' Shows a fixed help text. It lists the report groups with their two-letter codes and the
    ''' variable names available to report definitions. Nothing here is read from data, so a new
    ''' group or variable must be added to these strings by hand.
    ''' </summary>
    Private Sub StrInformesVariablesMenuItem_Click(sender As Object, e As EventArgs) Handles StrInformesVariablesMenuItem.Click
        Try
            Dim Msg As String = "Listados generales      LG "
            Msg &= vbCrLf & "Matanza vacuno          RM - M"
            Msg &= vbCrLf & "Matanza porcino         MT - M"
            Msg &= vbCrLf & "Producto terminado      PT - PT,A"
            Msg &= vbCrLf & "Listados alb. compra    AC - C"
            Msg &= vbCrLf & "Listados alb. venta     AV - C"
            Msg &= vbCrLf & "Documentos alb. venta   PV - C"
            Msg &= vbCrLf & "Listas fras. venta      FV - C"
            Msg &= vbCrLf & "Listas fras. compra     FC - C"
            Msg &= vbCrLf & "Ficha Tercero           JT - T"
            Msg &= vbCrLf & "Ficha Centro            JC - C"
            Msg &= vbCrLf & ""
            Msg &= vbCrLf & "VARIABLES:"
            Msg &= vbCrLf & "·Empresa"
            Msg &= vbCrLf & "·Usuario"
            Msg &= vbCrLf & "·Perfil"
            Msg &= vbCrLf & "·Puesto"
            Msg &= vbCrLf & "·Maquina"
            Msg &= vbCrLf & "·Fecha"
            Msg &= vbCrLf & "·FechaSql"
            Msg &= vbCrLf & "·Programa"
            Msg &= vbCrLf & "·Version"
            Msg &= vbCrLf & "·Logo"
            Msg &= vbCrLf & "·Sello"

            MsgBox(Msg)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Contadores"

    ''' <summary>
    ''' Opens the numeric counters screen with an empty filter argument.
    ''' </summary>
    Private Sub ContadoresNumericosMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresNumericosMenuItem.Click
        StrT.Datos.Contadores.Mostrar("")
    End Sub

    Private Sub TiposDeContadoresMenuItem_Click(sender As Object, e As EventArgs) Handles TiposDeContadoresMenuItem.Click
        StrT.Datos.Contadores.MsgTiposContadores()
    End Sub

    Private Sub ContadoresAlfanumericosMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresAlfanumericosMenuItem.Click
        StrT.Datos.Contadores.MostrarAlfanumericos()
    End Sub

#End Region

#Region "Calidad"


    Private Sub FichasDeCalidadMenuItem_Click(sender As Object, e As EventArgs) Handles FichasDeCalidadMenuItem.Click
        Try
            ' The fichas screen receives this form, and any error opening it is reported through
            ' MostrarError.
            StrT.Datos.FichasCalidad.MostrarPantalla(Me)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Almacen"

    Private Sub UbicacionesMenuItem_Click(sender As Object, e As EventArgs) Handles UbicacionesMenuItem.Click
        Try
            ' The locations master opens with this form as owner and an empty second argument.
            ' Errors are caught as System.Exception, which is the same type the other handlers
            ' catch.
            _ST.Core.Empresa.Ubicaciones.WinPantallaMaestro(Me, "")
        Catch ex As System.Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Transformación"


    Private Sub TransformacionSeriesMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionSeriesMenuItem.Click
        Try
            ' Same master-screen pattern as the locations master, applied to production series.
            _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaMaestro(Me, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    Private Sub TransformacionOperariosMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionOperariosMenuItem.Click
        ' Opens the same personnel list as VentasAgentesYRepartidoresMenuItem_Click, so operators,
        ' agents and delivery staff are kept in one place.
        StrT.Datos.Personal.PantallaLista(Me)
    End Sub

    Private Sub TransformacionAcabadosMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionAcabadosMenuItem.Click
        Try
            Dim FTablas As New FGrDatos

            ' Lists TB_ACABADOS ordered by COD_ACABADO under a fixed title. Unlike the
            ' export-files list, the second and third boolean options are set here.
            FTablas.MostrarLista(_Sesion.Db, "SELECT * FROM TB_ACABADOS ORDER BY COD_ACABADO", "TIPOS DE ACABADO DE DESPIECE", False, True, True, False, False, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Datos Basicos"

    Private Sub FormasPagoMenuItem_Click(sender As Object, e As EventArgs) Handles FormasPagoMenuItem.Click
        ' The payment methods list opens with this form passed in, as the other data lists here
        ' do.
        StrT.Datos.FormasPago.PantallaLista(Me)
    End Sub

    Private Sub VentasAgentesYRepartidoresMenuItem_Click(sender As Object, e As EventArgs) Handles VentasAgentesYRepartidoresMenuItem.Click
        StrT.Datos.Personal.PantallaLista(Me)
    End Sub

#Region "Configuracion"

    Private Sub VentasRutasMenuItem_Click(sender As Object, e As EventArgs) Handles VentasRutasMenuItem.Click
        ' Routes are edited through their own list screen, nested under the configuration region.
        StrT.Datos.Rutas.PantallaLista(Me)
    End Sub

#End Region

#End Region

    Private Sub DatosBasicosMarcasMenuItem_Click(sender As Object, e As EventArgs) Handles DatosBasicosMarcasMenuItem.Click
        ' Brands use the generic master screen of the core company object, with this form as
        ' owner.
        _ST.Core.Empresa.Marcas.WinPantallaMaestro(Me, "")
    End Sub

    Private Sub TiposDeFacturacionMenuItem_Click(sender As Object, e As EventArgs) Handles TiposDeFacturacionMenuItem.Click
        ' Billing types are defined on their own screen, which takes no owner form.
        StrT.Datos.TiposFacturacion.PantallaDefinir()
    End Sub

    Private Sub LocalizacionZonasMenuItem_Click(sender As Object, e As EventArgs) Handles LocalizacionZonasMenuItem.Click
        ' Ordinary zones and Nielsen zones have separate definition screens in
        ' StrT.Datos.Localizacion.
        StrT.Datos.Localizacion.DefinirZonas()
    End Sub

    Private Sub LocalizacionZonasNielsenMenuItem_Click(sender As Object, e As EventArgs) Handles LocalizacionZonasNielsenMenuItem.Click
        StrT.Datos.Localizacion.DefinirZonasNielsen()
    End Sub

    Private Sub LocalizacionMercadosMenuItem_Click(sender As Object, e As EventArgs) Handles LocalizacionMercadosMenuItem.Click
        ' Markets and sectors both go through the generic DefinirDatos editor, and they differ
        ' only in the table name passed.
        DefinirDatos("TB_MERCADOS", "", "")
    End Sub

    Private Sub SectoresLocalizacionMenuItem_Click(sender As Object, e As EventArgs) Handles SectoresLocalizacionMenuItem.Click
        DefinirDatos("TB_SECTORES", "", "")
    End Sub

    ''' <summary>
    ''' Handles two different menu items, so both open the same breakdown definition screen with
    ''' False as its second argument.
    ''' </summary>
    Private Sub DespiecesMenuItem_Click(sender As Object, e As EventArgs) Handles DespiecesMenuItem.Click, DespieceMenuItem.Click
        StrT.Datos.Articulos.Despieces.PantallaDefinir(Me, False)
    End Sub

    Private Sub DefinicionEtiquetasMenuItem_Click(sender As Object, e As EventArgs) Handles DefinicionEtiquetasMenuItem.Click
        ' Label definitions open in the StrT.Etiquetas list screen with this form passed in.
        StrT.Etiquetas.PantallaLista(Me)
    End Sub

    Private Sub AlmacenPosicionesMenuItem_Click(sender As Object, e As EventArgs) Handles AmacenPosicionesMenuItem.Click
        Try
            ' Limits the choice to locations with no cancellation date whose CH_Por_Posiciones
            ' flag is set. The column is cast to BIT so the comparison with 1 works whatever its
            ' stored type.
            Dim UbiWhere = "FechaAnulacion IS NULL and CAST(CH_Por_Posiciones AS BIT)=1"

            ' The named arguments pass a display template, the filter and a code-field template.
            ' An empty result means no location was chosen.
            Dim Ub As String = _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionarCodigo(Evdebex:="{Codigo},{Nombre}",
                                                                                       Where:=UbiWhere,
                                                                                       CampoCodigo:="{CampoCodigo}")
            If Ub <> "" Then
                Dim FTablas As New FGrDatos
                ' The chosen code is wrapped by SQL_EntreComillas before being joined into the
                ' query, and positions are listed in POSICION order.
                Dim Sql As String = "SELECT * FROM TB_POSICIONES WHERE UBICACION=" & Ub.SQL_EntreComillas & " ORDER BY POSICION"

                FTablas.MostrarLista(_Sesion.Db, Sql, "Definición de posiciones")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

#Region "Impresion de etiquetas"

    Private Sub AlamcenEtiquetasDeUbicacionMenuItem_Click(sender As Object, e As EventArgs) Handles AlamcenEtiquetasDeUbicacionMenuItem.Click
        ' The two label handlers call the same printing routine and differ only in the Ubicaciones
        ' or Posiciones value passed to it.
        StrT.Datos.Ubicaciones.ImprimirEtiquetasUbicaciones(Ubicaciones)
    End Sub

    Private Sub AlmacenEtiquetasDePosicionMenuItem_Click(sender As Object, e As EventArgs) Handles AlmacenEtiquetasDePosicionMenuItem.Click
        StrT.Datos.Ubicaciones.ImprimirEtiquetasUbicaciones(Posiciones)
    End Sub

#End Region

#Region "Varios"

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' Unlike the other master screens, this one gets Nothing instead of this form as owner.
        _ST.Core.Empresa.Produccion.Incidencias.WinPantallaMaestro(Nothing, "")
    End Sub

    Private Sub DefinicionInformesMenuItem_Click(sender As Object, e As EventArgs) Handles DefinicionInformesMenuItem.Click
        ' Opens the report definition module with an empty first argument and this form.
        StrT.Informes.Iniciar("", Me)
    End Sub

#End Region


    Private Sub VentasEnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles VentasEnvasesMenuItem.Click
        ' Containers and production box types both use the generic master screen, with this form
        ' as owner.
        _ST.Core.Empresa.Envases.WinPantallaMaestro(Me, "")
    End Sub

    Private Sub TransformacionTiposDeCajaMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionTiposDeCajaMenuItem.Click
        _ST.Core.Empresa.ProduccionTiposCaja.WinPantallaMaestro(Me, "")
    End Sub


    Private Sub VentasMotivosModificacionAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles VentasMotivosModificacionAlbaranesMenuItem.Click
        ' Opens the list of reasons for changing sales delivery notes, defined in StrT.Doc.AlbV.
        StrT.Doc.AlbV.DefinirMotivosModificacion()
    End Sub

    Private Sub DatosBasicosEquivalenciasMenuItem_Click(sender As Object, e As EventArgs) Handles DatosBasicosEquivalenciasMenuItem.Click
        ' The equivalences list opens with this form passed in.
        StrT.Datos.Equivalencias.PantallaLista(Me)
    End Sub
    Private Sub ComprasNuevoPedidoMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoPedidoToolStripMenuItem.Click
        ' The purchase order screen is opened without this form, while the sales order screen
        ' below receives it.
        StrT.Doc.PedC.PantallaNuevo()
    End Sub

    Private Sub ComprasListaDePedidosMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasListaDePedidosMenuItem.Click
        ' Purchase and sales order lists both receive this form and an empty second argument.
        StrT.Doc.PedC.PantallaLista(Me, "")
    End Sub

    Private Sub ComprasNuevoAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasNuevoAlbaranMenuItem.Click
        ' The new purchase delivery note screen takes an empty string, while the new sales
        ' delivery note screen takes this form.
        StrT.Doc.AlbC.PantallaNuevo("")
    End Sub

    Private Sub VentasNuevoPedidoMenuItem_Click(sender As Object, e As EventArgs) Handles VentasNuevoPedidoMenuItem.Click
        StrT.Doc.PedV.PantallaNuevo(Me)
    End Sub

    Private Sub VentasListaDePedidosMenuItem_Click(sender As Object, e As EventArgs) Handles VentasListaDePedidosMenuItem.Click
        StrT.Doc.PedV.PantallaLista(Me, "")
    End Sub

    Private Sub VentasNuevoAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoAlbaránToolStripMenuItem.Click
        StrT.Doc.AlbV.PantallaNuevo(Me)
    End Sub

    Private Sub MatVInfoGanaderosMenuItem_Click(sender As Object, e As EventArgs) Handles MatVInfoGanaderosMenuItem.Click
        ' Opens the cattle slaughter module's farmer information screen, which takes no arguments.
        StrT.Doc.MatV.PantallaInfoGanaderos()
    End Sub

    Private Sub TemporizadorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemporizadorToolStripMenuItem.Click
        ' Starts the timer screen for this form with False as its second argument.
        ModIniciarPantallas.IniciarTemporizador(Me, False)
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        ' Closing the main form goes through the normal Close path, so any FormClosing handlers
        ' run first.
        Me.Close()
    End Sub
End Class
End Namespace

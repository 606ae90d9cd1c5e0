' Handlers for the main form's menu commands. Each handler opens one screen, grid listing, dialog
' or external program, reaching data through the shared session objects _Sesion, _ST and StrT,
' since this part of the class declares no fields of its own. Most handlers catch exceptions and
' pass them to Util.MostrarError, so a failing screen shows an error instead of escaping the click
' event. A few handlers first read a configuration parameter or typed input to decide what to
' open. The Informes menu rebuilds its listings submenu and sets the Definir entry's visibility
' each time the menu drops down.
Imports System.IO
Imports NorsaNia
Imports StrLib
Imports CalriRia
Imports DorraLor
Imports SW

Namespace LorvaRa
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ' ------------------------------------------------------------------------------------
    ' Definiciones de opciones de menú
#Region "Menú datos basicos"
    ''' <summary>
    ''' No Try here, so an exception from the list screen is not caught in this handler and escapes
    ''' the click event, unlike the wrapped handlers below.
    ''' </summary>
    Private Sub EstructurasCodigosBarrasMenuItem_Click(sender As Object, e As EventArgs) Handles EstructurasCodigosBarrasMenuItem.Click
        StrT.Datos.EstructurasCodigosBarras.PantallaLista(Me)
    End Sub

    Private Sub CondicionesCompraVentaMenuItem_Click(sender As Object, e As EventArgs) Handles CondicionesCompraVentaMenuItem.Click
        Try
            ' A new FGrDatos is created on each click, so every opening gets its own grid over the
            ' session database.
            Dim dg As New FGrDatos
            ' The rows come from a fixed SELECT ordered by CODIGO. Several lookup tables below use
            ' this same call shape, with the same three flags and only the table, sort column and
            ' title changed.
            dg.MostrarLista(_Sesion.Db, "SELECT * FROM TB_CONDICIONES ORDER BY CODIGO", "Condiciones de compra y de venta predefinidas", False, True, True)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub VentasAlbChecksMenuItem_Click(sender As Object, e As EventArgs) Handles VentasAlbChecksMenuItem.Click
        Try
            Dim dg As New FGrDatos
            dg.MostrarLista(_Sesion.Db, "SELECT * FROM TB_ALBV_TIPOS_CHECK ORDER BY TIPO_CHECK", "Tipos de CHECK en albaranes de ventas", False, True, True)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub UnidadesDeMedidaMenuItem_Click(sender As Object, e As EventArgs) Handles UnidadesDeMedidaMenuItem.Click
        Try
            _ST.Core.Empresa.Unidades.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Called with no owner form, unlike most other screen calls here, which receive Me.
    ''' </summary>
    Private Sub ObservacionesPredefinidasMenuItem_Click(sender As Object, e As EventArgs) Handles ObservacionesPredefinidasMenuItem.Click
        StrT.Datos.Observaciones.PantallaLista()
    End Sub

    Private Sub ComprasObservacionesRecepcionMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasObservacionesRecepcionMenuItem.Click
        Try
            Dim gd As New FGrDatos
            gd.MostrarLista(_Sesion.Db, "SELECT * FROM TB_COMPRAS_OBS_LISTA ORDER BY CODIGO", "Definición de observaciones de compras", False, True, True)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DepositosOrigenMenuItem_Click(sender As Object, e As EventArgs) Handles DepositosOrigenMenuItem.Click
        Try
            Dim df As New FGrDatos
            ' Rows are ordered by DEPOSITO rather than by a CODIGO column.
            df.MostrarLista(_Sesion.Db, "SELECT * FROM TB_COMPRAS_DEP ORDER BY DEPOSITO", "DEFINICION DE DEPOSITO ORIGEN", False, True, True)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ClasificacionRecepcionMenuItem_Click(sender As Object, e As EventArgs) Handles ClasificacionRecepcionMenuItem.Click
        StrT.Datos.Articulos.Clasificacion.PantallaDefinir()
    End Sub

    Private Sub ObservacionesPredefinidasDesgloseMenuItem_Click(sender As Object, e As EventArgs) Handles ObservacionesPredefinidasDesgloseMenuItem.Click
        Elemento.ObsDesglose.Mantenimiento()
    End Sub

    Private Sub LogMaestrosMenuItem_Click(sender As Object, e As EventArgs) Handles LogMaestrosMenuItem.Click
        Try
            ' This listing queries _ST.Core.dbComunes rather than the _Sesion.Db connection used
            ' by the FGrDatos grids above, and sorts by Sistema and then Maestro.
            XtraGridManager.MostrarGrid_Listado("Maestros", "SELECT * FROM G_Maestros ORDER BY Sistema,Maestro", "", _ST.Core.dbComunes, "", "LogMaestro", "", False, Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "Stocks"
    Private Sub TrazabilidadMenuItem_Click(sender As Object, e As EventArgs) Handles TrazabilidadMenuItem.Click
        StrT.Datos.Produccion.PantallaTrazabilidad(Me)
    End Sub

    Private Sub AlmacenKjMenuItem_Click(sender As Object, e As EventArgs) Handles AlmacenKjMenuItem.Click
        StrT.Datos.Almacen.KJ.PantallaListadoStock(Me)
    End Sub

#End Region

#Region "Menu utilidades"

    Private Sub SnapMenuItem_Click(sender As Object, e As EventArgs) Handles SnapMenuItem.Click
        ' The literal "StrTrazabilidad" is the same name used further down to select reports and
        ' listings for this application.
        StrT.Utilidades.Snap.Mostrar("StrTrazabilidad")
    End Sub

    Private Sub AdministradorFichasMenuItem_Click(sender As Object, e As EventArgs) Handles AdministradorFichasMenuItem.Click
        Try
            ' FichaUsuario is Nothing when the fichas were never set up. Checking it first turns
            ' that case into a message rather than a NullReferenceException caught below.
            If _Sesion.FichaUsuario Is Nothing Then
                MsgBox("Fichas no inicializadas")
            Else
                _Sesion.FichaUsuario.Mostrar()
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ProductividadMenuItem_Click(sender As Object, e As EventArgs) Handles ProductividadMenuItem.Click
        StrT.Operaciones.PantallaProductividad(Me)
    End Sub

    Private Sub EventosMenuItem_Click(sender As Object, e As EventArgs) Handles EventosMenuItem.Click
        Try
            StrT.Utilidades.WinPantallaEventos("", Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

#End Region

    Private Sub DatosBasicosAlmacenesMaestroMenuItem_Click(sender As Object, e As EventArgs) Handles DatosBasicosAlmacenesMaestroMenuItem.Click
        Try
            _ST.Core.Empresa.Almacen.Almacenes.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DatosBasicosAlmacenesTiposMenuItem_Click(sender As Object, e As EventArgs) Handles DatosBasicosAlmacenesTiposMenuItem.Click
        Try
            ' The list of valid type names is shown in a modal MsgBox first, so the user has read
            ' it before the types maestro opens for editing.
            Dim ss As String = "Tipos posibles:"
            ss += ControlChars.NewLine + "· StrTraza"
            ss += ControlChars.NewLine + "· StrSga"
            ss += ControlChars.NewLine + "· KJ"
            ss += ControlChars.NewLine + "· Mecalux"
            ss += ControlChars.NewLine + "· Saldos"
            MsgBox(ss)
            _ST.Core.Empresa.Almacen.TiposAlmacen.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ClasificadoresMenuItem_Click(sender As Object, e As EventArgs) Handles ClasificadoresMenuItem.Click
        ' No Try, so errors from the clasificadores maestro are not handled in this handler.
        _Sesion.Produccion.Clasificadores.WinPantallaMaestro(Me)
    End Sub

    Private Sub ImportarXMLDeDocumentosMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarXMLDeDocumentosMenuItem.Click
        Try
            ' Multiselect allows several files to be chosen in one pass, and FileNames returns all
            ' of them.
            Dim dialogo As New OpenFileDialog With {.Title = "Abrir archivo", .Multiselect = True}
            If dialogo.ShowDialog() = DialogResult.OK Then
                ' One message window collects every error line and the final totals, and is shown
                ' only after all files are processed.
                Dim fl As New FListaMensajes
                ' Each selected path is taken whole, so a comma in a folder or file name stays in
                ' it, and each file is imported on its own, so one bad file does not stop the rest.
                Dim as_rut() As String = dialogo.FileNames
                ' Both counters start at zero, the VB default for Integer. Each file adds one to
                ' exactly one of them, depending on the import result.
                Dim b_ok As Integer
                Dim b_fallo As Integer
                For Each rut In as_rut
                    ' erro starts empty for each file. Any non-empty text left in it after the
                    ' call is listed, whether the import returned True or False.
                    Dim erro As String = ""
                    If StrT.Doc.ImportarArchivoXml(rut, erro) Then
                        b_ok += 1
                    Else
                        b_fallo += 1
                    End If
                    If erro <> "" Then
                        ' The split is on line feed only, so a CR from CRLF endings stays at the
                        ' end of each piece. For example, "a" CR LF "b" gives "a"+CR and "b".
                        Dim a_erro() As String = erro.Split(ControlChars.Lf)
                        For Each ss As String In a_erro
                            fl.NuevaLinea(ss)
                        Next
                    End If
                Next
                ' Example with three files, one of which fails: the window ends with "2 archivos
                ' procesados correctamente" and "1 archivos con fallos ****". The failure line is
                ' added only when the count is above zero.
                fl.NuevaLinea(b_ok.ToString + " archivos procesados correctamente")
                If b_fallo > 0 Then fl.NuevaLinea(b_fallo.ToString + " archivos con fallos ****")

                ' Shown modally, so the handler returns only after the user closes the message
                ' list.
                fl.ShowDialog()

            Else
                ' The file picker was cancelled.
                Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DepoCliRegistrarProcesoMenuItem_Click(sender As Object, e As EventArgs) Handles DepoCliRegistrarProcesoMenuItem.Click
        ' The register opens with no owner form and outside any Try.
        _Sesion.Depositos.DepProcesos.NuevoRegistroProceso()
    End Sub

    Private Sub DepoProcesosMenuItem_Click(sender As Object, e As EventArgs) Handles DepoProcesosMenuItem.Click
        _Sesion.Depositos.DepProcesos.WinPantallaMaestro(Me)
    End Sub

    Private Sub PruebasPlcMenuItem_Click(sender As Object, e As EventArgs) Handles PruebasPlcMenuItem.Click
        Try
            ' The PLC test form is shown non-modally and is not given an MDI parent, so it runs as
            ' a separate top-level window.
            Dim f As New Libnodave_WinAC.FormPrincipal
            f.Show()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MatVPartidasMenuItem_Click(sender As Object, e As EventArgs) Handles MatVPartidasMenuItem.Click
        StrT.Doc.MatV.Partidas.PantallaLista(Me)
    End Sub

    Private Sub MatVRomaneosMenuItem_Click(sender As Object, e As EventArgs) Handles MatVRomaneosMenuItem.Click
        StrT.Doc.MatV.PantallaRomaneos(Me)
    End Sub

    Private Sub MatVCuerosMenuItem_Click(sender As Object, e As EventArgs) Handles MatVCuerosMenuItem.Click
        Try
            Dim f As New FMatVCueros
            ' MdiParent = Me makes the form open as a non-modal child inside the main window. The
            ' Tag text labels it.
            f.Tag = "Cueros"
            f.MdiParent = Me
            f.Show()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MatVPCalidadMenuItem_Click(sender As Object, e As EventArgs) Handles MatVPCalidadMenuItem.Click
        Try

            ' ShowDialog keeps the main form waiting until the quality-program dialog is closed.
            Dim f As New FMatVProgramaCalidad
            f.ShowDialog()


        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MatVRazasMenuItem_Click(sender As Object, e As EventArgs) Handles MatVRazasMenuItem.Click
        StrT.Doc.MatV.Razas.PantallaDefinir(Me)
    End Sub

    Private Sub MatVSexosMenuItem_Click(sender As Object, e As EventArgs) Handles MatVSexosMenuItem.Click
        StrT.Doc.MatV.Sexos.PantallaDefinir(Me)
    End Sub

    Private Sub MatVEstadosMenuItem_Click(sender As Object, e As EventArgs) Handles MatVEstadosMenuItem.Click
        StrT.Doc.MatV.Estado.PantallaDefinir(Me)
    End Sub

    Private Sub MatVInspeccionMenuItem_Click(sender As Object, e As EventArgs) Handles MatVInspeccionMenuItem.Click
        StrT.Doc.MatV.EstadoVet.PantallaDefinir(Me)
    End Sub

    Private Sub MatVIncidenciasMenuItem_Click(sender As Object, e As EventArgs) Handles MatVIncidenciasMenuItem.Click
        StrT.Doc.MatV.Incidencias.PantallaDefinir(Me)
    End Sub

    Private Sub MatVTRitosMenuItem_Click(sender As Object, e As EventArgs) Handles MatVTRitosMenuItem.Click
        ' This maestro comes from _Sesion.MatanzaRitos, while the other MatV definitions above
        ' come from StrT.Doc.MatV.
        _Sesion.MatanzaRitos.WinPantallaMaestro(Me)
    End Sub

    Private Sub MatVClasificacionMenuItem_Click(sender As Object, e As EventArgs) Handles MatVClasificacionMenuItem.Click
        StrT.Doc.MatV.Clasificacion.PantallaDefinicion(Me)
    End Sub

    Private Sub MatVLiquidacionesMenuItem_Click(sender As Object, e As EventArgs) Handles MatVLiquidacionesMenuItem.Click
        StrT.Doc.MatV.Liquidacion.PantallaDefinicion(Me)
    End Sub

    Private Sub MatVRegistroOrdenMatanzaMenuItem_Click(sender As Object, e As EventArgs) Handles MatVRegistroOrdenMatanzaMenuItem.Click
        StrT.Doc.MatV.Operaciones.PantallaRegistroOrden()
    End Sub

    Private Sub MatVClasificacionTasadoMenuItem_Click(sender As Object, e As EventArgs) Handles MatVClasificacionTasadoMenuItem.Click
        StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Me)
    End Sub

    Private Sub GeneradorDeLiquidacionesMenuItem_Click(sender As Object, e As EventArgs) Handles GeneradorDeLiquidacionesMenuItem.Click
        Try
            ' Same MDI child pattern as the cueros form: non-modal, inside the main window,
            ' labelled through Tag.
            Dim f As New FGenerarLiquidaciones
            f.MdiParent = Me
            f.Tag = "Generar liquidaciones"
            f.Show()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DatosBasicosMatanzaTiposSacrificioMenuItem_Click(sender As Object, e As EventArgs) Handles DatosBasicosMatanzaTiposSacrificioMenuItem.Click
        Try
            _Sesion.Matanza.Tipos.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub AlmacenMecaluxMenuItem_Click(sender As Object, e As EventArgs) Handles AlmacenMecaluxMenuItem.Click
        StrT.Datos.Almacen.Mecalux.PantallaLista(Me)
    End Sub

    Private Sub SquareMenuItem_Click(sender As Object, e As EventArgs) Handles SquareMenuItem.Click
        Try
            ' When RutaStrSquare is set, the configured file is launched externally. Otherwise the
            ' built-in StrSquare form opens. In VB, a Nothing string compares equal to "", so a
            ' missing parameter also takes the built-in path.
            Dim rut As String = _ST.Core.ParametroConfiguracion("RutaStrSquare")
            If rut <> "" Then
                Sistema.EjecutarArchivo(rut, "", "", ProcessWindowStyle.Normal, "open", 0)
            Else
                Dim f As New StrSquare.Form1
                f.Show()
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub UtilidadProcesarArchivosTextoMenuItem_Click(sender As Object, e As EventArgs) Handles UtilidadProcesarArchivosTextoMenuItem.Click
        Try
            ' The main form is hidden while the modal processing dialog runs. The Finally block
            ' shows it again even when the dialog throws.
            Me.Visible = False
            Dim f As New XF_ProcesarArchivos
            f.ShowDialog()

        Catch ex As Exception
            Util.MostrarError(ex)
        Finally
            Me.Visible = True
        End Try
    End Sub

    Private Sub UtilidadesPropControlMenuItem_Click(sender As Object, e As EventArgs) Handles UtilidadesPropControlMenuItem.Click
        Try
            _ST.Core.Empresa.PropiedadesControl.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub GenerarArchivoConfirmingMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarArchivoConfirmingMenuItem.Click
        Try
            ' The confirming format comes only from the A3_FormatoConfirming parameter. The
            ' generator is never called while that parameter is empty.
            Dim rut As String = _ST.Core.ParametroConfiguracion("A3_FormatoConfirming")
            If String.IsNullOrEmpty(rut) Then
                MsgBox("Defina el formato: Parámetro: A3_FormatoConfirming  (ejemplo: confir%")
            Else
                ' A cancelled InputBox returns "", which fails IsNumeric, so the handler ends
                ' silently. An entry of 7 becomes "R.NumDoc=7". A value too large for Integer
                ' makes CInt throw an OverflowException, which the Catch reports.
                Dim s As String = InputBox("Número de remesa")
                If IsNumeric(s) Then
                    _ST.Core.Herramientas.GeneradorArchivos.Ejecutar(rut, "R.NumDoc=" + CInt(s).ToString)
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ModuloProduccionMenuItem_Click(sender As Object, e As EventArgs) Handles ModuloProduccionMenuItem.Click
        Try
            ' The production form is built around the _ST.StrProduccion object and shown
            ' non-modally.
            Dim f As New StrProduccion.FormProduccion(_ST.StrProduccion)
            f.Show()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub A3ErpCarteraMenuItem_Click(sender As Object, e As EventArgs) Handles A3ErpCarteraMenuItem.Click
        Try
            ClNexus.PantallaCartera()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub VehiculosMenuItem_Click(sender As Object, e As EventArgs) Handles VehiculosMenuItem.Click
        _ST.Core.Empresa.Vehiculos.WinPantallaMaestro(Me)
    End Sub


    Private Sub CambiarMotorInformesMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarMotorInformesMenuItem.Click
        Try
            ' The prompt is pre-filled with the current engine. Only the exact uppercase texts
            ' "DX" or "VA" change it, so "dx", any other text or Cancel leaves the engine as it
            ' was.
            Dim s As String = InputBox("Motor de informes DX/VA:", , _ST.Core.Herramientas.StrInformes.MotorInformes)
            If s = "DX" Then
                _ST.Core.Herramientas.StrInformes.MotorInformes = "DX"

            ElseIf s = "VA" Then
                _ST.Core.Herramientas.StrInformes.MotorInformes = "VA"

            Else
                Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub AlmacenPorSaldosMenuItem_Click(sender As Object, e As EventArgs) Handles AlmacenPorSaldosMenuItem.Click
        Try
            StrT.Datos.Almacen.PorSaldos.PantallaStock(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

#Region "Casación ventas"
    Private Sub LíneasCalculadasEnAlbaranesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LíneasCalculadasEnAlbaranesToolStripMenuItem.Click
        Try
            ' The calculated-lines maestro belongs to the sales delivery notes under
            ' _ST.Core.Empresa.Docs.AlbV.
            _ST.Core.Empresa.Docs.AlbV.LineasCalculadas.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ExpedientesMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedientesMenuItem.Click
        Try
            _Sesion.Expedientes.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DefinicionMaestrosMenuItem_Click(sender As Object, e As EventArgs) Handles DefinicionMaestrosMenuItem.Click
        Try
            _Sesion.CargaMaestros.WinPantallaMaestro(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub CasacionAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles CasacionAlbaranesMenuItem.Click
        ' No Try: errors from the casación screen are not caught in this handler.
        StrT.Doc.AlbV.MostrarCasacion(Me)
    End Sub


#End Region

#Region "Edicom"
    Private Sub EdiImportarRecadvMenuItem_Click(sender As Object, e As EventArgs) Handles EdiImportarRecadvMenuItem.Click
        Try
            ' A True result only shows "OK". A False result shows a warning and then offers the
            ' log file named by Edicom_RecAdvLogFile.
            If StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi() Then
                Util.DarMensaje("OK")
            Else
                MsgBox("Hubo problemas importando los REDADV.")
                Dim rut As String = _ST.Core.ParametroConfiguracion("Edicom_RecAdvLogFile")
                ' File.Exists returns False for an empty or Nothing path, so a missing parameter
                ' skips the notepad step without an exception.
                If File.Exists(rut) Then
                    App.AbrirBlocNotas(rut, False, -1)
                End If

            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ImportarDeSGIMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarDeSGIMenuItem.Click
        ' The SGI import runs with no prompt or result message from this handler.
        StrT.Doc.AlbV.ImportarDeSGI()
    End Sub
#End Region

    ''' <summary>
    ''' This handler is wired to both StrMailMenuItem and InformesEmailMenuItem, so both menu
    ''' entries open the same mail window.
    ''' </summary>
    Private Sub StrMailMenuItem_Click(sender As Object, e As EventArgs) Handles StrMailMenuItem.Click, InformesEmailMenuItem.Click
        Try
            ' The mail manager is built on _ST.Core.Conexion, and the window is modal, so control
            ' returns only when it is closed.
            Dim man As New StrMail.__StrMailManager(_ST.Core.Conexion)
            Dim f As New StrMail.FMain(man)
            f.ShowDialog()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ZalsaNiaMenuItem_Click(sender As Object, e As EventArgs) Handles ZalsaNiaMenuItem.Click
        Try
            ' The choice is typed as a digit. Any other text, including the "" returned on Cancel,
            ' ends in the Cancelado message.
            Dim s As String = InputBox("1: Definición de archivos XML con tableros de control" + ControlChars.NewLine + "2: Definición de rutas de acceso y permisos")
            If s = "1" Then
                ' The definition form is taken from the Dashboards object rather than created
                ' here. InformesDashboardMenuItem shows the same form, but without setting Tag.
                Dim f As ZalsaNia.FMain = _ST.Core.Utilidades.Dashboards.WinFormDefinicion
                f.Tag = "Dashboards"
                f.Show()

            ElseIf s = "2" Then
                _ST.Core.Utilidades.Dashboards.Archivos.WinPantallaMaestro(Me)

            Else
                Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MrpMenuItem_Click(sender As Object, e As EventArgs) Handles MrpMenuItem.Click
        Try
            _Sesion.MRP.WinPantallaMRP(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub InformesDefinirMenuItem_Click(sender As Object, e As EventArgs) Handles InformesDefinirMenuItem.Click
        Try
            ' Nothing happens for a user who fails this administrator check. The drop-down handler
            ' below calls it with True instead of False.
            If _ST.Core.Sistema.EsAdministrador(False, "") Then
                Dim s As String = "Definición de informes en la pantalla principal:"
                s += ControlChars.NewLine + "1· Reports: Definirlos desde StrInformes con Capitulo = StrTrazabilidad"
                s += ControlChars.NewLine + "4· Listados: Definirlos desde el menú de listados con TIPO = StrTrazabilidad"
                ' Option 1 is guidance only and has no branch. Only "4" opens the listings screen
                ' for type StrTrazabilidad.
                Dim opc As String = InputBox(s)
                If opc = "4" Then
                    _ST.Core.Conexion.Listados.WinPantallaListados("StrTrazabilidad")
                    ' After the listings screen returns, a Listado is built over
                    ' InformesListadosMenuItem with the same arguments as in the drop-down
                    ' handler, except the last one, which is False here and True there.
                    Dim lst As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, Nothing, CalriRia.__Core.__Herramientas.__Listados.Tipos.StrTrazabilidad, InformesListadosMenuItem, Nothing, NorsaNia.__Listados.TiposMenus.ToolStripMenuItem, False)
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub InformesMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles InformesMenuItem.DropDownOpening
        Try
            ' Visibility is set on every opening, so the Definir entry follows the administrator
            ' check's current result rather than the one from the first opening.
            If _ST.Core.Sistema.EsAdministrador(True, "") Then
                InformesDefinirMenuItem.Visible = True
            Else
                InformesDefinirMenuItem.Visible = False
            End If
            ' Listados y tablas: the listings of type StrTrazabilidad, read again at each opening.
            Dim lst As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, Nothing, CalriRia.__Core.__Herramientas.__Listados.Tipos.StrTrazabilidad, InformesListadosMenuItem, Nothing, NorsaNia.__Listados.TiposMenus.ToolStripMenuItem, True)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ' Reports: those defined in StrInformes with Capitulo = StrTrazabilidad (see Definir).
    Private Sub InformesReportsMenuItem_Click(sender As Object, e As EventArgs) Handles InformesReportsMenuItem.Click
        Try
            ' Lists the reports for the "StrTrazabilidad" chapter so the user can choose one to
            ' print. The empty string and Nothing are passed as they stand.
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("StrTrazabilidad", "", Nothing)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub InformesDashboardMenuItem_Click(sender As Object, e As EventArgs) Handles InformesDashboardMenuItem.Click
        Try
            ' Shows the dashboard definition form non-modally, with no owner and no Tag.
            _ST.Core.Utilidades.Dashboards.WinFormDefinicion.Show()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

End Class

End Namespace

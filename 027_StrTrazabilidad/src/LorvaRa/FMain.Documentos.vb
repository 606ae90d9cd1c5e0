' Routes the main window's menu items and toolbar buttons to screens and actions in StrT,
' _ST.Core, ClNexus, ClMatanzaPorcino and related classes, usually forwarding empty strings, zeros
' or fixed flags as arguments. Some handlers catch exceptions and pass them to
' SW.Util.MostrarError, some swallow them silently, and the rest let them escape the event.
' FMain_MdiChildActivate and ComprobarMdi keep PanelMdi's strip of button-style radio buttons in
' step with the open MDI children, matching each button to a form through equal Tag strings. Four
' pork-slaughter handlers check the configuration flag MatP_Reiniciar, then either start a fresh
' process of this executable with a start token or open the screen in this process. Changing the
' company closes every open window before the footer and menus are rebuilt.
Imports SW.Util
Imports StrExtensiones.Extensiones
Imports StrTrazabilidad.StrT
Imports CalriRia.__Core

Namespace LorvaRa
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the toolbar button and the menu item are bound here, so either one opens the same
    ''' warehouse list with an empty string argument.
    ''' </summary>
    Private Sub AlmacenConTrazabilidadMenu_Click(sender As Object, e As EventArgs) Handles AlmacenButton.Click, AlmacenConTrazabilidadMenu.Click
        StrT.Datos.Almacen.PantallaLista(Me, "")
    End Sub

    Private Sub ComprasPedLista_Click(sender As Object, e As EventArgs) Handles ComprasPedLista.Click
        StrT.Doc.PedC.PantallaLista(Me, "")
    End Sub

    ''' <summary>
    ''' The literal "A" is passed through to the list unchanged, and both bound menu items share it.
    ''' </summary>
    Private Sub ListaDeAlbaranesDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasAlbLista.Click, ListaDeAlbaranesDeCompraToolStripMenuItem.Click
        StrT.Doc.AlbC.PantallaLista(Me, "A", "")
    End Sub

    Private Sub NuevoAlbaranCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasAlbNuevo.Click
        StrT.Doc.AlbC.PantallaNuevo("")
    End Sub

    Private Sub NuevoPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasPedNuevo.Click
        StrT.Doc.PedC.PantallaNuevo()
    End Sub

    ''' <summary>
    ''' Two separate menu entries reach the same reception screen through this one handler.
    ''' </summary>
    Private Sub RecepcionDePedidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasRecepcion.Click, RecepcionPedidosMenuItem.Click
        StrT.Doc.AlbC.PantallaRecepcion()
    End Sub

    Private Sub VentasPedNuevo_Click(sender As Object, e As EventArgs) Handles VentasPedNuevo.Click
        StrT.Doc.Pedidos.PantallaNuevo(False, Me, "", "")
    End Sub

    Private Sub VentasPedLista_Click(sender As Object, e As EventArgs) Handles VentasPedLista.Click
        StrT.Doc.PedV.PantallaLista(Me, "")
    End Sub

    ''' <summary>
    ''' The summary menu item and the preparation-list menu item both open the same screen.
    ''' </summary>
    Private Sub VentasListaDeArticulosAPrepararMenuItem_Click(sender As Object, e As EventArgs) Handles VentasPedResumen.Click, VentasListaDeArticulosAPrepararMenuItem.Click
        StrT.Doc.PedV.PantallaArticulosAPreparar(Me)
    End Sub

    Private Sub VentasAlbNuevo_Click(sender As Object, e As EventArgs) Handles VentasAlbNuevo.Click
        StrT.Doc.AlbV.PantallaNuevo(Me, "", "", "")
    End Sub

    Private Sub VentasAlbElementos_Click(sender As Object, e As EventArgs) Handles VentasAlbElementos.Click
        ' All arguments are positional, so this list must match PantallaLista's parameter order
        ' exactly: the Vendido record type, then empty strings, False, and the two zero values
        ' where numbers are expected.
        StrT.Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Vendido, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
    End Sub

    Private Sub ListaDeAlbaranesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VentasAlbLista.Click, ListaDeAlbaranesToolStripMenuItem.Click
        ' Any failure while opening the list is reported through MostrarError rather than leaving
        ' the Click event.
        Try
            StrT.Doc.AlbV.MostrarLista(True, Me, "", "", "", "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' This handler clears z_OcultarPanel in every case, but it rebuilds the left bar only when
    ''' PanelIzdaSup is hidden.
    ''' </summary>
    Private Sub ToolStripMostrarPanel_Click(sender As Object, e As EventArgs) Handles ToolStripMostrarPanel.Click
        Try
            z_OcultarPanel = False
            If Not PanelIzdaSup.Visible Then
                VisualizacionControlesBarraIzquierda(True)
                ' The width comes from SplitPanelIzda.Tag through CInt. If Tag is Nothing the
                ' width becomes 0, and a non-numeric Tag throws into the empty Catch after the
                ' controls are already shown, so the old width stays.
                SplitPanelIzda.Width = CInt(SplitPanelIzda.Tag)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Walks PanelMdi and removes every tagged radio button that no visible MDI child matches by
    ''' Tag string. Buttons without a Tag, and controls that are not radio buttons, are left alone.
    ''' </summary>
    Private Function ComprobarMdi() As Boolean
        Try
            ' ToArray takes a snapshot first, because removing from PanelMdi.Controls while
            ' enumerating it directly would invalidate the enumerator.
            For Each ctrlMdi As Control In PanelMdi.Controls.Cast(Of Control)().ToArray()
                If TypeOf ctrlMdi Is RadioButton Then
                    If ctrlMdi.Tag Is Nothing Then
                        Continue For
                    End If
                    Dim exis As Boolean = False
                    Dim tagrad As String = ctrlMdi.Tag.ToString
                    For Each f As Form In Me.MdiChildren
                        ' A form only counts while it is visible, so hiding a child is enough to
                        ' get its button removed. The non-short-circuit And also reads f.Visible
                        ' when f.Tag is Nothing.
                        If f.Tag IsNot Nothing And f.Visible Then
                            If f.Tag.ToString = tagrad Then
                                exis = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not exis Then
                        PanelMdi.Controls.Remove(ctrlMdi)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' When the active MDI child changes, this handler checks the button whose Tag equals the
    ''' child's Tag, or adds one if none matches. When no child is active, it empties the whole
    ''' strip.
    ''' </summary>
    Private Sub FMain_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        Try
            If ActiveMdiChild Is Nothing Then
                PanelMdi.Controls.Clear()
            Else
                Dim t As String
                If ActiveMdiChild.Tag Is Nothing Then
                    t = ""
                Else
                    t = ActiveMdiChild.Tag.ToString
                End If
                Dim existe As Boolean = False
                ' Enumerating Controls directly is fine here, because this loop only changes
                ' Checked and never adds or removes controls.
                For Each ctrlMdi As Control In PanelMdi.Controls
                    If TypeOf ctrlMdi Is RadioButton Then
                        Dim Rad As RadioButton = DirectCast(ctrlMdi, RadioButton)
                        ' A child with no Tag, or an empty Tag, leaves every button unchecked, and
                        ' no new button is made for it.
                        If t = "" Then
                            Rad.Checked = False
                        Else
                            If Rad.Tag Is Nothing Then
                                Rad.Checked = False
                            Else
                                ' Only the matching button is set here. Its non-matching siblings
                                ' are unchecked by the usual mutual exclusion of radio buttons in
                                ' one container.
                                If ctrlMdi.Tag.ToString = t Then
                                    Rad.Checked = True
                                    existe = True
                                End If
                            End If
                        End If
                    End If
                Next
                ' Example: activating a child whose Tag is "Pedido 12" for the first time adds a
                ' button with text and Tag "Pedido 12". Two children sharing one Tag string share
                ' one button.
                If t <> "" And Not existe Then
                    Dim rt As New RadioButton()
                    rt.Appearance = System.Windows.Forms.Appearance.Button
                    rt.AutoSize = True
                    rt.Text = t
                    rt.UseVisualStyleBackColor = True
                    rt.Tag = t
                    ' The handler is attached before Checked is set to True, so this new button
                    ' raises RadioButtonMdi_CheckedChanged, and so do the siblings it unchecks.
                    AddHandler rt.CheckedChanged, AddressOf RadioButtonMdi_CheckedChanged
                    PanelMdi.Controls.Add(rt)
                    rt.Checked = True
                End If
                ' Start is called on every activation that has a child; calling it again on a
                ' running timer has no further effect.
                TimerMdi.Start()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            Dim an As Single = e.Graphics.ClipBounds.Width
            Dim al As Single = e.Graphics.ClipBounds.Height

            Dim p As Pen = Pens.Gray
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GenerarEtiquetasArticulosAPrepararMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarEtiquetasArticulosAPrepararMenuItem.Click
        StrT.Doc.AlbV.PantallaEtiquetasExpedicion(Me)
    End Sub

    Private Sub AlmacenMecaluxListado_Click(sender As Object, e As EventArgs) Handles AlmacenMecaluxListado.Click
        StrT.Datos.Almacen.Mecalux.PantallaLista(Me)
    End Sub

    Private Sub AlmacenMecaluxReferencias_Click(sender As Object, e As EventArgs) Handles AlmacenMecaluxReferencias.Click
        StrT.Datos.Articulos.PantallaLista(Me, False)
    End Sub

    ''' <summary>
    ''' IniciarParametros is set once the parameters dialog closes, whatever the dialog result is,
    ''' including cancel. The Using block disposes the form first.
    ''' </summary>
    Private Sub ParametrizaciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametrizacionMenuItem.Click
        Try
            Using f1 As New FParametros()
                f1.ShowDialog()
            End Using
            _ST.Core.IniciarParametros = True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub InformesGeneralesMenuItem_Click(sender As Object, e As EventArgs) Handles InformesGeneralesMenuItem.Click
        Try
            ' Opens report selection with the fixed group code "LG" and no extra data object.
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("LG", "", Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ExpedicionEscaneoDeEtiquetasDePedidoMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedicionEscaneoDeEtiquetasDePedidoMenuItem.Click
        StrT.Doc.AlbV.Expediciones.MedianteEtiquetasDePedido(Me)
    End Sub

    Private Sub CrearAlbaránDirectoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrearAlbaranDirectoMenuItem.Click
        ' Makes the same call as VentasAlbNuevo_Click, so both entries open an identical
        ' new-document screen.
        StrT.Doc.AlbV.PantallaNuevo(Me, "", "", "")
    End Sub

    Private Sub PantallaExpedicionesMenuItem_Click(sender As Object, e As EventArgs) Handles PantallaExpedicionesMenuItem.Click
        StrT.Doc.AlbV.Expediciones.PantallaLista(Me)
    End Sub

    Private Sub ExpedicionPesajeMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedicionPesajeMenuItem.Click
        StrT.Datos.Produccion.ExpedicionPesaje("", False, "", "")
    End Sub

    Private Sub ExpedicionLectorMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedicionLectorMenuItem.Click
        ' These expedition screens are reached through _ST.Core.Empresa.Docs.AlbV, not through the
        ' StrT.Doc.AlbV class used above.
        _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", False)
    End Sub

    Private Sub ExpedicionesDeCanalesYCuartosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedicionesDeCanalesYCuartosToolStripMenuItem.Click
        _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales("")
    End Sub

    Private Sub ExpedicionDirectaMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedicionDirectaMenuItem.Click
        Try
            _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarPedido("", "", True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar's visibility follows the menu item's checked state, so setting Checked from code
    ''' also shows or hides TS_Barra.
    ''' </summary>
    Private Sub MostrarBarraHerramientasMenu_CheckedChanged(sender As Object, e As EventArgs) Handles MostrarBarraHerramientasMenu.CheckedChanged
        Try
            TS_Barra.Visible = MostrarBarraHerramientasMenu.Checked
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub EdiImportarPedidosMenuItem_Click(sender As Object, e As EventArgs) Handles EdiImportarPedidosMenuItem.Click
        ' Starts the order import with its Boolean argument fixed to False.
        StrT.Doc.Edi.ImportarPedidosEdi(False)
    End Sub

    Private Sub AsignarACobradorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarACobradorToolStripMenuItem.Click
        ClNexus.PantallaAsignarCobrador()
    End Sub

    Private Sub RecepciónDeEfectosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RecepciónDeEfectosToolStripMenuItem1.Click
        ClNexus.PantallaCobrosRecepcionar()
    End Sub

    ''' <summary>
    ''' Both effect-list entries open the same ClNexus screen. This one passes True and the next one
    ''' passes False.
    ''' </summary>
    Private Sub NexusListaEfectosCMenuItem_Click(sender As Object, e As EventArgs) Handles NexusListaEfectosCMenuItem.Click
        ClNexus.PantallaListaEfectos(True)
    End Sub

    Private Sub NexusListaEfectosVMenuItem_Click(sender As Object, e As EventArgs) Handles NexusListaEfectosVMenuItem.Click
        ClNexus.PantallaListaEfectos(False)
    End Sub

    Private Sub ControlEnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles ControlEnvasesMenuItem.Click
        _ST.Core.Empresa.Envases.WinPantallaControlEnvases("", Nothing)
    End Sub

    Private Sub DevolucionEnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles DevolucionEnvasesMenuItem.Click
        StrT.Datos.Envases.Devoluciones()
    End Sub

    ''' <summary>
    ''' If MatP_Reiniciar is true, Shell starts a new process of this same executable and returns
    ''' without waiting, while this instance keeps running. Example command:
    ''' "&lt;folder&gt;\&lt;assembly&gt;.exe" USUARIO:&lt;user&gt; PUESTO:&lt;terminal&gt;
    ''' INICIAR:MATANZA:PORCINO:RESUMEN, with the executable path in quotes so spaces in the folder
    ''' survive.
    ''' </summary>
    Private Sub TSB_MatanzaPorcinoResumen_Click(sender As Object, e As EventArgs) Handles MatPResumenMatanzaMenuItem.Click, TSB_MatanzaPorcinoResumen.Click
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO:RESUMEN")
        Else
            ClMatanzaPorcino.MostrarResumen(Me)
        End If
    End Sub

    ''' <summary>
    ''' The links submenu is refilled from dbComunes with a new __Links object every time the Help
    ''' menu drops down, so it shows the current contents each time.
    ''' </summary>
    Private Sub AyudaPrincipalMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AyudaPrincipalMenuItem.DropDownOpening
        Try
            Dim l As New StrL.__Links(_ST.Core.dbComunes)
            l.RellenaMenuGrupos(LinksMenuItem, False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>? › Ayuda: the program's help PDF in its folder, as the articles list opens its own.</summary>
    Private Sub AyudaMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaMenuItem.Click
        ' The PDF must sit next to the executable and carry the assembly name; for example,
        ' assembly X needs X.pdf in the startup folder. When the file is missing, only a message
        ' naming the full path is shown.
        Dim ArchivoPdf As String = IO.Path.Combine(Application.StartupPath, My.Application.Info.AssemblyName & ".pdf")
        If System.IO.File.Exists(ArchivoPdf) Then
            SW.Sistema.EjecutarArchivo(ArchivoPdf)
        Else
            MsgBox("No existe el archivo: " & ArchivoPdf)
        End If
    End Sub

    Private Sub DepoConceptosMenuItem_Click(sender As Object, e As EventArgs) Handles DepoConceptosMenuItem.Click
        StrT.Doc.Depo.PantallaDefinirConceptos()
    End Sub

    Private Sub DepoTiposDeDepositoMenuItem_Click(sender As Object, e As EventArgs) Handles DepoTiposDeDepositoMenuItem.Click
        StrT.Doc.Depo.PantallaDefinirTiposDeposito()
    End Sub

    Private Sub DepoTiposDeMovimientosMenuItem_Click(sender As Object, e As EventArgs) Handles DepoTiposDeMovimientosMenuItem.Click
        StrT.Doc.Depo.PantallaDefinirTiposMovimientos()
    End Sub

    Private Sub DepoPaisesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DepoPaisesMenuItem.Click
        _ST.Core.Empresa.Paises.WinPantallaMaestro(Nothing, "")
    End Sub

    Private Sub DepoArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles DepoArticulosMenuItem.Click
        ' Opens the same articles list, with False, as AlmacenMecaluxReferencias_Click.
        StrT.Datos.Articulos.PantallaLista(Me, False)
    End Sub

    Private Sub DepoConfiguracionMenuItem_Click(sender As Object, e As EventArgs) Handles DepoConfiguracionMenuItem.Click
        StrT.Doc.Depo.PantallaConfiguracion()
    End Sub

    Private Sub MovimientosPorArtículosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimientosPorArtículosToolStripMenuItem.Click
        ' MovimientosDeUnClienteToolStripMenuItem_Click makes this identical call, so both entries
        ' open the same movements screen with no preset values.
        StrT.Doc.Depo.PantallaMovimientos("", "", "", "")
    End Sub

    Private Sub TarifasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TarifasToolStripMenuItem.Click
        StrT.Doc.Depo.PantallaTarifas("", "", "")
    End Sub

    Private Sub ListaDocumentosMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDocumentosMenuItem.Click
        StrT.Doc.Depo.PantallaLista(Me)
    End Sub

    Private Sub ListaPorPesadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaPorPesadasToolStripMenuItem.Click
        StrT.Doc.Depo.PantallaElementos(Me, "", "", "", "")
    End Sub

    Private Sub MovimientosDeUnClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimientosDeUnClienteToolStripMenuItem.Click
        StrT.Doc.Depo.PantallaMovimientos("", "", "", "")
    End Sub

    Private Sub DepoListaFacturasMenuItem_Click(sender As Object, e As EventArgs) Handles DepoListaFacturasMenuItem.Click
        ' Opens the invoice list restricted to the series that Depo.DimeSerieFra returns at the
        ' time of the click.
        StrT.Doc.Fra.PantallaLista(False, Me, False, StrT.Doc.Depo.DimeSerieFra(), "")
    End Sub

    Private Sub SaldosPorArtículosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaldosPorArtículosToolStripMenuItem.Click
        StrT.Doc.Depo.PantallaSaldos(Me)
    End Sub

    Private Sub GeneraciónDeFacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneraciónDeFacturasToolStripMenuItem.Click
        StrT.Doc.Depo.PantallaGenerarFacturas()
    End Sub

    Private Sub EntradaADepósitoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntradaADepósitoToolStripMenuItem.Click
        Try
            ' EjecutarScic is tried first with the "/DEPO_ENTRADA" command. The built-in entry
            ' screen opens only when that call returns False.
            If Not StrT.Datos.EjecutarScic("/DEPO_ENTRADA") Then
                _Sesion.Depositos.DepCli.NuevaEntradaDeposito()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub SalidaDeDepósitoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DepoCliSalidaMenuItem.Click
        ' Follows the same pattern as the entry handler with "/DEPO_SALIDA", but has no Try, so an
        ' exception here is not routed through MostrarError.
        If Not StrT.Datos.EjecutarScic("/DEPO_SALIDA") Then
            _Sesion.Depositos.DepCli.NuevaSalidaDeposito()
        End If
    End Sub


    Private Sub GenerarAsientosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarAsientosToolStripMenuItem.Click
        ClNexus.GenerarAsientosDesdeExcel()
    End Sub

    ''' <summary>
    ''' Uses the same relaunch-or-open choice as the summary handler, with the LIQUIDACIONES start
    ''' token.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles MatPLiquidacionesMenuItem.Click, ToolStripButton3.Click
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO:LIQUIDACIONES")
        Else
            ClMatanzaPorcino.Liquidaciones.PantallaLista(Me)
        End If
    End Sub

    Private Sub ComparativosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComparativosToolStripMenuItem.Click
        StrT.Doc.AlbV.PantallaComparativos(Me)
    End Sub

    Private Sub GenerarFacturasDeAlmacenamientoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarFacturasDeAlmacenamientoToolStripMenuItem.Click
        Try
            Using f1 As New FGenerarFacturasAlmacen()
                f1.ShowDialog()
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same relaunch-or-open choice, with the PRECIOS_PRIMERA start token.
    ''' </summary>
    Private Sub TSB_PreciosPrimera_Click(sender As Object, e As EventArgs) Handles TSB_PreciosPrimera.Click
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO:PRECIOS_PRIMERA")
        Else
            ClMatanzaPorcino.Liquidaciones.PantallaPreciosPrimera(Me)
        End If
    End Sub

    ''' <summary>
    ''' The name in _ST.Empresa.NexusEmpresa is used as the database prefix of a cross-database
    ''' UPDATE. If it is empty, no SQL runs and only a message is shown.
    ''' </summary>
    Private Sub NexusActualizarRiesgoClientesMenuItem_Click(sender As Object, e As EventArgs) Handles NexusActualizarRiesgoClientesMenuItem.Click
        Try
            Dim NexusEmpresa As String = _ST.Empresa.NexusEmpresa
            If NexusEmpresa <> "" Then
                ' Copies TB_TERCEROS.CC_IMP_CONCEDIDO into CLIENTES.RIESGOCON for each client
                ' whose CODCLI, with leading spaces stripped, equals COD_TERCERO. For example,
                ' CODCLI "  123" matches tercero "123". Clients with no match keep their old
                ' value.
                Dim S1 As String = String.Format("UPDATE {0}..CLIENTES SET RIESGOCON=T.CC_IMP_CONCEDIDO FROM {0}..CLIENTES C JOIN TB_TERCEROS T ON T.COD_TERCERO=LTRIM(C.CODCLI)", NexusEmpresa)
                ' EjecutarSql returns the number of affected rows, and the message shows it as "OK
                ' n".
                Dim t As Integer = _Sesion.Db.EjecutarSql(S1, False)
                DarMensaje("OK " & t)
            Else
                MsgBox("No se ha definido la empresa de Nexus")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' These three handlers rearrange the open MDI children; the horizontal and vertical ones
    ''' ignore any exception.
    ''' </summary>
    Private Sub VentanaHorizontalMenuItem_Click(sender As Object, e As EventArgs) Handles VentanaHorizontalMenuItem.Click
        Try
            Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub VentanaVerticalMenuItem_Click(sender As Object, e As EventArgs) Handles VentanaVerticalMenuItem.Click
        Try
            Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileVertical)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub VentanaCascadaMenuItem_Click(sender As Object, e As EventArgs) Handles VentanaCascadaMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
    End Sub
    Private Sub ConexionRemotaConStrMenuItem_Click(sender As Object, e As EventArgs) Handles ConexionRemotaConStrMenuItem.Click
    End Sub

    Private Sub DescargasMenuItem_Click(sender As Object, e As EventArgs) Handles DescargasMenuItem.Click
        CalriRia.__Core.__Utilidades.__W_www_Explorar("https://descargas.example/")
    End Sub

    ''' <summary>
    ''' Uses the same relaunch-or-open choice, with the PLANIFICACION start token.
    ''' </summary>
    Private Sub TSB_Planificacion_Click(sender As Object, e As EventArgs) Handles MatPPlanificacionMenuItem.Click, TSB_Planificacion.Click
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO:PLANIFICACION")
        Else
            ClMatanzaPorcino.MostrarPantallaPlanificacion(Me)
        End If
    End Sub

    Private Sub IniciarPelveDorMenuItem_Click(sender As Object, e As EventArgs) Handles IniciarPelveDorMenuItem.Click
        Try
            ' The form is shown modeless with no MdiParent set, so it raises no MdiChildActivate
            ' here and gets no button in PanelMdi.
            Dim frm As New PelveDor.FMain
            frm.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BizerbaImportarRegistrosMenuItem_Click(sender As Object, e As EventArgs) Handles BizerbaImportarRegistrosMenuItem.Click
        Try
            ' The main window is hidden only while the import call runs. The Catch makes it
            ' visible again before reporting, so an error never leaves it hidden.
            Me.Visible = False
            StrT.Utilidades.Bizerba.MostrarPantallaImportarRegistros(False)
            Me.Visible = True
        Catch ex As Exception
            Me.Visible = True
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same relaunch-or-open choice, with the PARTIDAS start token.
    ''' </summary>
    Private Sub TsbMatanzaPorcinoPartidas_Click(sender As Object, e As EventArgs) Handles MatPPartidasMenuItem.Click, TsbMatanzaPorcinoPartidas.Click
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO:PARTIDAS")
        Else
            ClMatanzaPorcino.PantallaPartidas(Me)
        End If
    End Sub

    Private Sub EquivalenciasDeCamposDeNexusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EquivalenciasDeCamposDeNexusToolStripMenuItem.Click
        Try
            ' The grid of field equivalences opens only for an administrator; any other user gets
            ' no screen.
            If _ST.Core.Sistema.EsAdministrador(False, "") Then
                Dim f As New SW.FGrDatos()
                f.MostrarLista(_Sesion.Db, "SELECT * FROM D_NEXUS_CAMPOS_EXP ORDER BY TABLA,CAMPO_STR", "", False, False, False, False, False, Nothing)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem.Click
        Try
            StrT.Etiquetas.PantallaAgenteImpresion()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' This call and the one in NuevaOfertaDeProveedorToolStripMenuItem_Click are identical. The
    ''' new-offer handlers differ only in the Boolean they pass.
    ''' </summary>
    Private Sub ComprasOfertaNueva_Click(sender As Object, e As EventArgs) Handles ComprasOfertaNueva.Click
        StrT.Doc.Ofertas.PantallaNuevo(True, Me)
    End Sub

    Private Sub NuevaOfertaDeProveedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevaOfertaDeProveedorToolStripMenuItem.Click
        StrT.Doc.Ofertas.PantallaNuevo(True, Me)
    End Sub
    Private Sub OfeCNuevaMenuItem_Click(sender As Object, e As EventArgs) Handles OfeCNuevaMenuItem.Click
        StrT.Doc.Ofertas.PantallaNuevo(False, Me)
    End Sub

    Private Sub ListaDeOfertasDeProveedorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDeOfertasDeProveedorToolStripMenuItem.Click
        ' The list handlers differ only in the document type passed. ComprasOfertaLista_Click
        ' repeats OfeC, and TSB_OfeVLista_Click repeats OfeV.
        StrT.Doc.PantallaLista(StrT.Doc.TiposDocumentos.OfeC, Me)
    End Sub

    Private Sub ListaOfeVMenuItem_Click(sender As Object, e As EventArgs) Handles ListaOfeVMenuItem.Click
        StrT.Doc.PantallaLista(StrT.Doc.TiposDocumentos.OfeV, Me)
    End Sub

    Private Sub ComprasOfertaLista_Click(sender As Object, e As EventArgs) Handles ComprasOfertaLista.Click
        StrT.Doc.PantallaLista(StrT.Doc.TiposDocumentos.OfeC, Me)
    End Sub

    Private Sub TSB_OfeVLista_Click(sender As Object, e As EventArgs) Handles TSB_OfeVLista.Click
        StrT.Doc.PantallaLista(StrT.Doc.TiposDocumentos.OfeV, Me)
    End Sub

    Private Sub TSB_OfeVNueva_Click(sender As Object, e As EventArgs) Handles TSB_OfeVNueva.Click
        StrT.Doc.Ofertas.PantallaNuevo(False, Me)
    End Sub

    Private Sub BackUpDatabaseMenuItem_Click(sender As Object, e As EventArgs) Handles BackUpDatabaseMenuItem.Click
        StrT.Utilidades.CopiaSeguridad()
    End Sub

    Private Sub SeleccionarEmpresaMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarEmpresaMenuItem.Click
        SeleccionarEmpresa()
    End Sub
    ''' <summary>
    ''' The footer is refreshed and the menus rebuilt only when the company selection returns True.
    ''' Open windows are closed first, so none stays open from the previous company.
    ''' </summary>
    Private Function SeleccionarEmpresa() As Boolean
        Try
            If _ST.Empresa.SeleccionarEmpresa Then
                CerrarVentanasAbiertas()
                RellenaDatosPie()
                GenerarMenus(True)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' A non-empty result from the delegation selector refreshes only the footer. Unlike a company
    ''' change, it leaves open windows and menus as they are.
    ''' </summary>
    Private Function SeleccionarDelegacion() As Boolean
        Try
            If _ST.Core.Empresa.Delegaciones.Seleccionar(True, Nothing, False) <> "" Then
                RellenaDatosPie()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

End Class
End Namespace

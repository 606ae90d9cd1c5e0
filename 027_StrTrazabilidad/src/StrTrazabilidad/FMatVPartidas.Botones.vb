Namespace StrTrazabilidad

    ' The lots list's buttons and menu items: the list
    ' copied, the lots' counters, the MVP reports over the list's filter, the MatV listings, the
    ' lot in focus or the chosen lots printed in their format, the romaneo of the lot in focus,
    ' and the filter's pickers and calendars.
    Partial Public Class FMatVPartidas

        Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click, CopiarListaMenuItem.Click
            _StrGrid.Copiar(False, False)
        End Sub

        Private Sub ContadoresMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresMenuItem.Click
            StrT.Datos.Contadores.Mostrar("MP")
        End Sub

        Private Sub InformesACStrInformesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformesACStrInformesToolStripMenuItem.Click
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("MVP", _UltimoFiltro)
        End Sub

        Private Sub DefinirListadosPantallaMenuItem_Click(sender As Object, e As EventArgs) Handles DefinirListadosPantallaMenuItem.Click
            _ST.Core.Conexion.Listados.WinPantallaListados(CalriRia.__Core.__Herramientas.__Listados.Tipos.MatV.ToString)
        End Sub

        Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click, ImprimirMenuItem.Click
            If IdActual() <> 0 Then _ST.Core.Empresa.MatV.Partidas.ImprimirPartida(IdActual(), New DrameZa.ControlImpresion.ConfiguracionImpresion)
        End Sub

        Private Sub SeleccionImprimirMenu_Click(sender As Object, e As EventArgs) Handles SeleccionImprimirMenu.Click
            Dim Ids = StrT.Datos.Grid.Seleccion(_StrGrid)
            If Ids Is Nothing Then Return
            For Each Id In Ids
                _ST.Core.Empresa.MatV.Partidas.ImprimirPartida(CInt(Id), New DrameZa.ControlImpresion.ConfiguracionImpresion)
            Next
        End Sub

        ''' <summary>Conformar: the lot in focus, or each lot chosen, made definitive (all its animals graded).</summary>
        Private Sub ActualConformarMenuItem_Click(sender As Object, e As EventArgs) Handles ActualConformarMenuItem.Click, ConformarToolStripMenuItem.Click
            Dim Ids = If(sender Is ActualConformarMenuItem, {IdActual().ToString}, StrT.Datos.Grid.Seleccion(_StrGrid))
            If Ids Is Nothing Then Return
            For Each Id In Ids
                StrT.Doc.MatV.Partidas.PasarADefinitivo(CInt(Id), sender Is ActualConformarMenuItem)
            Next
            RellenaLista()
        End Sub

        ''' <summary>Desconformar: the lot in focus, or each lot chosen, from definitive back to en matanza.</summary>
        Private Sub ActualDesconformarMenuItem_Click(sender As Object, e As EventArgs) Handles ActualDesconformarMenuItem.Click, DesconformarMenuItem.Click
            Dim Ids = If(sender Is ActualDesconformarMenuItem, {IdActual().ToString}, StrT.Datos.Grid.Seleccion(_StrGrid))
            If Ids Is Nothing Then Return
            For Each Id In Ids
                If StrT.Doc.MatV.Partidas.DimeValorCampo(CInt(Id), "Estado") <> "D" Then MsgBox("La partida " & Id & " no está DEFINITIVA") : Continue For
                StrT.Doc.MatV.Partidas.PasarAMatanza(CInt(Id), sender Is ActualDesconformarMenuItem)
            Next
            RellenaLista()
        End Sub

        ''' <summary>Anular: the lot in focus, or the lots chosen with one reason asked once.</summary>
        Private Sub AnularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click, AnularSeleccionMenuItem.Click
            Dim Ids = If(sender Is AnularToolStripMenuItem, {IdActual().ToString}, StrT.Datos.Grid.Seleccion(_StrGrid))
            If Ids Is Nothing Then Return
            Dim Motivo As String = ""
            For Each Id In Ids
                StrT.Doc.MatV.Partidas.Anular(CInt(Id), Motivo, Motivo = "")
            Next
            RellenaLista()
        End Sub

        Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click, BorrarSeleccionMenuItem.Click
            Dim Ids = If(sender Is BorrarToolStripMenuItem, {IdActual().ToString}, StrT.Datos.Grid.Seleccion(_StrGrid))
            If Ids Is Nothing Then Return
            For Each Id In Ids
                If Not StrT.Doc.MatV.Partidas.Borrar(CInt(Id), Id = Ids(0)) Then Exit For
            Next
            RellenaLista()
        End Sub

        Private Sub ListaDeElementosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDeElementosToolStripMenuItem.Click
            If IdActual() <> 0 Then StrT.Doc.MatV.Partidas.ListaElementos(IdActual())
        End Sub

        ''' <summary>Editar registros › Cabecera: every field of the lot in focus, as the romaneo's Todos los campos edits a carcass.</summary>
        Private Sub EdCabeceraMenuItem_Click(sender As Object, e As EventArgs) Handles EdCabeceraMenuItem.Click
            If IdActual() <> 0 AndAlso New SW.FEdRegistro().EditarRegistro(_Sesion.Db, "SELECT * FROM MV_Partidas WHERE Id=" & IdActual(), "Editar registro") Then RellenaLista()
        End Sub

        ''' <summary>Editar registros › Líneas: the animals' master (the romaneo's Maestro de líneas de partidas) on the lot in focus.</summary>
        Private Sub EdLineasMenuItem_Click(sender As Object, e As EventArgs) Handles EdLineasMenuItem.Click
            If IdActual() <> 0 Then _ST.Core.Empresa.MatV.Partidas.Lineas.WinPantallaMaestro(MdiParent, "Id=" & IdActual())
        End Sub

        Private Sub TSB_Romaneo_Click(sender As Object, e As EventArgs) Handles TSB_Romaneo.Click, ActualRomaneoMenuItem.Click
            If IdActual() <> 0 Then StrT.Doc.MatV.PantallaRomaneos(MdiParent, IdActual())
        End Sub

        Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", LTercero)
        End Sub

        Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipo, False, "P", LTipo)
        End Sub

        Private Sub BEntradorCodigo_Click(sender As Object, e As EventArgs) Handles BEntradorCodigo.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TEntradorCodigo, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
        End Sub

        Private Sub BEntradorTipo_Click(sender As Object, e As EventArgs) Handles BEntradorTipo.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TEntradorTipo, False, "P", Nothing)
        End Sub

        ''' <summary>The date "..." buttons: the calendar into the box beside each (BFechaDesde → TFechaDesde, …).</summary>
        Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFechaDesde.Click, BFechaHasta.Click, BFechaCierreDesde.Click, BFechaCierreHasta.Click, BFechaExpDesde.Click, BFechaExpHasta.Click
            Dim b As Control = DirectCast(sender, Control)
            SW.Util.MostrarCalendario(b.Parent.Controls("T" & b.Name.Substring(1)))
        End Sub

    End Class

End Namespace

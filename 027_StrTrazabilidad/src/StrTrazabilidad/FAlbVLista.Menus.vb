Namespace StrTrazabilidad
Partial Public Class FAlbVLista

    ' Menu items of the sales list that open what their names say, through the screens, lists and
    ' functions the program already has (the neighbouring items show which).

    Private Sub NuevoTraspasoMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoTraspasoMenuItem.Click
        StrT.Doc.AlbV.PantallaNuevo(MdiParent, "", "", _ST.Core.Empresa.Terceros.TipoTerceroTraspasos())
    End Sub

    Private Sub ActualMostrarObservacionesMenuItem_Click(sender As Object, e As EventArgs) Handles ActualMostrarObservacionesMenuItem.Click
        Dim cod As String = DimeCodPedidoActual(True)
        If cod <> "" Then StrT.Doc.AlbV.MostrarTablaObservaciones(cod)
    End Sub

    Private Sub ImporteIvaOrdCodigoMenuItem_Click(sender As Object, e As EventArgs) Handles ImporteIvaOrdCodigoMenuItem.Click
        ListaPorClientes(0)
    End Sub

    Private Sub ImporteIvaOrdenNombreMenuItem_Click(sender As Object, e As EventArgs) Handles ImporteIvaOrdenNombreMenuItem.Click
        ListaPorClientes(1)
    End Sub

    ' As "Por artículos agrupados en familias", summed by agent and family only.
    Private Sub InformeAgentesPorFamiliasMenuItem_Click(sender As Object, e As EventArgs) Handles InformeAgentesPorFamiliasMenuItem.Click
        Try
            Dim Filtro As String = DimeFiltro("C", "L")
            Dim s As String = "SELECT C.Agente,A.Familia,COUNT(L.COD_PEDIDO) AS Lineas,SUM(L.UD_REAL) AS Uds,SUM(L.KG_REAL) AS Kg"
            s &= ",SUM(L.BASE" & sDiv & ") AS Importe,SUM(L.BASE" & sDiv & ")/NULLIF(SUM(L.KG_REAL),0) AS [Precio medio]"
            s &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " AS L,ARTICULOS AS A"
            If CoFiltroTerceros.Text <> "" Then s &= "," & _ST.Core.Empresa.TablaTerceros & " T"
            s &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND A.COD_ARTICULO=L.COD_ARTICULO"
            If CoFiltroTerceros.Text <> "" Then s &= " AND T.COD_TERCERO=C.COD_TERCERO"
            If Filtro <> "" Then s &= " AND " & Filtro
            s &= " GROUP BY C.AGENTE,A.FAMILIA ORDER BY C.AGENTE,A.FAMILIA"
            DorraLor.XtraGridManager.MostrarGrid_Listado("RESUMEN AGENTES-FAMILIAS", s, "", _Sesion.Db, "", "StrT_AlbV_InformeAgentesFamilias", "", False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub InformesStrInformesMenuItems_Click(sender As Object, e As EventArgs) Handles InformesStrInformesToolStripMenuItem.Click, InformesStrInformesLineasMenuItem.Click
        _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("AV", DimeFiltro("C", "L"))
    End Sub

    Private Sub FiltroActualExportarTextoMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroActualExportarTextoMenuItem.Click
        ExportarAArchivoTexto("AV", DimeFiltro("C", "L"), "", 0)
    End Sub

    Private Sub ImportarRegistrosAvanzasysMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarRegistrosAvanzasysMenuItem.Click
        If StrT.Doc.AlbV.ImportarRegistrosAvanzasys() Then RellenaLV()
    End Sub

    ' Origen de datos › Seleccionar tablas: the table of each kind the list reads (TB_TABLAS).
    Private Sub SelTablaCabeceraMenuItem_Click(sender As Object, e As EventArgs) Handles SelTablaCabeceraMenuItem.Click
        If SeleccionarOrigenDatos("AV-C") Then RellenaLV()
    End Sub

    Private Sub SelTablaLineasMenuItem_Click(sender As Object, e As EventArgs) Handles SelTablaLineasMenuItem.Click
        If SeleccionarOrigenDatos("AV-L") Then RellenaLV()
    End Sub

    Private Sub SelTablaResumenMenuItem_Click(sender As Object, e As EventArgs) Handles SelTablaResumenMenuItem.Click
        If SeleccionarOrigenDatos("AV-R") Then RellenaLV()
    End Sub

End Class
End Namespace

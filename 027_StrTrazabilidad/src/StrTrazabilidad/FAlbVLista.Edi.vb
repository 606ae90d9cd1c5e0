Namespace StrTrazabilidad
Partial Public Class FAlbVLista

    ' The sales list's EDI dispatch advices, fiscal year and move of orders, through what
    ' StrT.Doc.Edi and StrT.Doc.AlbV already hold.

    ' Aviso de expedición DESADV of each note given: the Edicom files when their paths are set
    ' (EdiDesadvArchivoCAB/EMB/LIN/LOC), as the EDI orders are read from the Edicom files when
    ' EdiCom_PedArchCabec is set; else the flat file (EdiDesadvArchivo, or asked once). The notes
    ' after the first are appended to it.
    Private Function GenerarDesadv(pedidos() As String) As Integer
        If pedidos Is Nothing Then Return 0
        Dim edicom As Boolean = _ST.Core.ParametroConfiguracion("EdiDesadvArchivoCAB") <> ""
        Dim archivo As String = ""
        Dim n As Integer
        For Each cod As String In pedidos
            If cod <> "" AndAlso If(edicom, StrT.Doc.Edi.GenerarDesadv_Edicom(cod, n > 0), StrT.Doc.Edi.InflueGenerarDesadv(cod, archivo)) Then n += 1
        Next
        Util.DarMensaje(n & " avisos DESADV generados")
        Return n
    End Function

    Private Sub ActualEdiGenerardesadvMenuItem_Click(sender As Object, e As EventArgs) Handles ActualEdiGenerardesadvMenuItem.Click
        Dim cod As String = DimeCodPedidoActual(True)
        If cod <> "" Then GenerarDesadv({cod})
    End Sub

    Private Sub SeleccionDesadvMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionDesadvMenuItem.Click
        GenerarDesadv(StrT.Datos.Grid.Seleccion(_StrGrid))
    End Sub

    Private Sub EdiBorrarReferenciasDesadvMenuItem_Click(sender As Object, e As EventArgs) Handles EdiBorrarReferenciasDesadvMenuItem.Click
        For Each cod As String In If(StrT.Datos.Grid.Seleccion(_StrGrid), {})
            If cod <> "" Then StrT.Doc.Edi.BorrarReferenciasDesadv(cod)
        Next
        RellenaLV()
    End Sub

    ' Origen de datos › Seleccionar EJERCICIO: the header, lines and summary tables of the year
    ' given (TB_TABLAS, as Doc.AlbV.DimeTablas finds them), read from then on.
    Private Sub SeleccionarEjercicioMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarEjercicioMenuItem.Click
        Dim ejercicio As String = ""
        If Not SW.Util.StrInputBox("Ejercicio", ejercicio) OrElse ejercicio = "" Then Exit Sub
        Dim c As String = "", l As String = "", r As String = ""
        If Not StrT.Doc.AlbV.DimeTablas(ejercicio, c, l, r) Then MsgBox("No hay tablas del ejercicio " & ejercicio) : Exit Sub
        _ST.Core.Empresa.Docs.TablaAlbVCab = c
        _ST.Core.Empresa.Docs.TablaAlbVLin = l
        _ST.Core.Empresa.Docs.TablaAlbVRes = r
        RellenaLV()
    End Sub

    ' Selección › Exportar › Mover pedidos a otra empresa: each selected order copied to the
    ' company and connection of the export dialog keeping its code (ExportarOtraConexion's move).
    Private Sub SeleccionMoverPedidosOtraEmpresa_Click(sender As Object, e As EventArgs) Handles SeleccionMoverPedidosOtraEmpresa.Click
        Dim F As New FAlbVExportar
        If F.ShowDialog <> DialogResult.OK Then Exit Sub
        Dim sLista As New SW.FListaMensajes
        For Each cod As String In If(StrT.Datos.Grid.Seleccion(_StrGrid), {})
            If cod <> "" Then sLista.NuevaLinea(If(StrT.Doc.AlbV.ExportarOtraConexion(cod, F.z_Empresa, F.z_Delegacion, F.z_Conexion, F.z_Prefijo, "", "", "", True), "·Movido ", "** No movido ") & cod)
        Next
        sLista.ShowDialog()
        RellenaLV()
    End Sub

    ' Actual › Edi: the current note's EDI data (the header fields the EDI files read), its pallets
    ' (TB_PALET_EAN) and their contents (TB_PALET_EAN_LIN, as the dispatch advice reads them), shown
    ' as Mostrar observaciones shows its table.
    Private Sub MostrarDelPedido(titulo As String, sql As String)
        Dim cod As String = DimeCodPedidoActual(True)
        If cod = "" Then Exit Sub
        Dim dt As DataTable = ConsultaDT(_Sesion.Db, sql, cod)
        DorraLor.XtraGridManager.MostrarGrid_Listado(titulo & " " & cod, dt)
    End Sub

    Private Sub ActualEdiDatosPedAlbVMenuItem_Click(sender As Object, e As EventArgs) Handles ActualEdiDatosPedAlbVMenuItem.Click
        MostrarDelPedido("Datos EDI del pedido y albarán", "SELECT COD_PEDIDO,EDI_ORDER,REF_PED_CLIENTE,EDI_DESADV,NC_PROVEEDOR,NC_CENTRO,NC_SECCION FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=@p0")
    End Sub

    Private Sub ActualEdiPaletsMenuItem_Click(sender As Object, e As EventArgs) Handles ActualEdiPaletsMenuItem.Click
        MostrarDelPedido("Palets del albarán", "SELECT * FROM TB_PALET_EAN WHERE COD_PEDIDO=@p0 ORDER BY SSCC")
    End Sub

    Private Sub ActualEdiContenidoPaletsMenuItem_Click(sender As Object, e As EventArgs) Handles ActualEdiContenidoPaletsMenuItem.Click
        MostrarDelPedido("Contenido de palets", "SELECT * FROM TB_PALET_EAN_LIN WHERE COD_PEDIDO=@p0 ORDER BY SSCC,LINEA")
    End Sub

    ' Selección › Exportar › Copiar las líneas para pegar en Excel: the selected notes' lines on the
    ' clipboard, a row each with its column names first, separated by tabs as Excel pastes them.
    Private Sub SeleccionCopiarLineasExcelMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCopiarLineasExcelMenuItem.Click
        Dim dt As DataTable = Nothing
        For Each cod As String In If(StrT.Datos.Grid.Seleccion(_StrGrid), {})
            If cod = "" Then Continue For
            Dim t As DataTable = ConsultaDT(_Sesion.Db, "SELECT * FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=@p0 ORDER BY SIGES_NMLINEA", cod)
            If dt Is Nothing Then dt = t Else dt.Merge(t)
        Next
        If dt Is Nothing Then MsgBox("No hay selección") : Exit Sub
        Dim texto As New Text.StringBuilder(String.Join(vbTab, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
        For Each r As DataRow In dt.Rows
            texto.Append(vbCrLf & String.Join(vbTab, r.ItemArray))
        Next
        If SW.Sistema.CopiarTexto(texto.ToString) Then Util.DarMensaje(dt.Rows.Count & " líneas copiadas")
    End Sub

End Class
End Namespace

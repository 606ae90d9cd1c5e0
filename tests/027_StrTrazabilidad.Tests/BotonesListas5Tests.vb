Imports System.IO

''' <summary>
''' The sales list (FAlbVLista): Selección › Exportar › Exportar a SGA Mecalux requests the elements
''' of the selected notes from the MECALUX warehouse, as the elements list's "Generar archivo de
''' expedición MECALUX" does (template MecaluxSolicitarElem, location UbicaSalidaMecalux).
''' </summary>
Public Class BotonesListas5Tests

    ' Open note cod1 of client W39 holds elements 8439000000001/2 (still in store), another note's
    ' element 8439000000003 is not selected; the template appends each requested ID to one file.
    <Fact>
    Public Sub Ventas_ExportarASGAMecalux_SolicitaLosElementosDelAlbaranSeleccionado()
        Using b As New Base027
            Dim archivo = Path.Combine(Path.GetTempPath, "mecalux.txt")
            File.Delete(archivo)
            b.Sql("DELETE FROM ZE_EXPORT_CAB WHERE CODIGO='W39MEC'")
            b.Sql("DELETE FROM ZE_EXPORT_SECC WHERE CODIGO='W39MEC'")
            b.Sql("DELETE FROM ZE_EXPORT_OBJ WHERE CODIGO='W39MEC'")
            b.Sql("INSERT INTO ZE_EXPORT_CAB (CODIGO, NOMBRE, ARCHIVO, ANEXAR) VALUES ('W39MEC', 'Solicitud Mecalux', '" & archivo & "', '1')")
            b.Sql("INSERT INTO ZE_EXPORT_SECC (CODIGO, SECCION, ORDEN, NOMBRE, TIPO, SALTO_LINEA, CAMPOS1, TABLAS, TIPO_DATOS) VALUES ('W39MEC', 1, 1, 'S1', 'N', '1', 'EL.ID', 'ELEM_RECEPCION EL', 'L')")
            b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('W39MEC', 1, 1, 1, 'C', 'ID')")
            Parametros(b, {"MecaluxSolicitarElem", "W39MEC"}, {"UbicaSalidaMecalux", Nothing})
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W39'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='W39'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W39', 'Cliente Mecalux', 'C', 'A')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('W39', '0', 'C', 'Central')")
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W39'")
            Dim cod1 = docs.AlbV.GrabarCabecera("V", "W39", "0", Today, Today, "C")
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID LIKE '843900000000%'")
            For Each e In {("1", cod1), ("2", cod1), ("3", "OTRO")}
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, COD_UBICACION, Destino, COD_PEDIDO_VENTA) VALUES ('843900000000" & e.Item1 & "', 'W39A', 10, 'CAM1', 'Almacen', '" & e.Item2 & "')")
            Next
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2 ' Todos: its orders are open
            Escribir(l, "TCliente", "W39")
            Base027.Llamar(l, "RellenaLV")
            Assert.Equal(1, Todas(l).SelectedRowsCount)
            Base027.Clic(Base027.Ctl(l, "ExportarASGAMecaluxMenuItem"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.EndsWith("2 elementos asignados"))
            Assert.Equal({"8439000000001", "8439000000002"}, File.ReadAllLines(archivo).Select(Function(s) s.Trim).OrderBy(Function(s) s).ToArray)
            Assert.Equal("MECA_EXP|MECA_EXP|CAM1", String.Join("|", {"1", "2", "3"}.Select(Function(i) b.Valor("SELECT COD_UBICACION FROM ELEM_RECEPCION WHERE ID='843900000000" & i & "'"))))
        End Using
    End Sub

End Class

''' <summary>
''' Deleting elements by scanning (FrmOpElementosBorrar, as INICIAR:ELEMENTOS:BORRAR opens it), a
''' route deleted from its master (Datos básicos de VENTAS › Rutas) and a master deleted by id, and a
''' customer offer of typed lines (FDoc, Ventas › Ofertas › Nueva) saved and totalled.
''' </summary>
Public Class LlamadasTests

    ' An unknown ID scanned is not deleted nor counted; the element's ID is.
    <Fact>
    Public Sub BorrarElementos_UnIdDesconocidoNoSeCuenta_YElDelElementoSeBorra()
        Using b As New Base027
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('2612158600001','2612158600009')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, TipoRegistro) VALUES ('2612158600001', 'A1', 10, 1, 'Recepcion')")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FrmOpElementosBorrar") =
                Sub(f)
                    For Each id In {"2612158600009", "2612158600001"}
                        Escribir(f, "TId", id)
                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Ctrl(f, "TId"), {New KeyEventArgs(Keys.Enter)})
                        vistos.Add(Ctrl(f, "LInfo").Text & "|" & Ctrl(f, "LCont").Text)
                    Next
                    f.Close()
                End Sub
            b.ST.Core.Empresa.ProduccionElementos.WinPantallaBorrarElementos()
            Assert.True(vistos.Count = 2 AndAlso vistos(0).StartsWith("No se borró 2612158600009") AndAlso vistos(0).EndsWith("|0") AndAlso vistos(1) = "BORRADO 2612158600001|1",
                        String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE ID='2612158600001'"))
        End Using
    End Sub

    ' The routes' master deletes route W86R (Borrar asks first); a master with an id (return reasons) still deletes by it.
    <Fact>
    Public Sub Rutas_BorrarUnaRuta_YUnMaestroPorId()
        Using b As New Base027
            b.Sql("DELETE FROM TB_RUTAS WHERE Cod_Ruta='W86R'")
            b.Sql("INSERT INTO TB_RUTAS (Cod_Ruta, Descripcion) VALUES ('W86R', 'Ruta W86')")
            b.Sql("DELETE FROM TB_MotivosDevolucion WHERE Motivo='W86M'")
            b.Sql("INSERT INTO TB_MotivosDevolucion (Motivo, Nombre) VALUES ('W86M', 'Motivo W86')")
            b.Dialogos.Respuesta = DialogResult.Yes
            Assert.True(b.ST.Core.Empresa.Rutas.BorrarWin("W86R"), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_RUTAS WHERE Cod_Ruta='W86R'"))
            Dim id = CInt(b.Valor("SELECT IdMotivo FROM TB_MotivosDevolucion WHERE Motivo='W86M'"))
            Assert.True(b.ST.Core.Empresa.MotivosDevolucion.BorrarWin(id), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_MotivosDevolucion WHERE Motivo='W86M'"))
        End Using
    End Sub

    ' Two articles typed in a new customer offer show their names and take their VAT types (21 and
    ' 10 %); the offer saves both lines and Calcular totals 100 + 50 + 21 + 5 = 176.
    <Fact>
    Public Sub OfertaACliente_DosLineasTecleadas_SeGrabanYTotalizan()
        Using b As New Base027
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva IN ('G','R')")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2), ('R', 'Reducido', 10, 1.4)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W86A','W86B')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta) VALUES ('W86A', 'Lomo W86', 'G'), ('W86B', 'Pan W86', 'R')")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W86K'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W86K', 'Clientes W86', 'C')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W86C'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W86C', 'Cliente W86', 'W86K', 'A')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "OfeCNuevaMenuItem"))
            Dim f = Base027.Abierto("FDoc")
            Escribir(f, "TTercero", "W86C")
            Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
            For Each l In {({"W86A", "10", "10"}), ({"W86B", "10", "5"})}
                Dim i = g.Rows.Add()
                g.CurrentCell = g(3, i)
                g.BeginEdit(True)
                g.EditingControl.Text = l(0)
                g.EndEdit()
                g(10, i).Value = l(1) : g(14, i).Value = l(2)
            Next
            Assert.Equal("Lomo W86|G|Pan W86|R", String.Join("|", {g(4, 0).Value, g(23, 0).Value, g(4, 1).Value, g(23, 1).Value}))
            Base027.Clic(Base027.Ctl(f, "TSB_Calcular"))
            Assert.True(Ctrl(f, "LTotalEur").Text = "176.00" OrElse Ctrl(f, "LTotalEur").Text = "176,00", Ctrl(f, "LTotalEur").Text & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("W86A|G,W86B|R", b.Valor("SELECT GROUP_CONCAT(CodArticulo || '|' || CodIva, ',') FROM (SELECT * FROM DocOfeVLin WHERE Id=" & Ctrl(f, "LId").Text & " ORDER BY Linea)"))
            f.Close()
        End Using
    End Sub

End Class

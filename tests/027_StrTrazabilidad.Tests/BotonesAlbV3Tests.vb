''' <summary>
''' The sales list (FAlbVLista, FMain's Ventas › Albaranes › Lista): Actual › Mostrar precios de
''' referencia lists, as Informes › Diferencias con PRECIOS de REFERENCIA does for the filter, the
''' lines of the note in focus only; Informes › Ventas por albaranes › Diferencias entre mercancía
''' servida y albaraneada lists the lines whose goods served differ from the note's.
''' </summary>
Public Class BotonesAlbV3Tests

    ' Two notes of client W37: cod1 with one line, cod2 with two, their amounts in euros against a
    ' reference price of 2 per kg; the list opened on the client.
    Private Shared Function Lista(b As Base027, ByRef cod1 As String, ByRef cod2 As String) As Form
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W37'")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='W37'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W37', 'Cliente precios ref', 'C', 'A')")
        b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('W37', '0', 'C', 'Central')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W37A','W37B')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W37A', 'Lomo')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W37B', 'Panceta')")
        If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
        End If
        Dim docs = b.ST.Core.Empresa.Docs
        b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W37')")
        b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W37'")
        Dim albv = docs.AlbV
        cod1 = albv.GrabarCabecera("V", "W37", "0", Today, Today, "C")
        albv.GrabarLinea(cod1, Today, "W37A", "W37", "0", "C", "", 1, 10.0, 3.0, 1, 10.0)
        cod2 = albv.GrabarCabecera("V", "W37", "0", Today, Today, "C")
        albv.GrabarLinea(cod2, Today, "W37A", "W37", "0", "C", "", 2, 50.0, 2.2, 2, 50.0)
        albv.GrabarLinea(cod2, Today, "W37B", "W37", "0", "C", "", 1, 5.0, 4.0, 1, 5.0)
        b.Sql("UPDATE " & docs.TablaAlbVLin & " SET PRECIO_REF=2, PRECIO_EUR=PRECIO, BASE_EUR=PRECIO*KG_REAL WHERE COD_PEDIDO IN ('" & cod1 & "','" & cod2 & "')")
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
        Dim l = Base027.Abierto("FAlbVLista")
        DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2 ' Todos: its orders are open
        DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "W37"
        Base027.Llamar(l, "RellenaLV")
        Return l
    End Function

    ' The grid the item opens, a row each: note:article:column.
    Private Shared Function Filas(b As Base027, l As Form, item As String, columna As String) As String()
        Base027.Clic(Base027.Ctl(l, item))
        Dim g = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
        Assert.True(g IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
        Dim lg = g.StrGrid.GridV
        Dim r As New List(Of String)
        For i = 0 To lg.RowCount - 1
            r.Add(lg.GetRowCellValue(i, "Cod_pedido").ToString & ":" & lg.GetRowCellValue(i, "Código").ToString & ":" & CDbl(lg.GetRowCellValue(i, columna)).ToString("0.##", Globalization.CultureInfo.InvariantCulture))
        Next
        g.Close()
        Return r.ToArray
    End Function

    <Fact>
    Public Sub Ventas_ActualMostrarPreciosRef_SoloLasLineasDelAlbaranEnFoco()
        Using b As New Base027
            Dim cod1 = "", cod2 = ""
            Dim l = Lista(b, cod1, cod2)
            ' The second note in focus, then Actual › Mostrar precios de referencia.
            Dim gv = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            Assert.Equal(2, gv.RowCount)
            For i = 0 To gv.RowCount - 1
                If gv.GetDataRow(i)(0).ToString = cod2 Then gv.FocusedRowHandle = i
            Next
            ' 50 kg at 2.2 against 2 differ by 10; 5 kg at 4 against 2 by 10.
            Assert.Equal({cod2 & ":W37A:10", cod2 & ":W37B:10"}, Filas(b, l, "ActualMostrarPreciosRefMenuItem", "Diferencia"))
        End Using
    End Sub

    ' cod2 closed (served = noted), then its Panceta served 6 kg where the note says 5: that line
    ' alone, 1 kg over; the open cod1, nothing served yet, not listed.
    <Fact>
    Public Sub Ventas_DiferenciasServidaYAlbaraneada_SoloLasLineasQueDifieren()
        Using b As New Base027
            Dim cod1 = "", cod2 = ""
            Dim l = Lista(b, cod1, cod2)
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("UPDATE " & docs.TablaAlbVCab & " SET FECHA_CIERRE=FECHA_PEDIDO WHERE COD_PEDIDO='" & cod2 & "'")
            b.Sql("UPDATE " & docs.TablaAlbVLin & " SET UD_SERV=UD_REAL, KG_SERV=KG_REAL WHERE COD_PEDIDO='" & cod2 & "'")
            b.Sql("UPDATE " & docs.TablaAlbVLin & " SET KG_SERV=6 WHERE COD_PEDIDO='" & cod2 & "' AND COD_ARTICULO='W37B'")
            Assert.Equal({cod2 & ":W37B:1"}, Filas(b, l, "DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem", "Diferencia KG"))
        End Using
    End Sub

End Class

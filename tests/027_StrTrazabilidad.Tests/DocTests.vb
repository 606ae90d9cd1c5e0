Imports StrTrazabilidad.StrT

''' <summary>
''' Supplier offers (Compras › Ofertas › Nueva oferta de proveedor) in FDoc as FMain opens it: an
''' offer of two lines saved and opened again; then what the save refuses.
''' </summary>
Public Class DocTests

    ' Supplier P1 (type PRO) as Mantenimiento leaves it.
    Private Shared Sub Proveedor(b As Base027)
        If b.Valor("SELECT COUNT(*) FROM TB_TERCEROS WHERE COD_TERCERO='P1'") <> "0" Then Return
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('PRO','Proveedores','P')")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_P) VALUES ('P1','Proveedor P1','PRO')")
    End Sub

    ' A new offer from FMain's menu, its supplier typed in.
    Private Shared Function Nueva(m As Form, tercero As String) As Form
        Base027.Llamar(m, "NuevaOfertaDeProveedorToolStripMenuItem_Click", m, EventArgs.Empty)
        Dim f = Base027.Abierto("FDoc")
        Assert.NotNull(f)
        DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = tercero
        Return f
    End Function

    Private Shared Sub Linea(f As Form, codigo As String, concepto As String, kg As Double, precio As Double)
        Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
        Dim i = g.Rows.Add()
        g.Rows(i).Cells(3).Value = codigo
        g.Rows(i).Cells(7).Value = concepto
        g.Rows(i).Cells(10).Value = kg
        g.Rows(i).Cells(14).Value = precio
        g.Rows(i).Cells(23).Value = "G"
    End Sub

    <Fact>
    Public Sub Oferta_DosLineas_SeGrabaYSeReabre()
        Using b As New Base027
            Proveedor(b)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim f = Nueva(m, "P1")
            Linea(f, "A1", "Jamón", 120, 4.5)
            Linea(f, "A2", "Paleta", 80, 3.25)
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            Dim id = b.Valor("SELECT MAX(Id) FROM DocOfeCCab WHERE CodTercero='P1'")
            Assert.True(id <> "", String.Join(vbLf, b.Dialogos.Vistos))
            Assert.Equal("Proveedor P1", b.Valor("SELECT NombreTercero FROM DocOfeCCab WHERE Id=" & id))
            Assert.True(b.Valor("SELECT COUNT(*) FROM DocOfeCLin WHERE Id=" & id) = "2", String.Join(vbLf, b.Dialogos.Vistos))
            Assert.Equal("80", b.Valor("SELECT Cantidad FROM DocOfeCLin WHERE Id=" & id & " AND CodArticulo='A2'"))
            f.Close()
            ' Opened again (as the offers list's edit does): the same supplier and both lines.
            Doc.Ofertas.PantallaEditar(True, CInt(id), m)
            f = Base027.Abierto("FDoc")
            Assert.Equal("P1", DirectCast(Base027.Ctl(f, "TTercero"), Control).Text)
            Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
            Assert.Equal({"A1", "A2"}, g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(3).Value.ToString))
            f.Close()
        End Using
    End Sub

    ' An unknown supplier saves no header; a line without a VAT code is refused with its message.
    <Fact>
    Public Sub Grabar_TerceroDesconocidoOLineaSinIva_NoGraba()
        Using b As New Base027
            Proveedor(b)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim antes = b.Valor("SELECT COUNT(*) FROM DocOfeCCab")
            Dim f = Nueva(m, "NOEXISTE")
            Linea(f, "A1", "Jamón", 10, 1)
            Assert.False(CBool(Base027.Llamar(f, "Grabar")))
            Assert.Equal(antes, b.Valor("SELECT COUNT(*) FROM DocOfeCCab"))
            f.Close()
            f = Nueva(m, "P1")
            Linea(f, "A1", "Jamón", 10, 1)
            Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
            g.Rows(0).Cells(23).Value = ""
            Assert.False(CBool(Base027.Llamar(f, "Grabar")))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No se ha definido el código de iva"))
            f.Close()
        End Using
    End Sub

End Class

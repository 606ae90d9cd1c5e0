Imports Xunit
''' <summary>
''' Screens opened as their callers open them:
''' the contact dialog of a third party (StrT.Datos.Terceros.Contactos, FTercerosLista's contacts tab).
''' </summary>
Public Class PantallasTests

    ' A new contact needs its code (refused without it), is saved in TB_TERC_CONTACTOS, and opened
    ' again by its codes as the list opens it, its name is loaded and an edit updates that row.
    <Fact>
    Public Sub Contacto_NuevoYEditado()
        Using b As New Base027
            ' The table names that IniciarPrograma reads before any screen opens.
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_TERC_CONTACTOS WHERE TERCERO='T950'")
            Dim f = b.Mostrar(New StrTrazabilidad.FContacto With {._CodTercero = "T950"})
            Escribir(f, "TCentro", "C1") : Escribir(f, "TTipo", "C") : Escribir(f, "TNombre", "Ana")
            Assert.False(CBool(Base027.Llamar(f, "Aceptar")))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_TERC_CONTACTOS WHERE TERCERO='T950'"))
            Escribir(f, "TCodigo", "K1")
            Assert.True(CBool(Base027.Llamar(f, "Aceptar")))
            Assert.Equal("Ana", b.Valor("SELECT NOMBRE FROM TB_TERC_CONTACTOS WHERE TERCERO='T950' AND CENTRO='C1' AND TIPO_TER='C' AND CODIGO='K1'"))
            Dim g = b.Mostrar(New StrTrazabilidad.FContacto With {._CodTercero = "T950", ._CodCentro = "C1", ._TipoTercero = "C", ._CodContacto = "K1"})
            Assert.Equal("Ana", DirectCast(Base027.Ctl(g, "TNombre"), TextBox).Text)
            Escribir(g, "TNombre", "Ana María")
            Assert.True(CBool(Base027.Llamar(g, "Aceptar")))
            Assert.Equal("Ana María", b.Valor("SELECT NOMBRE FROM TB_TERC_CONTACTOS WHERE TERCERO='T950' AND CODIGO='K1'"))
        End Using
    End Sub

    ' The payment of a sales invoice (Doc.Fra's cobro, FFraCobro): no amount is refused; a part of
    ' what is pending is stored in TB_COBROS and the window stays open with the rest pending.
    <Fact>
    Public Sub Cobro_ParcialQuedaPendiente()
        Using b As New Base027
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_COBROS WHERE COD_FACTURA='F950'")
            Dim f = b.Mostrar(New StrTrazabilidad.FFraCobro With {.z_CodFactura = "F950", .z_Divisa = "EUR", .z_CobroPendiente = 100})
            Escribir(f, "TImporte", "0")
            Assert.False(CBool(Base027.Llamar(f, "Aceptar")))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_COBROS WHERE COD_FACTURA='F950'"))
            Escribir(f, "TImporte", "40")
            Assert.False(CBool(Base027.Llamar(f, "Aceptar")))
            Assert.Equal(40.0, CDbl(b.Valor("SELECT SUM(IMPORTE) FROM TB_COBROS WHERE COD_FACTURA='F950'")), 2)
            Assert.Equal(60.0, f.z_CobroPendiente, 2)
            Assert.Equal("60.00", DirectCast(Base027.Ctl(f, "TImporte"), TextBox).Text.Replace(",", "."))
        End Using
    End Sub
    ' A new due date of a sales invoice (FFraVencimiento from Doc.Fra.Vencimientos.Nuevo) takes the
    ' next number after the invoice's last one, and opened by that number it edits the same row.
    <Fact>
    Public Sub Vencimiento_NuevoNumeradoYEditado()
        Using b As New Base027
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_FRAV_VENC WHERE COD_FACTURA='F951'")
            b.Sql("INSERT INTO TB_FRAV_VENC (COD_FACTURA,LINEA,IMPORTE,DIVISA) VALUES ('F951',1,10,'EUR')")
            Dim f = b.Mostrar(New StrTrazabilidad.FFraVencimiento With {.z_CodFra = "F951"})
            Escribir(f, "TImporte", "25")
            Assert.True(CBool(Base027.Llamar(f, "Aceptar")))
            Assert.Equal("25", b.Valor("SELECT IMPORTE FROM TB_FRAV_VENC WHERE COD_FACTURA='F951' AND LINEA=2").Replace(".0", ""))
            Dim g = b.Mostrar(New StrTrazabilidad.FFraVencimiento With {.z_CodFra = "F951", .z_NumeroVencimiento = 2})
            Assert.Equal("25", DirectCast(Base027.Ctl(g, "TImporte"), TextBox).Text)
            Escribir(g, "TImporte", "30")
            Assert.True(CBool(Base027.Llamar(g, "Aceptar")))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM TB_FRAV_VENC WHERE COD_FACTURA='F951'"))
        End Using
    End Sub
End Class

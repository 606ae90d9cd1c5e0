''' <summary>
''' The due date window of a sales invoice (FFraVencimiento), opened by invoice and number as
''' Doc.Fra.Vencimientos opens it.
''' </summary>
Public Class PantallasTests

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

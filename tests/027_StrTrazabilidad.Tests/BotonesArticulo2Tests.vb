''' <summary>
''' The article card (FArticulosEditar): the "..." of Ud compra, Ud producción, Rango, Clase peso,
''' Tipos caja, Marcas posibles, Mat. prima posibles, Tercero interno and the equivalent fresh and
''' frozen articles each write the code picked into its box.
''' </summary>
Public Class BotonesArticulo2Tests

    <Fact>
    Public Sub Articulo_SelectoresEscribenSuCodigo()
        Using b As New Base027
            b.Sql("DELETE FROM TB_Unidades WHERE Ud='H43U'")
            b.Sql("INSERT INTO TB_Unidades (Ud, Descripcion, ORDEN) VALUES ('H43U', 'Caja H43', 1)")
            b.Sql("DELETE FROM TB_ART_RANGOS WHERE Rango='H43R'")
            b.Sql("INSERT INTO TB_ART_RANGOS (Rango, Nombre, Orden) VALUES ('H43R', 'Rango H43', 1)")
            b.Sql("DELETE FROM TB_CLASES_PESO WHERE ClasePeso='H43P'")
            b.Sql("INSERT INTO TB_CLASES_PESO (ClasePeso, Descripcion) VALUES ('H43P', 'Clase H43')")
            b.Sql("DELETE FROM TB_TIPOS_CAJA WHERE Codigo='H43K'")
            b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre) VALUES ('H43K', 'Tipo caja H43')")
            b.Sql("DELETE FROM TB_MARCAS WHERE Marca='H43M'")
            b.Sql("INSERT INTO TB_MARCAS (Marca, Descripcion) VALUES ('H43M', 'Marca H43')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='H43T'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('H43T', 'Interno H43', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('H43A','H43B')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('H43A', 'Lomo H43'), ('H43B', 'Panceta H43')")
            Dim e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("H43A"))
            For Each p In {"BUdCompra|TUdCompra|Caja H43|H43U", "BUdProd|TUdProd|Caja H43|H43U", "BClasePeso|TClasePeso|Clase H43|H43P"}
                Dim c = p.Split("|"c)
                Elegir(b, c(2))
                Base027.Clic(Base027.Ctl(e, c(0)))
                Assert.True(c(3) = Texto(e, c(1)), c(0) & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            For Each p In {"BRango|TRango|H43R", "BTiposCaja|TTiposCaja|H43K", "BMarcasPosibles|TMarcasPosibles|H43M", "BMatPrimaPosibles|TMatPrimaPosibles|H43B", "BTerceroInterno|TTerceroInterno|H43T"}
                Dim c = p.Split("|"c)
                ElegirEnLista(b, c(2))
                Base027.Clic(Base027.Ctl(e, c(0)))
                Base027.Pausa()
                Assert.True(c(2) = Texto(e, c(1)), c(0) & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            For Each c In {"TArtEqCong", "TArtEqFresco"}
                ElegirEnLista(b, "H43B")
                DirectCast(Base027.Ctl(e, c), DevExpress.XtraEditors.ButtonEdit).PerformClick(Nothing)
                Base027.Pausa()
                Assert.Equal("H43B", Texto(e, c))
            Next
        End Using
    End Sub

End Class

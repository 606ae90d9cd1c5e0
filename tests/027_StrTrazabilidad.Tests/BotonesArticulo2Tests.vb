''' <summary>
''' The article card (FArticulosEditar): the "..." of Ud compra, Ud producción, Rango, Clase peso,
''' Tipos caja, Marcas posibles, Mat. prima posibles, Tercero interno and the equivalent fresh and
''' frozen articles each write the code picked into its box.
''' </summary>
Public Class BotonesArticulo2Tests

    <Fact>
    Public Sub Articulo_SelectoresEscribenSuCodigo()
        Using b As New Base027
            ' Each row is deleted before it is inserted, so the test can run again on the same
            ' database without key clashes.
            b.Sql("DELETE FROM TB_Unidades WHERE Ud='W43U'")
            b.Sql("INSERT INTO TB_Unidades (Ud, Descripcion, ORDEN) VALUES ('W43U', 'Caja W43', 1)")
            b.Sql("DELETE FROM TB_ART_RANGOS WHERE Rango='W43R'")
            b.Sql("INSERT INTO TB_ART_RANGOS (Rango, Nombre, Orden) VALUES ('W43R', 'Rango W43', 1)")
            b.Sql("DELETE FROM TB_CLASES_PESO WHERE ClasePeso='W43P'")
            b.Sql("INSERT INTO TB_CLASES_PESO (ClasePeso, Descripcion) VALUES ('W43P', 'Clase W43')")
            b.Sql("DELETE FROM TB_TIPOS_CAJA WHERE Codigo='W43K'")
            b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre) VALUES ('W43K', 'Tipo caja W43')")
            b.Sql("DELETE FROM TB_MARCAS WHERE Marca='W43M'")
            b.Sql("INSERT INTO TB_MARCAS (Marca, Descripcion) VALUES ('W43M', 'Marca W43')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W43T'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W43T', 'Interno W43', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W43A','W43B')")
            ' W43A is the card being edited; W43B is the other article, which the Mat. prima and
            ' equivalent-article pickers must return.
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W43A', 'Lomo W43'), ('W43B', 'Panceta W43')")
            Dim e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("W43A"))
            ' Each entry is button|box|text given to Elegir|code expected. These three pickers are
            ' given the description, and the box must hold the code, so both unit buttons expect
            ' W43U.
            For Each p In {"BUdCompra|TUdCompra|Caja W43|W43U", "BUdProd|TUdProd|Caja W43|W43U", "BClasePeso|TClasePeso|Clase W43|W43P"}
                Dim c = p.Split("|"c)
                Elegir(b, c(2))
                Base027.Clic(Base027.Ctl(e, c(0)))
                ' The failure message names the button and joins every recorded dialog.
                Assert.True(c(3) = Texto(e, c(1)), c(0) & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            ' Here the text given to ElegirEnLista is the code itself, and it is also what the box
            ' must show.
            For Each p In {"BRango|TRango|W43R", "BTiposCaja|TTiposCaja|W43K", "BMarcasPosibles|TMarcasPosibles|W43M", "BMatPrimaPosibles|TMatPrimaPosibles|W43B", "BTerceroInterno|TTerceroInterno|W43T"}
                Dim c = p.Split("|"c)
                ElegirEnLista(b, c(2))
                Base027.Clic(Base027.Ctl(e, c(0)))
                Base027.Pausa()
                Assert.True(c(2) = Texto(e, c(1)), c(0) & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            For Each c In {"TArtEqCong", "TArtEqFresco"}
                ElegirEnLista(b, "W43B")
                ' These two boxes have no separate button control, so the click is raised through
                ' the ButtonEdit's own PerformClick; both expect W43B.
                DirectCast(Base027.Ctl(e, c), DevExpress.XtraEditors.ButtonEdit).PerformClick(Nothing)
                Base027.Pausa()
                Assert.Equal("W43B", Texto(e, c))
            Next
        End Using
    End Sub

    ' Paletizado's Articulo palet: a finished article picked in its list is saved with the card and
    ' shown when the card opens again.
    <Fact>
    Public Sub Articulo_ArticuloPaletSeGuarda()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W89A','W89P')")
            ' Both articles are marked CH_PRODUCTO_TERMINADO=1, the finished-article flag the
            ' palet list relies on.
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_PRODUCTO_TERMINADO) VALUES ('W89A', 'Lomo W89', 1), ('W89P', 'Palet W89', 1)")
            Dim e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("W89A"))
            ' The value is set directly on the inner SearchLookupEdit's EditValue rather than
            ' picked through its popup.
            DirectCast(Base027.Ctl(e, "SL_CodArticuloPalet"), DorraLor.StrSearchLookupEdit).SearchLookupEdit.EditValue = "W89P"
            ' The next line reads ARTICULOS directly, so closing with BCerrar is what must write
            ' CodArticuloPalet.
            Base027.Clic(Base027.Ctl(e, "BCerrar"))
            Assert.Equal("W89P", b.Valor("SELECT CodArticuloPalet FROM ARTICULOS WHERE Cod_Articulo='W89A'"))
            ' A new card for the same article shows that the value is loaded from the table, not
            ' merely left in the control.
            e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("W89A"))
            Assert.Equal("W89P", Texto(e, "SL_CodArticuloPalet"))
        End Using
    End Sub

End Class

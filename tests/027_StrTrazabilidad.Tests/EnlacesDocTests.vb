''' <summary>
''' The offers' document (FDoc) and the article card (FArticulosEditar): FDoc's Opciones
''' › "Actualizar datos de terceros y artículos" and "Permitir clientes y proveedores inactivos",
''' and the card's sales VAT type, saved when changed.
''' </summary>
Public Class EnlacesDocTests

    ' A new supplier offer from FMain's menu (Compras › Ofertas), its supplier typed in.
    Private Shared Function Oferta(b As Base027, tercero As String) As Form
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Llamar(m, "NuevaOfertaDeProveedorToolStripMenuItem_Click", m, EventArgs.Empty)
        Dim f = Base027.Abierto("FDoc")
        DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = tercero
        Return f
    End Function

    Private Shared Function Nombre(f As Form) As String
        Return DirectCast(Base027.Ctl(f, "LTerceroNombre"), Control).Text
    End Function

    ' Actualizar datos reads the supplier again: a name changed in the master since shows.
    <Fact>
    Public Sub Oferta_ActualizarDatos_LeeElTerceroDeNuevo()
        Using b As New Base027
            If b.Valor("SELECT COUNT(*) FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRO'") = "0" Then b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('PRO','Proveedores','P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='P932'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_P,SITUACION) VALUES ('P932','Antiguo','PRO','A')")
            Dim f = Oferta(b, "P932")
            Base027.Clic(Base027.Ctl(f, "ActualizarDatosMenuItem"))
            Assert.Equal("Antiguo", Nombre(f))
            b.Sql("UPDATE TB_TERCEROS SET NOMBRE='Nuevo' WHERE COD_TERCERO='P932'")
            Base027.Clic(Base027.Ctl(f, "ActualizarDatosMenuItem"))
            Assert.Equal("Nuevo", Nombre(f))
            f.Close()
        End Using
    End Sub

    ' An inactive supplier is left out until Permitir inactivos is ticked, and again once it is unticked.
    <Fact>
    Public Sub Oferta_PermitirInactivos_TomaOQuitaElInactivo()
        Using b As New Base027
            If b.Valor("SELECT COUNT(*) FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRO'") = "0" Then b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('PRO','Proveedores','P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='P933'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_P,SITUACION) VALUES ('P933','De baja','PRO','I')")
            Dim f = Oferta(b, "P933")
            Base027.Clic(Base027.Ctl(f, "ActualizarDatosMenuItem"))
            Assert.Equal("", Nombre(f))
            Dim permitir = DirectCast(Base027.Ctl(f, "PermitirInactivosMenuItem"), ToolStripMenuItem)
            Base027.Clic(permitir)
            Assert.True(permitir.Checked)
            Assert.Equal("De baja", Nombre(f))
            Base027.Clic(permitir)
            Assert.Equal("", Nombre(f))
            f.Close()
        End Using
    End Sub

    ' The card's sales VAT type (a search lookup) is saved once changed, and so is the Mecalux date
    ' unlocked and corrected (its TextChanged is the card's red-marking loop); opening the card
    ' marks nothing, so the purchase type left alone is not written.
    <Fact>
    Public Sub Articulo_TipoIvaVentasYFechaMecalux_SeGrabanAlCambiar()
        Using b As New Base027
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva IN ('G','R')")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('R', 'Reducido', 10, 1.4)")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='A932'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TipoIvaCompra, TIPO_PRECIO) VALUES ('A932', 'Lomo', 'G', 'G', 1)")
            Dim e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("A932"))
            Assert.NotEqual(Color.Red, e.SL_TipoIvaCompras.ForeColor)
            e.SL_TipoIvaVentas.EditValue = "R"
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(e.LFechaMecalux, {EventArgs.Empty})
            e.TFechaMecalux.Text = Format(New Date(2026, 2, 2), "d")
            Base027.Clic(e.BCerrar)
            Assert.Equal(New Date(2026, 2, 2), CDate(b.ST.Core.dbE.DimeValorCampo("SELECT FECHA_MECALUX FROM ARTICULOS WHERE COD_ARTICULO='A932'")))
            Assert.Equal("R", b.Valor("SELECT TipoIvaVenta FROM ARTICULOS WHERE COD_ARTICULO='A932'"))
            Assert.Equal("G", b.Valor("SELECT TipoIvaCompra FROM ARTICULOS WHERE COD_ARTICULO='A932'"))
        End Using
    End Sub

End Class

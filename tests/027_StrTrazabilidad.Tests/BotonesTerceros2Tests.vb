Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The buttons of the third party's card (FTercero) and its centre's card (FTercerosCentro), the
''' third parties' list (FTercerosLista) and the purchase list (FAlbCLista):
''' the zone, Nielsen zone, sector and market pickers, the accounts' Info, the a3ERP
''' risk, the centre's second cost centre, the classification of the third party types, the
''' purchase list's lines tab and the third party search's Aceptar.
''' </summary>
Public Class BotonesTerceros2Tests

    ' Third party W34A (customer type W4C with its accounts, supplier type W4P), its centre 01, its
    ' credit, and a zone, Nielsen zone, sector, market and cost centre to pick.
    Private Shared Sub Datos(b As Base027)
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W34A'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION,COD_TIPO_DEFECTO,COD_TIPO_P,CUENTA_VENTAS) VALUES ('W34A','Carnes W34A','A','W4C','W4P','7000099')")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='W34A'")
        b.Sql("INSERT INTO TB_CENTROS (COD_TIPO,COD_TERCERO,COD_CENTRO,NOMBRE) VALUES ('W4C','W34A','01','Norte')")
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO IN ('W4C','W4P')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO,CLASIFICACION,CUENTA_CLIENTE,CUENTA_VENTAS,CUENTA_PROVEEDOR,CUENTA_COMPRAS) VALUES " &
              "('W4C','Clientes W4','C','W4MAYORISTA','4300001','7000001',NULL,NULL),('W4P','Proveedores W4','P','W4GANADERO',NULL,NULL,'4000001','6000001')")
        b.Sql("DELETE FROM TB_CREDITOS WHERE COD_TERCERO='W34A'")
        b.Sql("INSERT INTO TB_CREDITOS (EMPRESA,COD_TERCERO,IMP_CONCEDIDO,TOTAL_RIESGO) VALUES ('" & b.ST.Core.Sistema.Empresa.Codigo & "','W34A',5000,0)")
        b.Sql("DELETE FROM TB_ZONAS WHERE COD_ZONA='W4Z'") : b.Sql("INSERT INTO TB_ZONAS (COD_ZONA,NOMBRE) VALUES ('W4Z','Zona W4')")
        b.Sql("DELETE FROM TB_ZONAS_NIELSEN WHERE ZONA_NIELSEN='W4N'") : b.Sql("INSERT INTO TB_ZONAS_NIELSEN (ZONA_NIELSEN,NOMBRE) VALUES ('W4N','Nielsen W4')")
        b.Sql("DELETE FROM TB_SECTORES WHERE SECTOR='W4S'") : b.Sql("INSERT INTO TB_SECTORES (SECTOR,NOMBRE) VALUES ('W4S','Sector W4')")
        b.Sql("DELETE FROM TB_MERCADOS WHERE MERCADO='W4M'") : b.Sql("INSERT INTO TB_MERCADOS (MERCADO,NOMBRE) VALUES ('W4M','Mercado W4')")
    End Sub

    ' A "..." clicked and its list (FGrDatos) answered with the row of a code; the box's text after.
    Private Shared Function Elegir(b As Base027, f As Form, boton As String, codigo As String) As String
        ElegirEnDatos(b, codigo)
        Base027.Clic(Base027.Ctl(f, boton))
        Base027.Pausa()
        Return DirectCast(Base027.Ctl(f, "T" & boton.Substring(1)), Control).Text
    End Function

    ' The rows a list window (FGrDatos) shows, read before it is closed.
    Private Shared Function Filas(b As Base027, c As Object) As String
        Dim r As String = Nothing
        b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                              r = g.Text & ": " & String.Join(",", DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                              g.Close()
                                          End Sub
        Base027.Clic(c)
        Base027.Pausa()
        Return r
    End Function

    ' The card's zone, Nielsen zone, sector and market "..." write the code picked, saved with Aceptar.
    <Fact>
    Public Sub Ficha_ZonaNielsenSectorYMercado()
        Using b As New Base027
            Datos(b)
            Dim f = b.Mostrar(New StrTrazabilidad.FTercero With {._CodTercero = "W34A"})
            Assert.Equal("W4Z", Elegir(b, f, "BZona", "W4Z"))
            Assert.Equal("W4N", Elegir(b, f, "BZonaNielsen", "W4N"))
            Assert.Equal("W4S", Elegir(b, f, "BSector", "W4S"))
            Assert.Equal("W4M", Elegir(b, f, "BMercado", "W4M"))
            Base027.Clic(Base027.Ctl(f, "BAceptar"))
            Assert.True("W4Z|W4N|W4S|W4M" = b.Valor("SELECT COD_ZONA || '|' || ZONA_NIELSEN || '|' || SECTOR || '|' || MERCADO FROM TB_TERCEROS WHERE COD_TERCERO='W34A'"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Each Info shows the accounts it takes (its own sales
    ' account over its type's); the a3ERP risk's "..." shows its credit.
    <Fact>
    Public Sub Ficha_CuentasYRiesgo()
        Using b As New Base027
            Datos(b)
            Dim f = b.Mostrar(New StrTrazabilidad.FTercero With {._CodTercero = "W34A"})
            Base027.Clic(Base027.Ctl(f, "BInfoC"))
            Base027.Clic(Base027.Ctl(f, "BInfoP"))
            Base027.Clic(Base027.Ctl(f, "BNexusRiesgo"))
            Dim v = String.Join(" / ", b.Dialogos.Vistos)
            Assert.True(v.Contains("Cliente: 4300001") AndAlso v.Contains("Ventas: 7000099"), v)
            Assert.True(v.Contains("Proveedor: 4000001") AndAlso v.Contains("Compras: 6000001"), v)
            Assert.True(v.Contains("RIESGO ADMISIBLE DEL CLIENTE:W34A"), v)
        End Using
    End Sub

    ' The centre's zone and Nielsen zone "..." and its second cost centre's pick their codes.
    <Fact>
    Public Sub Centro_ZonasYCentroCoste2()
        Using b As New Base027
            Datos(b)
            b.Sql("DELETE FROM TB_CENTROS_COSTE WHERE Centro_Coste='W4K'")
            b.Sql("INSERT INTO TB_CENTROS_COSTE (Centro_Coste,Nombre) VALUES ('W4K','Coste W4')")
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosCentro With {._CodTercero = "W34A", ._TipoTercero = "W4C", ._CodCentro = "01"})
            Assert.Equal("W4Z", Elegir(b, f, "BZona", "W4Z"))
            Assert.Equal("W4N", Elegir(b, f, "BZonaNielsen", "W4N"))
            b.Dialogos.Acciones("FGridLista") = Sub(g)
                                                    Dim v = DirectCast(Base027.Ctl(g, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                    Dim fila = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = "W4K")
                                                    v.ClearSelection()
                                                    v.FocusedRowHandle = fila
                                                    v.SelectRow(fila)
                                                    Base027.Llamar(g, "PulsarAceptar")
                                                End Sub
            Base027.Clic(Base027.Ctl(f, "BCentroCoste2"))
            Base027.Pausa()
            Assert.True("W4K" = DirectCast(Base027.Ctl(f, "TCentroCoste2"), Control).Text, String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Varios › Clasificación de tipos de terceros lists the types by their classification.
    <Fact>
    Public Sub Lista_ClasificacionDeTiposDeTerceros()
        Using b As New Base027
            Datos(b)
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosLista)
            Dim r = Filas(b, f.ClasificacionTiposTercerosMenuItem)
            Assert.True(r IsNot Nothing AndAlso r.StartsWith("Clasificación de tipos de terceros:") AndAlso r.IndexOf("W4P") < r.IndexOf("W4C"), r & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The third party search for any kind of party: W34A chosen and accepted gives its customer type.
    <Fact>
    Public Sub BusquedaDeTodos_AceptaElTerceroConSuTipo()
        Using b As New Base027
            Datos(b)
            Dim f = b.Mostrar(New StrTrazabilidad.XF_Tercero(StrTrazabilidad.XF_Tercero.TiposBasicos.todos, ""))
            DirectCast(Base027.Ctl(f, "CoTercero"), DevExpress.XtraEditors.ComboBoxEdit).EditValue = "W34A: Carnes W34A"
            Base027.Pausa()
            DirectCast(Base027.Ctl(f, "BBI_Aceptar"), DevExpress.XtraBars.BarItem).PerformClick()
            Base027.Pausa()
            Assert.True(DialogResult.OK = f.DialogResult, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("W4C", f.z_Tipo)
            Assert.Equal("W34A", f.z_Tercero)
        End Using
    End Sub

    ' The purchase list's Lineas tab shows its own listings box and Informes menu instead of the headers'.
    <Fact>
    Public Sub ListaCompras_PestanaLineasConSusInformes()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbCLista")
            Assert.True(l IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Dim t = DirectCast(Base027.Ctl(l, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl)
            t.SelectedTabPageIndex = 1
            Base027.Pausa()
            Assert.True(DirectCast(Base027.Ctl(l, "CoListaLin"), Control).Visible)
            Assert.True(DirectCast(Base027.Ctl(l, "InformesLinMenuItem"), ToolStripMenuItem).Available)
            Assert.False(DirectCast(Base027.Ctl(l, "InformesMenuItem"), ToolStripMenuItem).Available)
            t.SelectedTabPageIndex = 0
            Base027.Pausa()
            Assert.False(DirectCast(Base027.Ctl(l, "CoListaLin"), Control).Visible)
            Assert.True(DirectCast(Base027.Ctl(l, "InformesMenuItem"), ToolStripMenuItem).Available)
        End Using
    End Sub

End Class

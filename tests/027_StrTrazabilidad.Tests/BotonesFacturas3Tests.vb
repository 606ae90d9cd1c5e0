''' <summary>
''' The invoice list (FFrasLista) and the invoice (FFra): their items clicked on a sales invoice
''' made from a closed delivery note; and a new sales invoice saved in the document window
''' (FDoc) that FMain's Nueva factura opens.
''' </summary>
Public Class BotonesFacturas3Tests

    ' The list's items on the selection write the agency, the Intrastat delivery code, a field
    ' named, the statistic codes and the accounts, and take the export mark off; the notes of the
    ' invoices and their comparison are shown; the list is copied; the StrGeneradorArchivos and
    ' text exports write their files; the credit risk is recalculated; invoice and receipt print;
    ' a number typed in "from" is also the "to"; Nueva opens an invoice that F4 saves; Cerrar closes.
    <Fact>
    Public Sub Lista_SeleccionExportacionesImpresionYNueva()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CLI3", Nothing, fra)
            Dim v = Function(c As String) b.Valor("SELECT " & c & " FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'")
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Sql("UPDATE TB_TERCEROS SET AGENCIA='AGX' WHERE COD_TERCERO='CLI3'")
            Elegir(b, "AGX")
            Todas(l) : Base027.Clic(Base027.Ctl(l, "AsignarAgenciaToolStripMenuItem"))
            Responder(b, "ZZ9")
            Todas(l) : Base027.Clic(Base027.Ctl(l, "IntrTipEntAMenuItem"))
            b.Dialogos.Acciones("XF_Inputbox") = Sub(x)
                                                     Responder(b, "RP7")
                                                     Responder(x, "REF_PEDIDO")
                                                 End Sub
            Todas(l) : Base027.Clic(Base027.Ctl(l, "CambiarValorDeCampoToolStripMenuItem"))
            Base027.Pausa()
            Assert.Equal("AGX|ZZ9|RP7", v("AGENCIA+'|'+INTRA_CODENTA+'|'+REF_PEDIDO"))
            b.Sql("UPDATE TB_CABFACT SET FECHA_EXP=GETDATE() WHERE COD_FACTURA='" & fra & "'")
            b.Sql("UPDATE ARTICULOS SET COD_EST1='E1', CUENTA_VENTAS='70000001' WHERE COD_ARTICULO='AFAC'")
            b.Sql("UPDATE TB_CENTROS SET NUM_CUENTA='43000001' WHERE COD_TERCERO='CLI3'")
            Parametros(b, {"ContabCuentaVentas", "70000000"}, {"FraVComprobarRiesgo", "1"})
            For Each n In {"QuitarMarcasDeExportadasToolStripMenuItem", "ReasignarCodigosEstadisticosMenuItem", "SeleccionAsignarCuentas"}
                Todas(l) : Base027.Clic(Base027.Ctl(l, n))
            Next
            Assert.Equal("|43000001", v("'|'+ISNULL(CAST(FECHA_EXP AS VARCHAR),'')+CUENTA_CONT"))
            Assert.Equal("E1|70000001", b.Valor("SELECT MAX(COD_EST1)+'|'+MAX(CUENTA_CONT) FROM TB_LINFACT WHERE COD_FACTURA='" & fra & "'"))
            ' The rows each list window shows.
            Dim filas = Function(item As String)
                            Dim n = -1
                            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                                  n = DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Count
                                                                  g.Close()
                                                              End Sub
                            Todas(l) : Base027.Clic(Base027.Ctl(l, item))
                            Return n
                        End Function
            Assert.Equal({1, 1, 0}, {filas("VerAlbaranesMenuItem"), filas("ComparativoAlbFraMenuItem"), filas("DiferenciasAlbFraMenuItem")})
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(l, "CopiarListadoCompletoToolStripMenuItem"))
            Assert.Contains(fra, Clipboard.GetText())
            ' A StrGeneradorArchivos template and a text format (type FV) on the invoices listed.
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath, "FrasLista-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(dir)
            For Each t In {"ZE_EXPORT_CAB", "ZE_EXPORT_SECC", "ZE_EXPORT_OBJ"}
                b.Sql("DELETE FROM " & t & " WHERE CODIGO='FVX'")
            Next
            b.Sql("INSERT INTO ZE_EXPORT_CAB (CODIGO, NOMBRE, ARCHIVO, REEMPLAZAR) VALUES ('FVX', 'FVX', '" & dir & "/fvx.txt', '1')")
            b.Sql("INSERT INTO ZE_EXPORT_SECC (CODIGO, SECCION, ORDEN, NOMBRE, TIPO, SALTO_LINEA, CAMPOS1, TABLAS, ORDENACION, TIPO_DATOS) VALUES ('FVX', 1, 1, 'S1', 'N', '1', '*', 'TB_CABFACT', 'COD_FACTURA', 'L')")
            b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('FVX', 1, 1, 1, 'C', 'COD_FACTURA')")
            Responder(b, "FVX")
            Base027.Clic(Base027.Ctl(l, "ExportarStrGeneradorArchivosMenuItem"))
            Assert.Equal(fra, IO.File.ReadAllText(IO.Path.Combine(dir, "fvx.txt")).Trim)
            b.Sql("DELETE FROM TB_ARCHIVOS_EXP WHERE CODIGO='TXF'")
            b.Sql("INSERT INTO TB_ARCHIVOS_EXP (CODIGO, ARCHIVO_DESTINO, Nombre, Tipo, CAMPOS1, tablas, CAMPOS_INDICE, SEP_CAMPOS, SEP_DECIMAL) VALUES ('TXF', '" & dir & "/txf.txt', 'Texto', 'FV', 'TOTAL_DIV', 'TB_CABFACT', 'COD_FACTURA', ';', '.')")
            Elegir(b, "TXF")
            Base027.Clic(Base027.Ctl(l, "ExportarArchivoTextoMenu"))
            Assert.Equal("6.05;", IO.File.ReadAllText(IO.Path.Combine(dir, "txf.txt")).Trim)
            IO.Directory.Delete(dir, True)
            ' The customer's credit takes what its invoices leave pending.
            b.Sql("DELETE FROM TB_CREDITOS WHERE COD_TERCERO='CLI3'")
            b.Sql("INSERT INTO TB_CREDITOS (COD_TERCERO, Empresa) VALUES ('CLI3', 'EMP1')")
            Base027.Clic(Base027.Ctl(l, "RecalcularRiestgoToolStripMenuItem"))
            Assert.Equal("6.05", b.Valor("SELECT PTE_RECIBIR FROM TB_CREDITOS WHERE COD_TERCERO='CLI3'"))
            Parametros(b, {"ContabCuentaVentas", Nothing}, {"FraVComprobarRiesgo", Nothing})
            ' The invoices of the selection (made definitive) and the receipt of the one in focus.
            Informe(b, "RECV", "TB_CABFACT", "COD_FACTURA")
            Parametros(b, {"FraVCodImpresion", "RECV"}, {"FraVCodImprRecibo", "RECV"})
            Dim antes = Base027.Trabajos()
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ImprimirFacturasToolStripMenuItem"))
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "ImprimirReciboMenu"))
            Esperar(antes + 2)
            Assert.Equal(antes + 2, Base027.Trabajos())
            Assert.Equal("D", v("ESTADO"))
            Escribir(l, "TNumero_0", "5")
            Salir(Ctrl(l, "TNumero_0"))
            Assert.Equal("5", Texto(l, "TNumero_1"))
            Base027.Clic(Base027.Ctl(l, "TSB_Nueva"))
            Dim f = DirectCast(Base027.Abierto("FFra"), StrTrazabilidad.FFra)
            Assert.Equal("", f.CodFra)
            Escribir(f, "TTercero", "CLI3")
            Salir(Ctrl(f, "TTercero"))
            Escribir(f, "TSerie", "MM")
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            Assert.Equal("CLI3", b.Valor("SELECT COD_TERCERO FROM TB_CABFACT WHERE COD_FACTURA='" & f.CodFra & "'"))
            Base027.Clic(Base027.Ctl(l, "TSB_Cerrar"))
            Assert.True(l.IsDisposed)
            Parametros(b, {"FraVCodImpresion", Nothing}, {"FraVCodImprRecibo", Nothing})
        End Using
    End Sub

    ' The invoice's F4 Nuevo saves a line through FFraLinea and F6 Borrar deletes it, each
    ' recalculating the total; Pie hides the foot; Editar resumen / detalle show their rows;
    ' Cancelar closes. On a new invoice the third party's "..." picks it and shows its name.
    <Fact>
    Public Sub Factura_NuevaLineaBorrarPieYTercero()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CFR3", Nothing, fra)
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            Dim lineas = Function() b.Valor("SELECT CAST(COUNT(*) AS VARCHAR)+'|'+CAST(MAX(C.TOTAL_DIV) AS VARCHAR) FROM TB_LINFACT L JOIN TB_CABFACT C ON C.COD_FACTURA=L.COD_FACTURA WHERE C.COD_FACTURA='" & fra & "'")
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            ' 2 units of AFAC at 4 (priced per unit) and 21 % VAT: 9.68 more.
            b.Dialogos.Acciones("FFraLinea") = Sub(x)
                                                   Escribir(x, "TCodArt", "AFAC")
                                                   Salir(Ctrl(x, "TCodArt"))
                                                   Escribir(x, "TUd1", "2") : Escribir(x, "TUd2", "3") : Escribir(x, "TPrecio", "4")
                                                   Base027.Clic(Base027.Ctl(x, "BGrabar"))
                                                   x.Close()
                                               End Sub
            Base027.Clic(Base027.Ctl(f, "BNuevaLinea"))
            Assert.Equal("3|15.73", lineas())
            DirectCast(Base027.Ctl(f, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPage = DirectCast(Base027.Ctl(f, "XtraTabPageLineas"), DevExpress.XtraTab.XtraTabPage)
            Base027.Pausa()
            DirectCast(Base027.Ctl(f, "LvLineas"), ListView).Items.Cast(Of ListViewItem).First(Function(i) i.Text = "3").Selected = True
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "BBorrarLinea"))
            Assert.Equal("2|6.05", lineas())
            Base027.Clic(Base027.Ctl(f, "BPie"))
            Assert.False(Ctrl(f, "TabControlPie").Visible)
            Dim vistas As New List(Of String)
            For Each item In {"EditarResumenToolStripMenuItem", "EditarDetalleToolStripMenuItem"}
                b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                      vistas.Add(g.Text & ":" & DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Count)
                                                      g.Close()
                                                  End Sub
                Base027.Clic(Base027.Ctl(f, item))
            Next
            Assert.Equal({"Resumen de la factura " & fra & ":1", "Detalle de la factura " & fra & ":0"}, vistas)
            Base027.Clic(Base027.Ctl(f, "BCancelar"))
            Assert.True(f.IsDisposed)
            Dim n = b.Mostrar(New StrTrazabilidad.FFra With {.EsCompra = False, .CodFra = ""})
            ElegirEnLista(b, "CFR3")
            Base027.Clic(Base027.Ctl(n, "BTercero"))
            Base027.Pausa()
            Assert.Equal("CFR3|Cliente CFR3", Texto(n, "TTercero") & "|" & Texto(n, "LTercero"))
        End Using
    End Sub

    ' Exportar facturas with FraVCodExport a transfer code (no "+", "-" or "*") runs that transfer
    ' (FTraspasos) with the invoice as ~V1~: its lines copy the invoice's header fields into EMP2's
    ' TB_CABFACT, and the invoice is marked exported.
    <Fact>
    Public Sub Lista_ExportarFacturasPorTraspaso()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "HL1", Nothing, fra)
            b.Empresa2()
            Dim db = b.ST.Core.dbE
            b.Sql("DELETE FROM TB_TRASPASOS WHERE CODIGO='HLT'")
            b.Sql("DELETE FROM TB_TRASPASO_LIN WHERE CODIGO='HLT'")
            db.NuevoRegistro("TB_TRASPASOS", {"CODIGO", "VARIABLE1"}, {"HLT", "Factura"})
            ' The query is split over SQL1..SQL3; the later lines keep its query and table.
            db.NuevoRegistro("TB_TRASPASO_LIN", {"CODIGO", "LINEA", "SQL1", "SQL2", "SQL3", "CAMPO_ORIGEN", "TABLA_DESTINO", "CAMPO_DESTINO"},
                             {"HLT", 1, "SELECT COD_FACTURA,COD_TERCERO,TOTAL_DIV ", "FROM TB_CABFACT ", "WHERE COD_FACTURA='~V1~'", "COD_FACTURA", "Empresa2..TB_CABFACT", "COD_FACTURA"})
            db.NuevoRegistro("TB_TRASPASO_LIN", {"CODIGO", "LINEA", "CAMPO_ORIGEN", "CAMPO_DESTINO"}, {"HLT", 2, "COD_TERCERO", "COD_TERCERO"})
            db.NuevoRegistro("TB_TRASPASO_LIN", {"CODIGO", "LINEA", "CAMPO_ORIGEN", "CAMPO_DESTINO"}, {"HLT", 3, "TOTAL_DIV", "TOTAL_DIV"})
            Parametros(b, {"FraVCodExport", "HLT"})
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ExportarFacturasMenuItem"))
            Parametros(b, {"FraVCodExport", Nothing})
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Assert.Equal(fra & "|HL1|6.05", SL.__DB.__A_Texto(e2.DimeValorCampo("SELECT COD_FACTURA+'|'+COD_TERCERO+'|'+CAST(TOTAL_DIV AS VARCHAR) FROM TB_CABFACT")))
            e2.Conexion.Close()
            Assert.NotEqual("", b.Valor("SELECT FECHA_EXP FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            b.Empresa2(False)
        End Using
    End Sub

    ' Exportar facturas with FraVCodExport "-1" (A3's company 1): the invoice, its text line and 10 kg
    ' at 6 priced by weight, reaches A3 as an invoice of the customer of 60 + 10 % (the article's VAT
    ' in A3) with the text line as its concept alone, and its effect of 66 to collect; it is marked exported.
    ' Exported again, it is told and A3 gets nothing; once its mark is taken off it goes again.
    <Fact>
    Public Sub Lista_ExportarFacturasAA3ERP()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "W49", Nothing, fra)
            Dim a3 = Respuestas.A3(b)
            a3.EjecutarSql("INSERT INTO ARTICULO (CODART, DESCART, TIPIVA) VALUES ('AFAC', 'Lomo', 'RED10')", False)
            b.Sql("UPDATE TB_LINFACT SET TIPO_PR=0, PRECIO_DIVISA=6 WHERE CODIGO='AFAC' AND COD_FACTURA='" & fra & "'")
            Dim texto = b.Valor("SELECT CONCEPTO FROM TB_LINFACT WHERE CODIGO='LF' AND COD_FACTURA='" & fra & "'")
            Assert.NotEqual("", texto)
            ' A company A3 lacks: it says so, and the invoice stays unexported.
            Parametros(b, {"FraVCodExport", "-9"})
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ExportarFacturasMenuItem"))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("No existe la empresa 9"))
            Assert.Equal("", b.Valor("SELECT FECHA_EXP FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Parametros(b, {"FraVCodExport", "-1"})
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ExportarFacturasMenuItem"))
            Parametros(b, {"FraVCodExport", Nothing})
            Dim log = Application.OpenForms.OfType(Of SW.FListaMensajes).Last
            Assert.Contains("Exportada " & fra, log.TextoLineas)
            log.Close()
            Dim v = Function(s As String) SL.__DB.__A_Texto(a3.DimeValorCampo(s))
            Assert.Equal("W49|" & fra & "|60|6|66", v("SELECT CODCLI+'|'+REFERENCIA+'|'+CAST(CAST(BASE AS INT) AS VARCHAR)+'|'+CAST(CAST(TOTIVA AS INT) AS VARCHAR)+'|'+CAST(CAST(TOTDOC AS INT) AS VARCHAR) FROM CABEFACV"))
            Dim lineas = a3.DataTable("SELECT CODART, DESCLIN, UNIDADES, PRECIO FROM LINEFACT ORDER BY NUMLINFAC").Rows.Cast(Of DataRow)
            Assert.Equal({"|" & texto, "AFAC|Lomo|10|6"}, lineas.Select(Function(r) r(0).ToString & "|" & r(1).ToString & If(r(0).ToString = "", "", "|" & Val(r(2)) & "|" & Val(r(3)))))
            Assert.Equal("C|W49|66", v("SELECT COBPAG+'|'+CODTERCERO+'|'+CAST(CAST(IMPORTE AS INT) AS VARCHAR) FROM CARTERA"))
            Assert.NotEqual("", b.Valor("SELECT FECHA_EXP FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            ' Exported, it is told and not sent again; with its mark taken off it is sent again.
            Dim enA3 = Function() v("SELECT CAST(COUNT(*) AS VARCHAR)+'|'+CAST((SELECT COUNT(*) FROM CARTERA) AS VARCHAR) FROM CABEFACV")
            Parametros(b, {"FraVCodExport", "-1"})
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ExportarFacturasMenuItem"))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("La factura fue exportada por"))
            Assert.Equal("1|1", enA3())
            b.Dialogos.Respuesta = DialogResult.Yes
            Todas(l) : Base027.Clic(Base027.Ctl(l, "QuitarMarcasDeExportadasToolStripMenuItem"))
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ExportarFacturasMenuItem"))
            Parametros(b, {"FraVCodExport", Nothing})
            Assert.Equal("2|2", enA3())
            a3.Conexion.Close()
        End Using
    End Sub

    ' Ventas › Facturas › Nueva factura opens the new document's window (FDoc) as a sales invoice:
    ' customer HP1 and one line of article HPA (2 units at 10 per unit, VAT G), saved with F3, make
    ' a numbered invoice of the customer's series with its line and totals (24.20 with VAT), which
    ' the window shows once saved.
    <Fact>
    Public Sub NuevaFactura_FDocGrabaLaFacturaDeVenta()
        Using b As New Base027
            If b.Valor("SELECT COUNT(*) FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'") = "0" Then b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
            If b.Valor("SELECT COUNT(*) FROM D_Tipos_Iva WHERE TipIva='G'") = "0" Then b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='FPV' AND SERIE='MM'") = "0" Then b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('FPV', 'EMP1', '01', '9999', 'MM', 0)")
            For Each t In {"TB_LINFACT", "TB_RESFACT"}
                b.Sql("DELETE FROM " & t & " WHERE COD_FACTURA IN (SELECT COD_FACTURA FROM TB_CABFACT WHERE COD_TERCERO='HP1')")
            Next
            b.Sql("DELETE FROM TB_CABFACT WHERE COD_TERCERO='HP1'")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='HP1'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='HP1'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, REGIVAVENTA, SERIE_FRAV) VALUES ('HP1', 'Cliente HP1', 'C', 'A', 'VNAC', 'MM')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('HP1', '0', 'C', 'Central')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='HPA'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TipoIvaCompra, TIPO_PRECIO) VALUES ('HPA', 'Lomo HP', 'G', 'G', 1)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim codigo = "", titulo = "", total = ""
            b.Dialogos.Acciones("FDoc") = Sub(f)
                                              titulo = f.Text
                                              DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = "HP1"
                                              DirectCast(Base027.Ctl(f, "TCentro"), Control).Text = "0"
                                              Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
                                              Dim i = g.Rows.Add()
                                              g.Rows(i).Cells(3).Value = "HPA" : g.Rows(i).Cells(8).Value = 2 : g.Rows(i).Cells(10).Value = 12
                                              g.Rows(i).Cells(11).Value = 1 : g.Rows(i).Cells(14).Value = 10
                                              Base027.Llamar(f, "FDoc_KeyDown", f, New KeyEventArgs(Keys.F3))
                                              codigo = Texto(f, "LId")
                                              total = Texto(f, "LTotalEurCab") & If(DirectCast(Base027.Ctl(f, "TSL_InfoError"), ToolStripItem).Visible, " ERROR", "")
                                              f.Close()
                                          End Sub
            Base027.Clic(Base027.Ctl(m, "VentasFraNuevo"))
            Base027.Pausa()
            Assert.Equal("Factura a cliente", titulo)
            Assert.StartsWith("EMP1~01~" & Today.Year & "~MM~", codigo)
            Assert.Equal(Format(24.2, "0.00") & " €", total)
            Assert.Equal(codigo & "|HP1|MM|20|4.2|24.2", b.Valor("SELECT COD_FACTURA+'|'+COD_TERCERO+'|'+SERIE+'|'+CAST(BASE_DIV AS VARCHAR)+'|'+CAST(IVA_DIV AS VARCHAR)+'|'+CAST(TOTAL_DIV AS VARCHAR) FROM TB_CABFACT WHERE COD_TERCERO='HP1'"))
            Assert.Equal("1|HPA|Lomo HP|2|12|10|20|21", b.Valor("SELECT CAST(NUM_LINEA AS VARCHAR)+'|'+CODIGO+'|'+CONCEPTO+'|'+CAST(UD AS VARCHAR)+'|'+CAST(KG AS VARCHAR)+'|'+CAST(PRECIO_DIVISA AS VARCHAR)+'|'+CAST(BASE_EUR AS VARCHAR)+'|'+CAST(P_IVA AS VARCHAR) FROM TB_LINFACT WHERE COD_FACTURA='" & codigo & "'"))
        End Using
    End Sub

End Class

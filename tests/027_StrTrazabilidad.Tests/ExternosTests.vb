Imports System.IO

''' <summary>
''' The outside systems of 027 through the paths its INICIAR options take: EDI (Edicom ORDERS and
''' RECADV files in the folder the parameters name), SGI (its database on the SQL Server stand-in),
''' and the rules and error paths those imports rest on. Files are written in the fixed-position
''' layout the importers read.
''' </summary>
Public Class ExternosTests

    Private Shared ReadOnly Carpeta As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EDI")

    ' A fixed-position record: each (1-based position, text) placed over spaces.
    Private Shared Function Registro(largo As Integer, ParamArray campos() As Object) As String
        Dim c = New String(" "c, largo).ToCharArray
        For i = 0 To campos.Length - 1 Step 2
            Dim t = CStr(campos(i + 1))
            t.CopyTo(0, c, CInt(campos(i)) - 1, t.Length)
        Next
        Return New String(c)
    End Function

    ' Customer CE1 (buyer EAN 8400000000017, tariff none), articles ED1 (EAN 8410000000019) and
    ' ED002, the company's own EAN on its delegation, and the EDI files' parameters.
    Private Shared Sub DatosEdi(b As Base027)
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='CLE'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('CLE', 'Clientes EDI', 'C', 'A')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CE1'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, EDI_EANCOMPRADOR) VALUES ('CE1', 'Cliente EDI', 'CLE', 'A', '8400000000017')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('ED1','ED002')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, COD_EAN, CH_VENTAS, TIPO_PRECIO) VALUES ('ED1', 'Lomo EDI', '8410000000019', 1, 0)")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_VENTAS, TIPO_PRECIO) VALUES ('ED002', 'Paleta EDI', 1, 0)")
        b.Sql("UPDATE TB_DELEGACIONES SET EAN='8400000000994' WHERE Empresa='EMP1' AND Delegacion='01'")
        Dim docs = b.ST.Core.Empresa.Docs
        b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CE1')")
        b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CE1'")
        If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        Directory.CreateDirectory(Carpeta)
        Parametros(b, {"EdiCom_PedArchCabec", Path.Combine(Carpeta, "ORDERS_CAB.TXT")}, {"EdiCom_PedArchLin", Path.Combine(Carpeta, "ORDERS_LIN.TXT")},
                   {"EdiPedVPrecioArchivo", "1"})
    End Sub

    ' An ORDERS header (number, type, reference, dates yyyyMMdd, buyer and delivery EANs, supplier
    ' EAN) and its lines (number, line, article EAN or our reference, quantity, unit, price x1000).
    Private Shared Sub Orders(numero As String, tipo As String, eanCliente As String)
        File.WriteAllText(Path.Combine(Carpeta, "ORDERS_CAB.TXT"),
                          Registro(400, 1, numero.PadLeft(8), 9, tipo, 15, "REF-" & numero, 30, "20261212", 42, "20261212",
                                   147, eanCliente, 164, eanCliente, 249, "8400000000994") & vbCrLf)
        File.WriteAllText(Path.Combine(Carpeta, "ORDERS_LIN.TXT"),
                          Registro(410, 1, numero.PadLeft(8), 9, "00001", 14, "8410000000019", 257, "12.5", 272, "KGM", 354, "00007500") & vbCrLf &
                          Registro(410, 1, numero.PadLeft(8), 9, "00002", 82, "ED002", 257, "3.0", 272, "PCE", 354, "00004200") & vbCrLf)
    End Sub

    ' INICIAR:PEDV:EDI's path: the order in the ORDERS files becomes a sales order of the customer
    ' whose buyer EAN it names, one line per file line at the file's prices, and the files are
    ' renamed as done.
    <Fact>
    Public Sub PedidosEdi_ImportaElPedidoDeLosArchivos()
        Using b As New Base027
            DatosEdi(b)
            Orders("4711", "220", "8400000000017")
            Assert.True(StrTrazabilidad.StrT.Doc.Edi.ImportarPedidosEdi(True), String.Join(" / ", b.Dialogos.Vistos))
            Dim docs = b.ST.Core.Empresa.Docs
            Dim cod = "0004711" & Format(Now, "ddMMyy") & "00"
            Assert.Equal("CE1", b.Valor("SELECT COD_TERCERO FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
            Assert.Equal("REF-4711", b.Valor("SELECT REF_PED_CLIENTE FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
            Dim t = b.ST.Core.dbE.DataTable("SELECT COD_ARTICULO, UDS, PESO, PRECIO FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "' ORDER BY COD_ARTICULO")
            Assert.Equal({"ED002", "ED1"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
            Assert.Equal(3.0, CDbl(t.Rows(0)("UDS")), 3)
            Assert.Equal(12.5, CDbl(t.Rows(1)("PESO")), 3)
            Assert.Equal(4.2, CDbl(t.Rows(0)("PRECIO")), 3)
            Assert.Equal(7.5, CDbl(t.Rows(1)("PRECIO")), 3)
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_ALBV_CAB_BUZON"))
            Assert.False(File.Exists(Path.Combine(Carpeta, "ORDERS_CAB.TXT")))
            Assert.Equal(2, Directory.GetFiles(Carpeta, "ORDERS_*.TXT*.txt").Length)
        End Using
    End Sub

    ' A line with no price after a priced line: it takes the price of its item's lookup (none
    ' without a tariff), not the price of the line before.
    <Fact>
    Public Sub PedidosEdi_LineaSinPrecio_NoTomaElDeLaLineaAnterior()
        Using b As New Base027
            DatosEdi(b)
            Orders("4713", "220", "8400000000017")
            File.WriteAllText(Path.Combine(Carpeta, "ORDERS_LIN.TXT"),
                              Registro(410, 1, "4713".PadLeft(8), 9, "00001", 14, "8410000000019", 257, "12.5", 272, "KGM", 354, "00007500") & vbCrLf &
                              Registro(410, 1, "4713".PadLeft(8), 9, "00002", 82, "ED002", 257, "3.0", 272, "PCE") & vbCrLf)
            Assert.True(StrTrazabilidad.StrT.Doc.Edi.ImportarPedidosEdi(True), String.Join(" / ", b.Dialogos.Vistos))
            Dim docs = b.ST.Core.Empresa.Docs
            Dim cod = "0004713" & Format(Now, "ddMMyy") & "00"
            Assert.Equal(7.5, CDbl(b.Valor("SELECT PRECIO FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "' AND COD_ARTICULO='ED1'")), 3)
            Assert.Equal(0.0, CDbl(b.Valor("SELECT PRECIO FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "' AND COD_ARTICULO='ED002'")), 3)
        End Using
    End Sub

    ' A buyer EAN that no customer has: the run is cancelled, no order is made, the mailbox is
    ' emptied and the files go back under their names for the next run.
    <Fact>
    Public Sub PedidosEdi_ClienteDesconocido_NoImportaYDejaLosArchivos()
        Using b As New Base027
            DatosEdi(b)
            Orders("4712", "220", "8400000009999")
            Assert.False(StrTrazabilidad.StrT.Doc.Edi.ImportarPedidosEdi(True))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE REF_PED_CLIENTE='REF-4712'"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_ALBV_CAB_BUZON"))
            Assert.True(File.Exists(Path.Combine(Carpeta, "ORDERS_CAB.TXT")))
            Assert.True(File.Exists(Path.Combine(Carpeta, "ORDERS_LIN.TXT")))
        End Using
    End Sub

    ' The mailbox holds order BZ-0001 of CE1 with a line of ED1 and one of an article that does
    ' not exist: the order and its good line are saved, and importing the mailbox again saves
    ' them no second time.
    <Fact>
    Public Sub Buzon_ConUnaLineaQueFalla_LoGrabadoNoSeGrabaOtraVez()
        Using b As New Base027
            DatosEdi(b)
            StrTrazabilidad.StrT.Doc.Buzon.Vaciar()
            b.Sql("INSERT INTO TB_ALBV_CAB_BUZON (COD_PEDIDO, FECHA_PEDIDO, FECHA_ENTREGA, REF_PEDIDO, DIVISA, COD_TERCERO, COD_CENTRO, TIPO_TERCERO, PORC_DTO1, DELEGACION) VALUES ('BZ-0001', '2026-12-12', '2026-12-12', 'REF-BZ', 'EUR', 'CE1', '', 'CLE', 0, '01')")
            b.Sql("INSERT INTO TB_ALBV_LIN_BUZON (LINEA, COD_PEDIDO, COD_ARTICULO, CONCEPTO, DESCRIPCION, UD, KG, PRECIO, PORC_DTO_LIN) VALUES (1, 'BZ-0001', 'ED1', '', '', '0', 12.5, 7.5, 0), (2, 'BZ-0001', 'W93X', '', '', '0', 3, 4.2, 0)")
            Dim lista As New SW.FListaMensajes
            StrTrazabilidad.StrT.Doc.Buzon.ImportarPedidos(lista)
            StrTrazabilidad.StrT.Doc.Buzon.ImportarPedidos(lista)
            Dim docs = b.ST.Core.Empresa.Docs
            Assert.Equal("CE1", b.Valor("SELECT COD_TERCERO FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='BZ-0001'"))
            Assert.Equal("ED1", b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO) FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='BZ-0001'"))
        End Using
    End Sub

    ' A RECADV (receipt advice) of delivery note ALB-RC1: header (type 352), one package and the
    ' line of article EAN 8410000000019 ordered 12, accepted 10.
    Private Shared Sub RecAdv(b As Base027, tipo As String)
        If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        Directory.CreateDirectory(Carpeta)
        b.Sql("DELETE FROM EDI_RecAdvCab")
        b.Sql("DELETE FROM EDI_RecAdvLin")
        Parametros(b, {"EdiCom_RecAdvCab", Path.Combine(Carpeta, "RECADV_CAB.TXT")}, {"EdiCom_RecAdvEmb", Path.Combine(Carpeta, "RECADV_EMB.TXT")},
                   {"EdiCom_RecAdvLin", Path.Combine(Carpeta, "RECADV_LIN.TXT")}, {"Edicom_RecAdvLogFile", Path.Combine(Carpeta, "..", "RecAdv.log")})
        File.WriteAllText(Path.Combine(Carpeta, "RECADV_CAB.TXT"),
                          Registro(560, 1, "7", 11, "RC-7", 46, tipo, 49, "9", 52, "202612121000", 64, "202612121000", 111, "77", 146, "4711",
                                   181, "8400000000017", 249, "8400000000994") & vbCrLf)
        File.WriteAllText(Path.Combine(Carpeta, "RECADV_EMB.TXT"), Registro(60, 1, "7", 11, "1", 21, "1", 45, "1") & vbCrLf)
        File.WriteAllText(Path.Combine(Carpeta, "RECADV_LIN.TXT"),
                          Registro(1330, 1, "7", 11, "1", 21, "1", 31, "8410000000019", 254, "Lomo EDI", 374, "77", 1144, "12", 1189, "10", 1258, "10") & vbCrLf)
    End Sub

    ' INICIAR:ALBV:EDI's path: the receipt advice's header and line are stored for matching with
    ' the delivery note, and the files are renamed as done.
    <Fact>
    Public Sub RecAdvEdi_ImportaLaConfirmacionDeRecepcion()
        Using b As New Base027
            RecAdv(b, "352")
            Assert.True(StrTrazabilidad.StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi(Nothing), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("77", b.Valor("SELECT NumAlbaran FROM EDI_RecAdvCab WHERE IdCabecera=7"))
            Assert.Equal("10", b.Valor("SELECT CantAceptada FROM EDI_RecAdvLin WHERE IdCabecera=7 AND Ean='8410000000019'"))
            Assert.Empty(Directory.GetFiles(Carpeta, "RECADV_???.TXT"))
        End Using
    End Sub

    ' A header of another type than 352 is refused: nothing stored, and its claimed files ("-")
    ' stop the next run until someone deals with them.
    <Fact>
    Public Sub RecAdvEdi_TipoQueNoEsRecadv_NoGrabaYBloqueaLaSiguiente()
        Using b As New Base027
            RecAdv(b, "351")
            Assert.False(StrTrazabilidad.StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi(Nothing))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM EDI_RecAdvCab"))
            Assert.True(File.Exists(Path.Combine(Carpeta, "RECADV_CAB.TXT-")))
            File.WriteAllText(Path.Combine(Carpeta, "RECADV_CAB.TXT"), File.ReadAllText(Path.Combine(Carpeta, "RECADV_CAB.TXT-")).Replace("351", "352"))
            Assert.False(StrTrazabilidad.StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi(Nothing))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM EDI_RecAdvCab"))
        End Using
    End Sub

    ' Casación de albaranes (STR) with receipt advices of notes A-1 (order P-1, 12,5 kg of CAS1, two
    ' observations) and A-2 imported by its button; the closed note A-1 of order P-1 has 12,5 kg.
    Private Shared Function CasacionImportada(b As Base027) As StrTrazabilidad.XF_AlbVCasacion
        If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        Directory.CreateDirectory(Carpeta)
        For Each t In {"EDI_RecAdvCab", "EDI_RecAdvLin", "EDI_RecAdvObs", "EDI_Casacion", "TB_ELEM_PEDIDO WHERE COD_PEDIDO='CAS1'", "TB_PEDIDOS WHERE COD_PEDIDO='CAS1'", "ARTICULOS WHERE COD_ARTICULO='CAS1'"}
            b.Sql("DELETE FROM " & t)
        Next
        b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE, EsEnvase) VALUES ('CAS1', 'Lomo', 0)")
        b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, SIGES_CDSERIE, SIGES_CDNUMERO, REF_PED_CLIENTE, EDI_ORDER, FECHA_CIERRE) VALUES ('CAS1', 'A', '1', 'P-1', 'P-1', '2026-12-12')")
        b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, KG_REAL, UD_REAL, TIPO_PRECIO) VALUES ('CAS1', 1, 'CAS1', 12.5, 2, '0')")
        Dim f = Path.Combine(Carpeta, "RECADV_")
        Parametros(b, {"EdiCom_RecAdvCab", f & "CAB.TXT"}, {"EdiCom_RecAdvEmb", f & "EMB.TXT"}, {"EdiCom_RecAdvLin", f & "LIN.TXT"}, {"EdiCom_RecAdvObs", f & "OBS.TXT"})
        File.WriteAllText(f & "CAB.TXT", Registro(560, 1, "11", 46, "352", 52, "202612121000", 64, "202612121000", 111, "A-1", 146, "P-1") & vbCrLf &
                                         Registro(560, 1, "12", 46, "352", 52, "202612121000", 64, "202612121000", 111, "A-2", 146, "P-2") & vbCrLf)
        File.WriteAllText(f & "EMB.TXT", Registro(60, 1, "11", 11, "1") & vbCrLf)
        File.WriteAllText(f & "LIN.TXT", Registro(1330, 1, "11", 11, "1", 21, "1", 31, "8410000000019", 103, "CAS1", 1189, "12500") & vbCrLf &
                                         Registro(1330, 1, "12", 11, "1", 21, "1", 31, "8410000000019", 103, "CAS1", 1189, "5000") & vbCrLf)
        File.WriteAllText(f & "OBS.TXT", Registro(370, 1, "11", 11, "1", 21, "Palet 1 con film roto") & vbCrLf & Registro(370, 1, "11", 11, "2", 21, "revisado & conforme") & vbCrLf)
        Dim c = b.Mostrar(New StrTrazabilidad.XF_AlbVCasacion(StrTrazabilidad.XF_AlbVCasacion.TiposCasacion.STR))
        DirectCast(Base027.Ctl(c, "BBI_ImportarRecAdv"), DevExpress.XtraBars.BarItem).PerformClick()
        Return c
    End Function

    ' Both receipts pending with their observations joined; the automatic match, with the list
    ' scrolled to its last column, pairs A-1 with the note of the same order and the same 12,5 kg (no
    ' tolerance set), so only A-2 stays pending (refilled without a fault) and
    ' the match is recorded.
    <Fact>
    Public Sub Casacion_AutomaticaCasaElRecadvConSuAlbaran()
        Using b As New Base027
            Dim c = CasacionImportada(b)
            Dim edi = DirectCast(Base027.Ctl(c, "_gridCabEdi"), DorraLor.XtraGridManager).GridV
            Dim pendientes = Function() Enumerable.Range(0, edi.RowCount).Select(Function(i) edi.GetDataRow(i)("NumAlbaran") & ":" & edi.GetDataRow(i)("Observaciones").ToString).ToArray
            Assert.Equal({"A-1:Palet 1 con film roto / revisado &amp; conforme / ", "A-2:"}, pendientes())
            Dim g = DirectCast(edi.GridControl, DevExpress.XtraGrid.GridControl).Controls.OfType(Of DataGridView).First
            GetType(DataGridView).GetMethod("ProcessDataGridViewKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New KeyEventArgs(Keys.End)}) ' scrolled to Observaciones
            Base027.Clic(Base027.Ctl(c, "BCasacionAutomatica"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
            Assert.Equal({"A-2:"}, pendientes())
            Assert.Equal(b.Valor("SELECT IdCasacion FROM EDI_Casacion"), b.Valor("SELECT IdCasacion FROM EDI_RecAdvCab WHERE NumAlbaran='A-1'"))
            Assert.Equal("-7", b.Valor("SELECT IdCasacion FROM TB_PEDIDOS WHERE COD_PEDIDO='CAS1'"))
        End Using
    End Sub

    ' Confirmar casación on the matched note (second tab) gives it the match's id, which is over
    ' 1000 as the confirmation tells it from a route order, and the Casados tab then shows the note
    ' under its match.
    <Fact>
    Public Sub Casacion_ConfirmarAsignaLaCasacionAlAlbaran()
        Using b As New Base027
            Dim c = CasacionImportada(b)
            Base027.Clic(Base027.Ctl(c, "BCasacionAutomatica"))
            Dim id = b.Valor("SELECT IdCasacion FROM EDI_Casacion")
            Assert.True(CInt(id) > 1000, id)
            Dim tabs = DirectCast(Base027.Ctl(c, "XtraTabC"), DevExpress.XtraTab.XtraTabControl)
            tabs.SelectedTabPageIndex = 1
            Dim temp = DirectCast(Base027.Ctl(c, "_gridCabCasadosTemp"), DorraLor.XtraGridManager).GridV
            temp.SelectRow(0)
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(c, "BConfirmarCasacion"))
            Assert.Equal(id, b.Valor("SELECT IdCasacion FROM TB_PEDIDOS WHERE COD_PEDIDO='CAS1'"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Error"))
            tabs.SelectedTabPageIndex = 2
            DirectCast(Base027.Ctl(c, "_gridCasacion"), DorraLor.XtraGridManager).GridV.SelectRow(0)
            Dim casados = DirectCast(Base027.Ctl(c, "_gridCabSgiCasados"), DorraLor.XtraGridManager).GridV
            Assert.Equal("CAS1", casados.GetDataRow(0)("Cod_Pedido").ToString)
        End Using
    End Sub

    ' SGI's database (stubs/SGI) made afresh, and the company's StrSincro template SGI1 that the
    ' parameter AlbVSincroSGI names: each order (alias C, as the export's condition names it) into
    ' SGI's PEDIDOS_STR, the order marked FechaSincroSGI once inserted.
    Private Shared Sub DatosSgi(b As Base027)
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "SGI"))
        Base027.Crear(stubs, "SGI", "SGI.sql")
        Dim db = b.ST.Core.dbE
        Assert.True(StrSincro.ClSincro.ComprobarEstructura(db))
        For Each t In {"ZS_SINCRO_CAB", "ZS_SINCRO_SECC", "ZS_SINCRO_OBJ"}
            b.Sql("DELETE FROM " & t & " WHERE CODIGO='SGI1'")
        Next
        db.NuevoRegistro("ZS_SINCRO_CAB", {"CODIGO", "NOMBRE", "CONEX_TIPO", "DEST_TIPO", "DEST_CADENA", "COMPROBAR_EXISTE", "DUPL_REEMPLAZAR"},
                         {"SGI1", "Pedidos a SGI", 0, 1, "server=localhost;database=SGI", True, True})
        db.NuevoRegistro("ZS_SINCRO_SECC", {"CODIGO", "SECCION", "NOMBRE", "ORDEN", "TIPO", "CAMPOS1", "TABLAS", "TABLA_DESTINO", "TIPO_DATOS", "CAMPOS_CLAVE_OR", "CAMPOS_CLAVE_DS", "ACC_INSERTADO"},
                         {"SGI1", 1, "Pedidos", 1, "N", "C.COD_PEDIDO,C.COD_TERCERO,C.FECHA_ENTREGA,C.REF_PED_CLIENTE", "TB_PEDIDOS C", "PEDIDOS_STR", "L", "COD_PEDIDO", "COD_PEDIDO", "FechaSincroSGI={NOW_H}"})
        db.NuevoRegistro("ZS_SINCRO_OBJ", {"CODIGO", "SECCION", "OBJETO", "ORDEN", "CAMPO_ORIGEN", "TIPO"}, {"SGI1", 1, 1, 1, "*", "C"})
        b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='SGI-0001'")
        b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, FECHA_ENTREGA, REF_PED_CLIENTE) VALUES ('SGI-0001', '00909', '2026-12-16', 'ROSS-1')")
    End Sub

    ' INICIAR:PEDV:SGI_ROSS's export of an open order: the template copies it into SGI's database
    ' and marks it as sent, so the option's next run leaves it out.
    <Fact>
    Public Sub SgiRoss_ExportaElPedidoASgi()
        Using b As New Base027
            DatosSgi(b)
            Parametros(b, {"AlbVSincroSGI", "SGI1"}, {"AlbVSincroROSS", ""})
            Dim lista As New SW.FListaMensajes
            Assert.True(StrTrazabilidad.StrT.Doc.PedV.ExportarSgiRoss("SGI-0001", lista))
            Dim sgi As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=SGI", "SGI")
            Assert.Equal("ROSS-1", sgi.DimeValorCampo("SELECT REF_PED_CLIENTE FROM PEDIDOS_STR WHERE COD_PEDIDO='SGI-0001'").ToString)
            sgi.Conexion.Close()
            Assert.NotEqual("", b.Valor("SELECT FechaSincroSGI FROM TB_PEDIDOS WHERE COD_PEDIDO='SGI-0001'"))
        End Using
    End Sub

    ' With no template named for SGI or ROSS nothing is sent and the log says which is missing.
    <Fact>
    Public Sub SgiRoss_SinPlantilla_NoExporta()
        Using b As New Base027
            Parametros(b, {"AlbVSincroSGI", ""}, {"AlbVSincroROSS", ""})
            Dim lista As New SW.FListaMensajes
            Assert.False(StrTrazabilidad.StrT.Doc.PedV.ExportarSgiRoss("SGI-0001", lista))
            Assert.Contains("No se ha definido la plantilla", lista.TextoLineas)
        End Using
    End Sub

    ' The KJ host's database (stubs/KJ) with two weighings of line 12: one of product 501 (article
    ' KJ1) and one of a product no article has.
    Private Shared Function DatosKj(b As Base027) As SW.__DB
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "KJ"))
        Base027.Crear(stubs, "KJ", "KJ.sql")
        Dim kj As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=KJ", "KJ")
        kj.EjecutarSql("INSERT INTO t_Host_ExportProductionStatistics (ID, Resource, ProductID, ProductName, BatchName, Amount, ProductionDate) VALUES (1, '12', '501', 'LOMO KJ', 'L2026', 9.75, '2026-12-14')", False)
        kj.EjecutarSql("INSERT INTO t_Host_ExportProductionStatistics (ID, Resource, ProductID, ProductName, BatchName, Amount, ProductionDate) VALUES (2, '12', '999', 'DESCONOCIDO', 'L2026', 5, '2026-12-14')", False)
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='KJ1'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, KJ_ProductId, TIPO_PRECIO) VALUES ('KJ1', 'Lomo KJ', '501', 0)")
        b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_ARTICULO='KJ1'")
        Parametros(b, {"KJ_CadenaConexion", "server=localhost;database=KJ"}, {"KJ_Resource_PT", "12"})
        Return kj
    End Function

    ' The timer's task KJ_PT: the line's weighing of a known product becomes an element of its
    ' article and is marked taken in the host; one of an unknown product is told and left there.
    <Fact>
    Public Sub KjPesadas_ImportaLasDelArticuloYDejaLasDesconocidas()
        Using b As New Base027
            Dim kj = DatosKj(b)
            Dim info As New ListBox, n As Integer
            Assert.True(StrTrazabilidad.StrT.Datos.Almacen.KJ.ImportarPesadas("PT", info, n))
            Assert.Equal(1, n)
            ' 9.75 kg, lot by production date (year and Julian day: 14/12/2026 is 26348).
            Assert.Equal("9.75|26348", b.Valor("SELECT CAST(PESO_BRUTO AS varchar(20)) + '|' + Lote FROM ELEM_RECEPCION WHERE COD_ARTICULO='KJ1'"))
            Assert.Equal("I", kj.DimeValorCampo("SELECT SortGroup FROM t_Host_ExportProductionStatistics WHERE ID=1").ToString)
            Assert.Equal("", kj.DimeValorCampo("SELECT COALESCE(SortGroup,'') FROM t_Host_ExportProductionStatistics WHERE ID=2").ToString)
            Assert.Contains(info.Items.Cast(Of String), Function(l) l.Contains("ARTICULO INCORRECTO: PRODUCT ID=999"))
            kj.Conexion.Close()
        End Using
    End Sub

    ' The timer's task MECALUX_CEP on the SGA's result files (CEP*.txt in MecaluxRutaCEP: the
    ' element's 13-digit ID first, its result last, 0 = passed): the passed box stops being
    ' provisional and its file goes to MecaluxRutaOk; the failed one (in store) goes to location MEC_ERR and its
    ' file to MecaluxRutaKo.
    <Fact>
    Public Sub MecaluxCep_ElTemporizadorValidaLaCajaBuenaYApartaLaMala()
        Using b As New Base027
            Dim cep = Path.Combine(Carpeta, "CEP"), ok = Path.Combine(Carpeta, "OK"), ko = Path.Combine(Carpeta, "KO")
            If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
            For Each d In {cep, ok, ko}
                Directory.CreateDirectory(d)
            Next
            Parametros(b, {"MecaluxRutaCEP", cep}, {"MecaluxRutaOk", ok}, {"MecaluxRutaKo", ko})
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('8400000000701','8400000000702')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, PROVISIONAL, COD_UBICACION, Destino) VALUES ('8400000000701', 'ED1', 10, 1, 'EXP', 'Almacen')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, PROVISIONAL, COD_UBICACION, Destino) VALUES ('8400000000702', 'ED1', 11, 1, 'EXP', 'Almacen')")
            File.WriteAllText(Path.Combine(cep, "CEP0701.txt"), "8400000000701 SERE51000320100000003" & "0" & vbCr & vbLf)
            File.WriteAllText(Path.Combine(cep, "CEP0702.txt"), "8400000000702 SERE51000320100000003" & "5" & vbCr & vbLf)
            b.Sql("DELETE FROM TbTemporizadorTareas")
            b.Sql("INSERT INTO TbTemporizadorTareas (tarea,DESCRIPCION,Ciclos) VALUES ('MECALUX_CEP','Resultados Mecalux',1)")
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "TemporizadorToolStripMenuItem"))
            Dim tm = Base027.Abierto("FTemporizador")
            DirectCast(Base027.Ctl(tm, "RaIniciar"), RadioButton).Checked = True
            Base027.Llamar(tm, "Timer1_Tick", Nothing, EventArgs.Empty)
            DirectCast(Base027.Ctl(tm, "RaDetener"), RadioButton).Checked = True
            tm.Close()
            b.Sql("DELETE FROM TbTemporizadorTareas")
            Assert.Equal("0|EXP", b.Valor("SELECT CAST(PROVISIONAL AS varchar(5)) + '|' + COD_UBICACION FROM ELEM_RECEPCION WHERE ID='8400000000701'"))
            Assert.Equal("1|MEC_ERR", b.Valor("SELECT CAST(PROVISIONAL AS varchar(5)) + '|' + COD_UBICACION FROM ELEM_RECEPCION WHERE ID='8400000000702'"))
            Assert.True(File.Exists(Path.Combine(ok, "CEP0701.txt")))
            Assert.True(File.Exists(Path.Combine(ko, "CEP0702.txt")))
            Assert.Empty(Directory.GetFiles(cep))
        End Using
    End Sub

    ' The timer's IdContainer task: a container number given more than MinutosCaducidadIdC minutes
    ' ago is freed (IdContainer -1, the number kept in Contador); a newer one stays.
    <Fact>
    Public Sub IdContainer_ElTemporizadorLiberaLosCaducados()
        Using b As New Base027
            Parametros(b, {"MinutosCaducidadIdC", "60"})
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('8400000000711','8400000000712')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, IdContainer, FECHACREA) VALUES ('8400000000711', 'ED1', 71, " & b.ST.Core.dbE.SQL.A_Fecha(Now.AddHours(-3), True) & ")")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, IdContainer, FECHACREA) VALUES ('8400000000712', 'ED1', 72, " & b.ST.Core.dbE.SQL.A_Fecha(Now, True) & ")")
            b.Sql("DELETE FROM TbTemporizadorTareas")
            b.Sql("INSERT INTO TbTemporizadorTareas (tarea,DESCRIPCION,Ciclos) VALUES ('IdContainer','Caducar contenedores',1)")
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "TemporizadorToolStripMenuItem"))
            Dim tm = Base027.Abierto("FTemporizador")
            DirectCast(Base027.Ctl(tm, "RaIniciar"), RadioButton).Checked = True
            Base027.Llamar(tm, "Timer1_Tick", Nothing, EventArgs.Empty)
            DirectCast(Base027.Ctl(tm, "RaDetener"), RadioButton).Checked = True
            tm.Close()
            b.Sql("DELETE FROM TbTemporizadorTareas")
            Assert.Equal("-1|71", b.Valor("SELECT CAST(IdContainer AS varchar(5)) + '|' + CAST(Contador AS varchar(5)) FROM ELEM_RECEPCION WHERE ID='8400000000711'"))
            Assert.Equal("72", b.Valor("SELECT IdContainer FROM ELEM_RECEPCION WHERE ID='8400000000712'"))
        End Using
    End Sub

    ' The salesmen's database behind WS_STR (stubs/WsStr/str.sql): salesman V1 of EMP1 and his order
    ' PK1 for customer CE1 with two lines; the service's stand-in answers on the program's address.
    Private Shared Function DatosPocket(b As Base027, password As String) As Process
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "WsStr"))
        Base027.Crear(stubs, "str", "str.sql")
        Dim str As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=str", "str")
        str.EjecutarSql("INSERT INTO PocketTUsuarios (Empresa, Usuario, Password) VALUES ('EMP1', 'V1', 'clave')", False)
        str.EjecutarSql("INSERT INTO PocketTPedidos (EMPRESA, CODIGO, TIPO_CLIENTE, CLIENTE, CENTRO, OBSERVACION) VALUES ('EMP1', 'PK1', 'CLE', 'CE1', '', 'Visita')", False)
        str.EjecutarSql("INSERT INTO PocketTPedidosLin (EMPRESA, CODIGO, LINEA, UDS, KGS, COD_ART, PRECIO, FIJAR_PRECIO) VALUES ('EMP1', 'PK1', 1, 2, 12.5, 'ED1', 7.5, 1)", False)
        str.EjecutarSql("INSERT INTO PocketTPedidosLin (EMPRESA, CODIGO, LINEA, UDS, KGS, COD_ART, PRECIO, FIJAR_PRECIO) VALUES ('EMP1', 'PK1', 2, 3, 0, 'ED002', 4.2, 1)", False)
        str.Conexion.Close()
        DatosEdi(b)
        Parametros(b, {"PocketEmpresa", "EMP1"}, {"PocketUsuario", "V1"}, {"PocketPassword", password})
        Return Base027.StandIn("WsStr", "8091 """ & SqlServerStandIn.StandInConnection.DataFolder() & """")
    End Function

    Private Shared Function PedidoPocket(b As Base027) As String
        Dim docs = b.ST.Core.Empresa.Docs
        Return b.Valor("SELECT COUNT(*) FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CE1')")
    End Function

    ' The timer's task POCKET: the salesman's order is downloaded through the web service into a
    ' sales order with its lines, and marked sent on the server.
    <Fact>
    Public Sub Pocket_DescargaElPedidoDelVendedor()
        Using b As New Base027
            Dim ws = DatosPocket(b, "clave")
            Try
                Dim ok, ko As Integer
                Dim f As New LorvaRa.FPocketPc
                f.DescargarPedidos(ok, ko)
                Assert.True(ok = 1, String.Join(" / ", DirectCast(Base027.Ctl(f, "ListInfoPedidos"), ListBox).Items.Cast(Of String)) & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("2", PedidoPocket(b))
                Dim str As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=str", "str")
                Assert.True(str.Conectar)
                Assert.NotEqual("", str.DimeValorCampo("SELECT FECHA_ENVIO FROM PocketTPedidos WHERE CODIGO='PK1'").ToString)
                str.Conexion.Close()
            Finally
                Base027.Parar(ws)
            End Try
        End Using
    End Sub

    ' A wrong password for the salesman: nothing is downloaded.
    <Fact>
    Public Sub Pocket_ClaveIncorrecta_NoDescarga()
        Using b As New Base027
            Dim ws = DatosPocket(b, "otra")
            Try
                Dim ok, ko As Integer
                Assert.False(New LorvaRa.FPocketPc().DescargarPedidos(ok, ko))
                Assert.Equal("0", PedidoPocket(b))
            Finally
                Base027.Parar(ws)
            End Try
        End Using
    End Sub

    ' Enviar › Artículos y familias, those marked for the Pocket PC, sent together (not one by one):
    ' the families and the marked articles reach the salesmen's database and the window reports each
    ' table's count.
    <Fact>
    Public Sub Pocket_EnviaLasFamiliasYLosArticulosMarcados()
        Using b As New Base027
            Dim ws = DatosPocket(b, "clave")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W56P1','W56P2','W56P3')")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, TIPO_PRECIO, CH_POCKET_PC) VALUES ('W56P1', 'Lomo pocket', 'W56F', 0, 1), ('W56P2', 'Chorizo pocket', 'W56F', 1, 1), ('W56P3', 'Paleta', 'W56F', 0, 0)")
                b.Sql("DELETE FROM TB_FAMILIAS WHERE Codigo='W56F'")
                b.Sql("INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('W56F', 'Cerdo')")
                Dim str As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=str", "str")
                Assert.True(str.Conectar)
                Dim f = b.Mostrar(New LorvaRa.FPocketPc)
                DirectCast(Base027.Ctl(f, "RaArtMarcados"), RadioButton).Checked = True
                Base027.Clic(Base027.Ctl(f, "BArtEnviar"))
                Assert.Equal("W56P1|Lomo pocket|W56F|0,W56P2|Chorizo pocket|W56F|1", str.DimeValorCampo("SELECT GROUP_CONCAT(A) FROM (SELECT CODIGO + '|' + NOMBRE + '|' + FAMILIA + '|' + CAST(TIPO_PRECIO AS varchar(5)) AS A FROM PocketTArticulos WHERE CODIGO LIKE 'W56%' ORDER BY CODIGO)").ToString)
                Assert.Equal("Cerdo", str.DimeValorCampo("SELECT NOMBRE FROM PocketTFamilias WHERE EMPRESA='EMP1' AND CODIGO='W56F'").ToString)
                Dim articulos = CInt(str.DimeValorCampo("SELECT COUNT(*) FROM PocketTArticulos"))
                str.Conexion.Close()
                Dim info = DirectCast(Base027.Ctl(f, "LInfoTraspaso"), Label).Text
                Assert.True(info.Contains("PocketTArticulos  Borradas:0    Insertados:" & articulos), info & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Base027.Parar(ws)
            End Try
        End Using
    End Sub

End Class

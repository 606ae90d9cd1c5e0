' Tests the buttons of the third party's card and its centre's card, plus the list's tariff
' printing. Each test seeds W3-prefixed codes with `Datos`, opens a form with `b.Mostrar` and
' clicks controls with `Base027.Clic`. Windows that open are answered through
' `b.Dialogos.Acciones` handlers keyed by form name, and yes/no questions through `Respuesta`.
' `Pulsar` wraps the "..." pattern: prime both kinds of selection window with a code, click,
' pause, then remove the handlers. Results are checked first in the boxes' text and then, after
' `BAceptar`, in the saved row read with `b.Valor`. `CorreoYWeb` is shared by both cards.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The buttons of the third party's card (FTercero) and of its centre's card (FTercerosCentro)
''' that nothing handled: the "..." that pick a code into the box beside them (saved with
''' Aceptar), the card's centres list and its buttons, and the windows the card opens for the third
''' party (payment addresses, slaughter data, the NIF check, a new e-mail, the notes).
''' </summary>
Public Class BotonesTercerosTests

    ' Third party W33A, a customer type, an agent, a sales tariff, a payment form, an invoicing
    ' type, a route, an agency (of another third party), a quality sheet, a country and a report.
    Private Shared Sub Datos(b As Base027)
        ' Other tests' third parties that the list's filter "W33" would also show go too.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO LIKE '%W33%' OR NOMBRE LIKE '%W33%'")
        ' W33A's agency value is the name "Transportes W33", which the card's `BAgencia` picks.
        ' W33B exists for the list's print test, where the filter "W33" must find exactly two
        ' parties.
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION,NIF,AGENCIA) VALUES ('W33A','Carnes W33A','A','B0000000','Transportes W33'),('W33B','Otro W33B','A','',NULL)")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='W33A'")
        b.Sql("INSERT INTO TB_CENTROS (COD_TIPO,COD_TERCERO,COD_CENTRO,NOMBRE) VALUES ('W3C','W33A','01','Norte'),('W3C','W33A','02','Sur')")
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO IN ('W3C','W3P')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('W3C','Clientes W3','C'),('W3P','Proveedores W3','P')")
        b.Sql("DELETE FROM PERSONAL WHERE COD_PERSONAL='W3G'")
        ' W3G is flagged as an agent (`CH_AGENTE`=1). Every agent and internal-commercial "..." in
        ' the tests picks it.
        b.Sql("INSERT INTO PERSONAL (Cod_Pesonal,COD_PERSONAL,NOMBRE,CH_AGENTE) VALUES ('W3G','W3G','Agente W3',1)")
        b.Sql("DELETE FROM TB_TARIFAS WHERE Tarifa IN ('W3V','W3K')")
        ' There are two tariffs of the company: W3V of type 'V', picked by the sales tariff
        ' buttons, and W3K of type 'C', picked by `BTarifaPro`.
        b.Sql("INSERT INTO TB_TARIFAS (Empresa,Tarifa,Descripcion,CH_ACTIVA,TIPO_TARIFA) VALUES ('" & b.ST.Core.Sistema.Empresa.Codigo & "','W3V','Venta W3',1,'V'),('" & b.ST.Core.Sistema.Empresa.Codigo & "','W3K','Compra W3',1,'C')")
        b.Sql("DELETE FROM TB_FPAGO WHERE FORMA_PAGO='W3F'")
        b.Sql("INSERT INTO TB_FPAGO (FORMA_PAGO,DESCRIPCION) VALUES ('W3F','Giro W3')")
        b.Sql("DELETE FROM TB_TIPOS_FACT WHERE CODIGO='W3T'")
        b.Sql("INSERT INTO TB_TIPOS_FACT (CODIGO,DESCRIPCION) VALUES ('W3T','Por albarán W3')")
        b.Sql("DELETE FROM TB_RUTAS WHERE Cod_Ruta='W3R'")
        b.Sql("INSERT INTO TB_RUTAS (Cod_Ruta,Descripcion) VALUES ('W3R','Ruta W3')")
        b.Sql("DELETE FROM TB_CALIDAD WHERE CODIGO='W3Q'")
        b.Sql("INSERT INTO TB_CALIDAD (CODIGO,DESCRIPCION) VALUES ('W3Q','Ficha W3')")
        b.Sql("DELETE FROM Sistema..L_Paises WHERE Pais='W3'")
        ' Countries, provinces and towns live in the Sistema database. Province W31 is seeded
        ' under country W3 for the province buttons.
        b.Sql("INSERT INTO Sistema..L_Paises (Pais,Nombre) VALUES ('W3','Pais W3')")
        b.Sql("DELETE FROM Sistema..L_Provincias WHERE Pais='W3'")
        b.Sql("INSERT INTO Sistema..L_Provincias (Pais,Provincia,Nombre) VALUES ('W3','W31','Provincia W3')")
        b.Sql("DELETE FROM Sistema..L_Localidades WHERE Localidad='W3L'")
        b.Sql("INSERT INTO Sistema..L_Localidades (Localidad,Poblacion) VALUES ('W3L','Pueblo W3')")
        ' The report engine's tables, as its own structure check makes them.
        Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
        b.Sql("DELETE FROM ZI_INFORMES WHERE INFORME='W3INF'")
        ' Report W3INF, chapter AV, is what every format "..." picks.
        b.Sql("INSERT INTO ZI_INFORMES (INFORME,NOMBRE,CAPITULO) VALUES ('W3INF','Albarán W3','AV')")
        b.Sql("DELETE FROM TB_OBSERVACIONES WHERE DESCRIPCION='W3OBS'")
        ' The observation's code is W3OBS, but its buttons put the OBSERVACION text in the box.
        ' The tests therefore expect "Entregar antes de las 8" rather than the code.
        b.Sql("INSERT INTO TB_OBSERVACIONES (DOCUMENTO,DESCRIPCION,OBSERVACION) VALUES ('ALBV','W3OBS','Entregar antes de las 8')")
    End Sub

    ' The card of a third party as the program opens it (Datos.Terceros.PantallaEditar).
    Private Shared Function Ficha(b As Base027, cod As String) As Form
        Return b.Mostrar(New StrTrazabilidad.FTercero With {._CodTercero = cod})
    End Function

    ' A "..." clicked, its selection window (a list with a search box, or a master's grid)
    ' answered with the row of a code.
    Private Shared Sub Pulsar(b As Base027, f As Form, boton As String, codigo As String)
        ' Both kinds of selection window are primed with the same code, since a button may open
        ' either one.
        Elegir(b, codigo)
        ElegirCodigo(b, codigo)
        Base027.Clic(Base027.Ctl(f, boton))
        Base027.Pausa()
        ' The handlers are removed after the click so a later button doesn't find an answer left
        ' from this one.
        b.Dialogos.Acciones.Remove("FSeleccion")
        b.Dialogos.Acciones.Remove("FGridLista")
    End Sub

    ' Each "..." of the card writes the code picked in its box, and Aceptar saves them all.
    <Fact>
    Public Sub Ficha_LosBotonesDeCodigoGrabanLoElegido()
        Using b As New Base027
            Datos(b)
            Dim f = Ficha(b, "W33A")
            ' Each entry is "button|code to pick|box that shows it". The box is named explicitly
            ' because some names, like `BTipoP`/`TTipoP`, pair differently from others.
            For Each p In {"BTipoCliente|W3C|TTipoCliente", "BAgente|W3G|TAgente", "BAgente3|W3G|TAgente3", "BComInterno|W3G|TComInterno",
                           "BTarifa|W3V|TTarifa", "BFormaPago|W3F|TFormaPago", "BFormaPagoPro|W3F|TFormaPagoPro", "BTipoFacturacion|W3T|TTipoFacturacion",
                           "BRuta|W3R|TRuta", "BAgencia|Transportes W33|TAgencia", "BAlbCFichaCalidad|W3Q|TAlbCFichaCalidad", "BPais|W3|TPais",
                           "BDir2CodPais|W3|TDir2CodPais", "BProvincia|W31|TProvincia", "BDir2CodProvincia|W31|TDir2CodProvincia", "BFmtAlbV|W3INF|TFmtAlbV", "BObsAlbV|W3OBS|TObsAlbV",
                           "BTipoP|W3P|TTipoP", "BAgente2|W3G|TAgente2", "BTarifaPro|W3K|TTarifaPro", "BTarifaPVP|W3V|TTarifaPVP", "BFmtAlbVII|W3INF|TFmtAlbVII",
                           "BFmtFraV|W3INF|TFmtFraV", "BFmtTarifa|W3INF|TFmtTarifa", "BObsFraV1|W3OBS|TObsFraV1", "BObsFraV2|W3OBS|TObsFraV2"}
                Dim c = p.Split("|"c)
                Pulsar(b, f, c(0), c(1))
                ' For W3OBS the box must show the observation's text; for every other button it
                ' must show the code itself.
                Assert.True(Texto(f, c(2)) = If(c(1) = "W3OBS", "Entregar antes de las 8", c(1)), c(0) & ": " & Texto(f, c(2)) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            Base027.Clic(Base027.Ctl(f, "BAceptar"))
            ' Only a subset of the picked fields is read back. The values follow the SELECT's
            ' column order, so the agent W3G appears for both AGENTE and COMERCIAL_INT.
            Assert.Equal("W3C|W3G|W3G|W3V|W3F|W3F|W3T|W3R|Transportes W33|W3Q|W3|W3|W3INF",
                         b.Valor("SELECT COD_TIPO_DEFECTO || '|' || AGENTE || '|' || COMERCIAL_INT || '|' || TARIFA || '|' || FORMA_PAGO || '|' || FORMA_PAGO_PRO || '|' || COD_TIPFAC || '|' || RUTA || '|' || AGENCIA || '|' || ALBC_FICHA_CALIDAD || '|' || COD_PAIS || '|' || DIR2_COD_PAIS || '|' || FORM_ALBV FROM TB_TERCEROS WHERE COD_TERCERO='W33A'"))
        End Using
    End Sub

    ' The centres tab: Lista fills it with the third party's centres, Nuevo creates one through the
    ' centre's card, Editar opens the selected one, Borrar deletes it (asked first), Copiar copies it.
    <Fact>
    Public Sub Ficha_CentrosListaNuevoEditarYBorrar()
        Using b As New Base027
            Datos(b)
            Dim f = Ficha(b, "W33A")
            ' The centres list and its buttons live on the Centros tab, which is selected first.
            DirectCast(Base027.Ctl(f, "SSTab1"), TabControl).SelectedTab = DirectCast(Base027.Ctl(f, "TabCentros"), TabPage)
            Dim lv = DirectCast(Base027.Ctl(f, "LVC"), ListView)
            ' Each item is rendered as type/code/name, for example "W3C/01/Norte".
            Dim centros = Function() String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "/" & i.SubItems(1).Text & "/" & i.SubItems(2).Text))
            Base027.Clic(Base027.Ctl(f, "BCentroLista"))
            Assert.Equal("W3C/01/Norte,W3C/02/Sur", centros())
            ' The centre's card opened by Nuevo is filled with type W3C, code 03 and a name, then
            ' accepted. The list should then show three centres.
            b.Dialogos.Acciones("FTercerosCentro") = Sub(d)
                                                         Dim c = DirectCast(d, StrTrazabilidad.FTercerosCentro)
                                                         c.TTipoTercero.Text = "W3C"
                                                         c.TCodCentro.Text = "03"
                                                         c.TNombre.Text = "Este"
                                                         Base027.Clic(c.BAceptar)
                                                     End Sub
            Base027.Clic(Base027.Ctl(f, "BCentroNuevo"))
            Assert.True("W3C/01/Norte,W3C/02/Sur,W3C/03/Este" = centros(), centros() & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' Item 2 is the new centre 03. The Editar handler appends " 2" to its name.
            lv.Items(2).Selected = True
            b.Dialogos.Acciones("FTercerosCentro") = Sub(d)
                                                         Dim c = DirectCast(d, StrTrazabilidad.FTercerosCentro)
                                                         c.TNombre.Text = c.TNombre.Text & " 2"
                                                         Base027.Clic(c.BAceptar)
                                                     End Sub
            Base027.Clic(Base027.Ctl(f, "BCentroEditar"))
            Assert.Equal("W3C/01/Norte,W3C/02/Sur,W3C/03/Este 2", centros())
            lv.Items(0).Selected = True
            ' Yes answers the delete question, and the assertion checks the question was asked.
            ' Centre 01 is then gone from both the list and TB_CENTROS.
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "BCentroBorrar"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("¿Desea borrar el centro?"))
            Assert.Equal("W3C/02/Sur,W3C/03/Este 2", centros())
            ' Ordering the centres in the sub-select keeps GROUP_CONCAT's comma-joined order
            ' stable, giving "02,03".
            Assert.Equal("02,03", b.Valor("SELECT GROUP_CONCAT(COD_CENTRO) FROM (SELECT COD_CENTRO FROM TB_CENTROS WHERE COD_TERCERO='W33A' ORDER BY COD_CENTRO)"))
            ' The clipboard is cleared first, so finding "Este 2" proves `BCopiar` put the list
            ' there.
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(f, "BCopiar"))
            Assert.Contains("Este 2", Clipboard.GetText())
        End Using
    End Sub

    ' The e-mail buttons (a new message to the address beside each, through the ComandoNuevoEmail
    ' setting) and www (what the box names opened; here a local program stands in for the page).
    Private Shared Sub CorreoYWeb(b As Base027, f As Form)
        Dim marca = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ficha_correo_")
        For Each v In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "ficha_correo_*") : IO.File.Delete(v) : Next
        b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='ComandoNuevoEmail'")
        ' The mail command touches the marker prefix, so each button leaves a file named prefix
        ' plus the address in its box.
        b.Sql("INSERT INTO TB_CONFIG (PARAMETRO,VALOR,USUARIO,PUESTO,PERFIL) VALUES ('ComandoNuevoEmail','touch " & marca & "','*','*','*')")
        b.ST.Core.IniciarParametros = True
        Try
            ' These are the three e-mail boxes. Number 25's box is named `TDato_` and the others
            ' `tdato_`, so the name is chosen per number.
            For Each n In {"25", "19", "18"}
                DirectCast(Base027.Ctl(f, If(n = "25", "TDato_", "tdato_") & n), Control).Text = "c" & n & "@carnes.es"
                Base027.Clic(Base027.Ctl(f, "BEMail_" & n))
                ' The command runs as a separate process, so each check waits one second for its
                ' file.
                Base027.Pausa(1000)
                Assert.True(IO.File.Exists(marca & "c" & n & "@carnes.es"), n & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            Dim web = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ficha_web.sh")
            IO.File.WriteAllText(web, "#!/bin/sh" & vbLf & "touch " & marca & "web" & vbLf)
            Process.Start("chmod", "+x " & web).WaitForExit()
            ' The www box holds the script's path, so `BWWW` running it creates the marker plus
            ' "web".
            DirectCast(Base027.Ctl(f, "TDato_24"), Control).Text = web
            Base027.Clic(Base027.Ctl(f, "BWWW"))
            Base027.Pausa(1000)
            Assert.True(IO.File.Exists(marca & "web"), String.Join(" / ", b.Dialogos.Vistos))
        Finally
            ' Runs even if an assertion fails, so the mail command never stays configured for
            ' later tests.
            b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='ComandoNuevoEmail'")
            b.ST.Core.IniciarParametros = True
        End Try
    End Sub

    ' The windows the card opens for its third party: the payment addresses, the slaughter data,
    ' the NIF check (its corrected code taken back), e-mail and www, and the links menu.
    <Fact>
    Public Sub Ficha_VentanasDelTercero()
        Using b As New Base027
            Datos(b)
            b.Sql("DELETE FROM TB_DOMIC_PAGO WHERE COD_TERCERO='W33A'")
            ' One payment address of W33A's centre 01. The list window's second column should show
            ' W33A.
            b.Sql("INSERT INTO TB_DOMIC_PAGO (ID,COD_TERCERO,COD_CENTRO) VALUES (1,'W33A','01')")
            Dim f = Ficha(b, "W33A")
            Dim visto As String = ""
            b.Dialogos.Acciones("FGrDatos") = Sub(d)
                                                  visto = d.Text & ": " & String.Join(",", DirectCast(Base027.Ctl(d, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                                                  d.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(f, "BDomPago"))
            Assert.Equal("Domicilios de pago: W33A", visto)
            b.Dialogos.Acciones("FTercerosMatanza") = Sub(d)
                                                          visto = d.Text
                                                          d.Close()
                                                      End Sub
            Base027.Clic(Base027.Ctl(f, "BLiqMatanza"))
            Assert.Equal("Datos de matanza de W33A", visto)
            ' The NIF window's corrected code is recorded and accepted. The card's NIF box must
            ' then hold the same value: B0000000 followed by one more character.
            b.Dialogos.Acciones("FNif") = Sub(d)
                                              visto = DirectCast(Base027.Ctl(d, "LCif"), Control).Text
                                              Base027.Llamar(d, "PulsarAceptar")
                                          End Sub
            Base027.Clic(Base027.Ctl(f, "BComprobarCif"))
            Assert.Matches("^B0000000.$", visto)
            Assert.Equal(visto, Texto(f, "TNif"))
            CorreoYWeb(b, f)
            Dim vinculos = DirectCast(Base027.Ctl(f, "BVinculos"), Button)
            ' The links button must be enabled, and clicking it must show its context menu. The
            ' menu is closed afterwards.
            Assert.True(vinculos.Enabled)
            Base027.Clic(vinculos)
            Assert.True(vinculos.ContextMenuStrip.Visible)
            vinculos.ContextMenuStrip.Close()
        End Using
    End Sub

    ' The centre's card: the type of a new centre picked, the same "..." as the third party's card
    ' saved in the centre, and its e-mail and www buttons.
    <Fact>
    Public Sub Centro_LosBotonesDeCodigoGrabanLoElegido()
        Using b As New Base027
            Datos(b)
            ' A centre card with an empty type lets `BTipoTercero` pick W3C. That card is closed
            ' before the existing centre 01 is opened.
            Dim n = b.Mostrar(New StrTrazabilidad.FTercerosCentro With {._CodTercero = "W33A", ._TipoTercero = ""})
            Pulsar(b, n, "BTipoTercero", "W3C")
            Assert.Equal("W3C", n.TTipoTercero.Text)
            n.Close()
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosCentro With {._CodTercero = "W33A", ._TipoTercero = "W3C", ._CodCentro = "01"})
            For Each p In {"BAgente|W3G|TAgente", "BAgente2|W3G|TAgente2", "BAgente3|W3G|TAgente3", "BComInterno|W3G|TComInterno", "BTarifa|W3V|TTarifa", "BTarifaPVP|W3V|TTarifaPVP", "BFormaPago|W3F|TFormaPago",
                           "BTipoFacturacion|W3T|TTipoFacturacion", "BRuta|W3R|TRuta", "BPais|W3|TPais", "BLocalidad|W3L|TLocalidad", "BObsFraV2|W3OBS|TObsFraV2"}
                Dim c = p.Split("|"c)
                Pulsar(b, f, c(0), c(1))
                ' As on the third party's card, the observation button writes its text rather than
                ' its code.
                Assert.True(Texto(f, c(2)) = If(c(0) = "BObsFraV2", "Entregar antes de las 8", c(1)), c(0) & ": " & Texto(f, c(2)) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            CorreoYWeb(b, f)
            Base027.Clic(f.BAceptar)
            ' Read from centre 01's row, so these values were saved into the centre and not into
            ' the third party.
            Assert.Equal("W3G|W3V|W3V|W3F|W3T|W3R|W3|Entregar antes de las 8",
                         b.Valor("SELECT AGENTE2 || '|' || TARIFA || '|' || TarifaPVP || '|' || FORMA_PAGO || '|' || COD_TIPFAC || '|' || RUTA || '|' || COD_PAIS || '|' || OBS_FRA2 FROM TB_CENTROS WHERE COD_TERCERO='W33A' AND COD_CENTRO='01'"))
        End Using
    End Sub

    ' The articles tab: Lista shows the third party's descriptions of its articles, Borrar deletes
    ' the selected one (asked first), Editar and Nuevo open its master's record, Copiar copies the list.
    <Fact>
    Public Sub Ficha_ArticulosListaBorrarYCopiar()
        Using b As New Base027
            Datos(b)
            b.Sql("DELETE FROM TB_DESCRIP_ARTICULOS WHERE COD_TERCERO='W33A'")
            ' Two of W33A's own article descriptions: internal code, the party's code and name.
            b.Sql("INSERT INTO TB_DESCRIP_ARTICULOS (COD_TERCERO,COD_ARTICULO,COD_ART_TERCERO,NOMBRE) VALUES ('W33A','W3A1','C-1','Lomo W3'),('W33A','W3A2','C-2','Paleta W3')")
            Dim f = Ficha(b, "W33A")
            DirectCast(Base027.Ctl(f, "SSTab1"), TabControl).SelectedTab = DirectCast(Base027.Ctl(f, "TabArticulos"), TabPage)
            Dim lv = DirectCast(Base027.Ctl(f, "LVArticulos"), ListView)
            Dim articulos = Function() String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "/" & i.SubItems(1).Text & "/" & i.SubItems(2).Text))
            Base027.Clic(Base027.Ctl(f, "BArticulosLista"))
            Assert.Equal("W3A1/C-1/Lomo W3,W3A2/C-2/Paleta W3", articulos())
            ' Deleting the first item, after Yes, leaves W3A2 in both the list and
            ' TB_DESCRIP_ARTICULOS.
            lv.Items(0).Selected = True
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "BArticulosBorrar"))
            Assert.True("W3A2/C-2/Paleta W3" = articulos(), articulos() & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("W3A2", b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO) FROM TB_DESCRIP_ARTICULOS WHERE COD_TERCERO='W33A'"))
            ' Editar opens the master's record of the selected article, Nuevo a new one.
            Dim ed As String = ""
            ' The record window is summed up as its caption plus the text of its non-empty boxes.
            ' The caption must end with the article's key condition, and the boxes must hold its
            ' four fields.
            b.Dialogos.Acciones("FEdicion") = Sub(d)
                                                  ed = d.Text & " | " & String.Join(" ", CerradorDialogos.Todos(d).OfType(Of TextBox).Select(Function(t) t.Text).Where(Function(t) t <> ""))
                                                  d.Close()
                                              End Sub
            ' After the delete, item 0 is W3A2, so Editar opens that record.
            lv.Items(0).Selected = True
            Base027.Clic(Base027.Ctl(f, "BArticulosEditar"))
            Assert.True(ed.EndsWith("COD_TERCERO='W33A' AND COD_ARTICULO='W3A2' | W33A W3A2 Paleta W3 C-2"), ed)
            Dim nuevo As Boolean = False
            b.Dialogos.Acciones("FEdicion") = Sub(d)
                                                  ' Nuevo must open the record window in new mode
                                                  ' (`EsNuevo`) and is closed unchanged.
                                                  nuevo = DirectCast(d, NorsaNia.FEdicion).EsNuevo
                                                  d.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(f, "BArticulosNuevo"))
            Assert.True(nuevo)
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(f, "BArticulosCopiar"))
            Assert.Contains("Paleta W3", Clipboard.GetText())
        End Using
    End Sub


    ' The third parties' list, Selección › Imprimir › Tarifas: the tariff of each third party
    ' selected printed once with the tariffs' report chosen (two third parties, two tariffs).
    <Fact>
    Public Sub Lista_ImprimirTarifasDeLaSeleccion()
        Using b As New Base027
            Datos(b)
            ' Each party gets its own tariff (W3A W3V, W3B a new W3W), so printing the selection
            ' makes two jobs.
            b.Sql("UPDATE TB_TERCEROS SET TARIFA='W3V' WHERE COD_TERCERO='W33A'")
            b.Sql("UPDATE TB_TERCEROS SET TARIFA='W3W' WHERE COD_TERCERO='W33B'")
            b.Sql("DELETE FROM TB_TARIFAS WHERE Tarifa='W3W'")
            b.Sql("INSERT INTO TB_TARIFAS (Empresa,Tarifa,Descripcion,CH_ACTIVA,TIPO_TARIFA) VALUES ('" & b.ST.Core.Sistema.Empresa.Codigo & "','W3W','Venta W3 bis',1,'V')")
            ' Report W3TF's rows are removed from all three report tables before it is rebuilt.
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME='W3TF'")
            Next
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('W3TF', 'Tarifa', 'Tarifas', 1, 0, 0, 1, 1, 'DX')")
            ' This is a minimal report: one section reading TB_TARIFAS ordered by TARIFA, with one
            ' field object showing DESCRIPCION.
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('W3TF', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'T.TARIFA,T.DESCRIPCION', 'TB_TARIFAS T', 'T.TARIFA', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('W3TF', 1, 1, 1, 'C', 'DESCRIPCION', 1, 0, 0, 0)")
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosLista)
            ' With the filter "W33", `RellenaLV` (called directly) must list exactly W33A and
            ' W33B, and both are selected.
            f.CoBloqueo.SelectedIndex = 2
            f.TFiltro.Text = "W33"
            Base027.Llamar(f, "RellenaLV")
            Assert.Equal(2, f.GridView2.RowCount)
            f.GridView2.SelectAll()
            Dim elegidos As New List(Of String)
            Dim elegir As Action(Of Form) = Nothing
            ' Each report choice records the search box's initial text, searches for W3TF and
            ' accepts. The handler then re-registers itself so the second party's choice is
            ' answered too, and the expected record is "TF,TF".
            elegir = Sub(s)
                         elegidos.Add(DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text)
                         DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "W3TF"
                         b.Dialogos.Acciones("FSeleccionaInforme") = elegir
                         CType(s.AcceptButton, Button).PerformClick()
                     End Sub
            b.Dialogos.Acciones("FSeleccionaInforme") = elegir
            ' The print job count is taken before the click. The loop waits up to 30 seconds for
            ' two more jobs, and the final check demands exactly two, one per party.
            Dim antes = Base027.Trabajos()
            Base027.Clic(f.TarifasToolStripMenuItem)
            Dim fin = Now.AddSeconds(30)
            Do While Base027.Trabajos() < antes + 2 AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            Assert.Equal("TF,TF", String.Join(",", elegidos))
            Assert.True(antes + 2 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The centre's contacts tab: Lista shows the centre's contacts, Nuevo and Editar go through the
    ' contact's window, Borrar deletes the selected one (asked first) and Copiar copies the list.
    <Fact>
    Public Sub Centro_ContactosListaNuevoEditarBorrarYCopiar()
        Using b As New Base027
            Datos(b)
            ' The table names the program's start reads (ModInicio.LeerTablas): the contacts' one.
            GetType(StrTrazabilidad.FTercerosCentro).Assembly.GetType("LorvaRa.ModInicio").GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_TERC_CONTACTOS WHERE TERCERO='W33A'")
            ' K9 belongs to centre 02, so centre 01's list must show only K1.
            b.Sql("INSERT INTO TB_TERC_CONTACTOS (TERCERO,CENTRO,TIPO_TER,CODIGO,NOMBRE) VALUES ('W33A','01','W3C','K1','Ana'),('W33A','02','W3C','K9','Otro centro')")
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosCentro With {._CodTercero = "W33A", ._TipoTercero = "W3C", ._CodCentro = "01"})
            f.SSTab1.SelectedTab = f.TabContactos
            Dim contactos = Function() String.Join(",", f.LVContactos.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "/" & i.SubItems(1).Text))
            Base027.Clic(f.BCentroLista)
            Assert.Equal("K1/Ana", contactos())
            b.Dialogos.Acciones("FContacto") = Sub(d)
                                                   Dim t = CerradorDialogos.Todos(d).OfType(Of TextBox).ToList
                                                   ' The contact window's boxes are used by position: 1
                                                   ' centre, 2 type, 3 code, 4 name. Box 0 is left as
                                                   ' it is.
                                                   t(1).Text = "01" : t(2).Text = "W3C" : t(3).Text = "K2" : t(4).Text = "Luis"
                                                   CType(d.AcceptButton, Button).PerformClick()
                                               End Sub
            Base027.Clic(f.BCentroNuevo)
            Assert.True("K1/Ana,K2/Luis" = contactos(), contactos() & " / " & String.Join(" / ", b.Dialogos.Vistos))
            f.LVContactos.Items(1).Selected = True
            b.Dialogos.Acciones("FContacto") = Sub(d)
                                                   ' Editar changes only the last box, the name, giving
                                                   ' "K2/Luis B" after acceptance.
                                                   CerradorDialogos.Todos(d).OfType(Of TextBox).Last.Text = "Luis B"
                                                   CType(d.AcceptButton, Button).PerformClick()
                                               End Sub
            Base027.Clic(f.BCentroEditar)
            Assert.Equal("K1/Ana,K2/Luis B", contactos())
            f.LVContactos.Items(0).Selected = True
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(f.BCentroBorrar)
            Assert.Equal("K2/Luis B", contactos())
            Clipboard.Clear()
            Base027.Clic(f.BCopiar)
            Assert.Contains("Luis B", Clipboard.GetText())
        End Using
    End Sub

    ' The card's F12 in the second address's street type picks it from the street types (L_Siglas),
    ' saved with Aceptar.
    <Fact>
    Public Sub Ficha_F12EnLaSiglaDeLaSegundaDireccion()
        Using b As New Base027
            Datos(b)
            b.Sql("DELETE FROM Sistema..L_Siglas WHERE Sigla='W3S'")
            b.Sql("INSERT INTO Sistema..L_Siglas (Sigla,Nombre) VALUES ('W3S','Senda W3')")
            Dim f = Ficha(b, "W33A")
            ' Both selection kinds are primed as in `Pulsar`, but with no button to click.
            Elegir(b, "W3S")
            ElegirCodigo(b, "W3S")
            ' `OnKeyDown` is protected on `Control`, so F12 is raised by invoking it through
            ' reflection on the street type box.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Base027.Ctl(f, "TSigla2"), {New KeyEventArgs(Keys.F12)})
            Base027.Pausa()
            Assert.True("W3S" = Texto(f, "TSigla2"), String.Join(" / ", b.Dialogos.Vistos))
            Base027.Clic(Base027.Ctl(f, "BAceptar"))
            Assert.Equal("W3S", b.Valor("SELECT DIR2_SIGLA FROM TB_TERCEROS WHERE COD_TERCERO='W33A'"))
        End Using
    End Sub

    ' The centre's card: Provincia, the four report formats, Tarifa lista and the cost centres'
    ' "..." write the code picked in their boxes, and Aceptar saves them to TB_CENTROS.
    <Fact>
    Public Sub Centro_ProvinciaFormatosTarifaListaYCentrosDeCoste()
        Using b As New Base027
            Datos(b)
            b.Sql("DELETE FROM TB_CENTROS_COSTE WHERE Centro_Coste='W3K'")
            b.Sql("INSERT INTO TB_CENTROS_COSTE (Centro_Coste,Nombre) VALUES ('W3K','Coste W3')")
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosCentro With {._CodTercero = "W33A", ._TipoTercero = "W3C", ._CodCentro = "01"})
            ' The country is set first. The province seeded for the picker, W31, belongs to
            ' country W3.
            DirectCast(Base027.Ctl(f, "TPais"), Control).Text = "W3"
            For Each p In {"BProvincia|W31", "BFmtAlbV|W3INF", "BFmtAlbVII|W3INF", "BFmtFraV|W3INF", "BFmtTarifa|W3INF", "BTarifaLista|W3V",
                           "BCentroCoste|W3K", "BCentroCoste3|W3K", "BCentroCostePro|W3K", "BCentroCostePro2|W3K", "BCentroCostePro3|W3K"}
                Dim c = p.Split("|"c)
                Pulsar(b, f, c(0), c(1))
                ' The box's name comes from the button's, with B replaced by T. For example,
                ' `BCentroCostePro2` is checked against `TCentroCostePro2`.
                Assert.True(Texto(f, "T" & c(0).Substring(1)) = c(1), c(0) & ": " & Texto(f, "T" & c(0).Substring(1)) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            Base027.Clic(Base027.Ctl(f, "BAceptar"))
            ' The columns follow the buttons' order, so the five cost centre columns all hold W3K.
            Assert.Equal("W31|W3INF|W3INF|W3INF|W3INF|W3V|W3K|W3K|W3K|W3K|W3K",
                         b.Valor("SELECT COD_PROVINCIA || '|' || FORM_ALBV || '|' || FORM_ALBV_II || '|' || FORM_FRAV || '|' || FORM_TARIFA || '|' || TARIFA_LISTA || '|' || CENTRO_COSTE || '|' || CENTRO_COSTE3 || '|' || CENTRO_COSTE_PRO || '|' || CENTRO_COSTE_PRO2 || '|' || CENTRO_COSTE_PRO3 FROM TB_CENTROS WHERE COD_TERCERO='W33A' AND COD_CENTRO='01'"))
        End Using
    End Sub

End Class

' Buttons of 028's screens that had no handler: clicked as the user does.
Public Class Botones2Tests

    Private Shared Function Texto(f As Object, nombre As String) As String
        Return DirectCast(Base.Ctl(f, nombre), Control).Text
    End Function

    <Fact>
    Public Sub AlbaranDeVenta_ElBotonDeFormaDePagoEligeUnaDeLaTabla()
        Using b As New Base
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='CLI'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, SERIE_ALBARAN) VALUES ('CLI', 'Clientes', 'A')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='C1'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('C1', 'Carnes Uno', 'CLI', 'A')")
            b.Sql("DELETE FROM TB_FPAGO WHERE FORMA_PAGO LIKE 'W34C%'")
            b.Sql("INSERT INTO TB_FPAGO (FORMA_PAGO, DESCRIPCION) VALUES ('W34C30', 'Recibo a 30 días')")
            b.Sql("INSERT INTO TB_FPAGO (FORMA_PAGO, DESCRIPCION) VALUES ('W34C60', 'Recibo a 60 días')")
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            ' The user filters the list on "60 días" and accepts.
            Dim titulo = ""
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    titulo = s.Text
                                                    DirectCast(Base.Ctl(s, "TFiltro"), Control).Text = "60 días"
                                                    Base.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Base.Clic(Base.Ctl(f, "BFPago"))
            Dim fin = Now.AddSeconds(5)
            Do While Texto(f, "TFPago") = "" AndAlso Now < fin
                Base.Pausa(100)
            Loop
            Assert.Equal("Seleccione forma de pago", titulo)
            Assert.Equal("W34C60", Texto(f, "TFPago"))
        End Using
    End Sub

    <Fact>
    Public Sub MercanciaColgada_ElBotonIDsPasaCadaIdDeLaListaConElPesoDeSuRecepcion()
        Using b As New Base
            Dim tabla = b.Core.Empresa.ProduccionElementos.Tabla
            b.Sql("DELETE FROM " & tabla & " WHERE ID IN ('W34C00001','W34C00009')")
            b.Sql("INSERT INTO " & tabla & " (ID, COD_ARTICULO, PESO_BRUTO, TARA) VALUES ('W34C00001', 'A1', 100, 10)")
            Dim f = b.Mostrar(New FrmOpMercanciaColgada(b.Core, False, ""))
            ' "Tomar el peso de la recepción" is on: the IDs button is shown.
            Assert.True(DirectCast(Base.Ctl(f, "BIds"), Control).Visible)
            ' The user scans a known ID and an unknown one into the list and accepts.
            b.Dialogos.Acciones("FrmOpIds") = Sub(w)
                                                  Dim lista = DirectCast(Base.Ctl(w, "Lista"), ListBox)
                                                  lista.Items.Add("W34C00001")
                                                  lista.Items.Add("W34C00009")
                                                  Base.Llamar(w, "PulsarAceptar")
                                              End Sub
            Base.Clic(Base.Ctl(f, "BIds"))
            Dim fin = Now.AddSeconds(10)
            Do While Not b.Dialogos.Vistos.Any(Function(v) v.Contains("W34C00009")) AndAlso Now < fin
                Base.Pausa(100)
            Loop
            ' The known one reached the visor with its reception net (100 - 10) and was taken to saving,
            ' which asks for the order; the unknown one is reported.
            Dim visor = DirectCast(Base.Ctl(f, "Visor1"), StrVisor)
            Assert.Equal(90D, CDec(visor.Logistica.PesoNeto))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Id no encontrado") AndAlso v.Contains("W34C00009"))
            Assert.Equal("", Texto(f, "TId"))
        End Using
    End Sub

    ' Shipping pig carcasses (slaughter program 1) onto an order: a carcass from the slaughter table
    ' is booked, and an 18-character code is refused with nothing written for it.
    <Fact>
    Public Sub MercanciaColgada_UnCodigoDe18CaracteresNoSeGrabaSinId()
        Using b As New Base
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='ProgramaMatanza'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('ProgramaMatanza', '1', '*', '*', '*')")
            b.Sql("DELETE FROM TB_EXPVAQUERO WHERE COD_PEDIDO='W52'")
            ' The slaughter table keeps the order line each carcass was shipped on.
            If b.Valor("SELECT COUNT(*) FROM pragma_table_info('TB_MAQUILA') WHERE name='ALBV_LINEA'") = "0" Then b.Sql("ALTER TABLE TB_MAQUILA ADD ALBV_LINEA int")
            b.Sql("DELETE FROM TB_MAQUILA WHERE ID='1120260050025'")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W52C'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W52C', 'Canal de cerdo')")
            b.Sql("DELETE FROM " & b.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='W52'")
            b.Sql("INSERT INTO " & b.Core.Empresa.Docs.TablaAlbVLin & " (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, CONCEPTO) VALUES ('W52', 1, 'W52C', 'Canal de cerdo')")
            b.Sql("INSERT INTO TB_MAQUILA (ID, FECHA, N_ANIMAL, BRUTO, TARA) VALUES ('1120260050025', '2026-01-05', 25, 90, 0)")
            Dim f = b.Mostrar(New FrmOpMercanciaColgada(b.Core, False, ""))
            DirectCast(Base.Ctl(f, "LPedido"), Control).Text = "W52"
            DirectCast(Base.Ctl(f, "LNumLinea"), Control).Text = "1"
            Dim visor = DirectCast(Base.Ctl(f, "Visor1"), StrVisor)
            For Each id In {"1120260050025", "001234567890123456"}
                visor.Logistica.PesoBrutoVisor = 90
                DirectCast(Base.Ctl(f, "TId"), Control).Text = id
                Base.Clic(Base.Ctl(f, "BGrabar"))
                Base.Pausa()
            Next
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM TB_EXPVAQUERO WHERE COD_PEDIDO='W52'"))
            Assert.Equal("25", b.Valor("SELECT N_ANIMAL FROM TB_EXPVAQUERO WHERE COD_PEDIDO='W52'"))
        End Using
    End Sub

    <Fact>
    Public Sub MensajeSiNo_SusBotonesResponden()
        Using b As New Base
            ' Sí and No answer through their DialogResult (set in the designer and for the question).
            b.Dialogos.Acciones("FrmOk") = Sub(w) Base.Clic(Base.Ctl(w, "BNo"))
            Assert.False(b.Core.Utilidades.W_SiNo("¿Seguir?"))
            b.Dialogos.Acciones("FrmOk") = Sub(w) Base.Clic(Base.Ctl(w, "BAceptar"))
            Assert.True(b.Core.Utilidades.W_SiNo("¿Seguir?"))
        End Using
    End Sub

    ' The origin-country button of the lot selection writes the chosen country into its box, and
    ' accepting hands it back to the caller.
    <Fact>
    Public Sub SeleccionarLote_ElBotonDeOrigenEscribeElPaisElegido()
        Using b As New Base
            b.Sql("DELETE FROM Sistema..L_Paises WHERE Pais='W6'")
            b.Sql("INSERT INTO Sistema..L_Paises (Pais, Nombre, PaisOrigen) VALUES ('W6', 'Pais W6', 1)")
            Dim f = b.Mostrar(New FrmSeleccionarLote(b.Core) With {.z_VerOrigen = True})
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    DirectCast(Base.Ctl(s, "TFiltro"), Control).Text = "Pais W6"
                                                    Base.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Base.Clic(Base.Ctl(f, "BOrigen"))
            Dim fin = Now.AddSeconds(5)
            Do While Texto(f, "TOrigen") = "" AndAlso Now < fin
                Base.Pausa(100)
            Loop
            Assert.Equal("W6", Texto(f, "TOrigen"))
            Base.Clic(Base.Ctl(f, "BAceptar"))
            Assert.Equal("W6", f.z_PaisOrigen)
        End Using
    End Sub

End Class

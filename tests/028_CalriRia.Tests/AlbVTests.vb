' A sales delivery note from its editing window (FAlbVEditar): new, lines, totals, close, print.
Public Class AlbVTests

    Private Shared Sub Datos(b As Base)
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='CLI'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, SERIE_ALBARAN) VALUES ('CLI', 'Clientes', 'A')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='C1'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('C1', 'Carnes Uno', 'CLI', 'A')")
        ' The counter of the sales delivery notes of series A (the notes closed take its numbers).
        b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AV'")
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AV', 'A', 'EMP1', '01', '9999', 41, 0, 1)")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A1'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('A1', 'Lomo', '')")
    End Sub

    <Fact>
    Public Sub UnAlbaranNuevoConUnaLineaSeGrabaConSusTotales()
        Using b As New Base
            Datos(b)
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            ' The lines button saves the header and shows the lines.
            Base.Llamar(f, "BLineas_Click", Base.Ctl(f, "BLineas"), EventArgs.Empty)
            Dim cod = f._CodigoPedido
            Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
            f.Dispose()
            ' A line as the expedition writes it, then the note opened again from its code.
            Assert.Equal(1, b.Core.Empresa.Docs.AlbV.GrabarLineaPedido(cod, CodArt:="A1", UdsPedido:=1, KgsPedido:=12.5, Precio:=4, UdReal:=1, KgReal:=12.5))
            f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = cod, ._EsPedido = False})
            Dim g As StrControles.StrGrid = Base.Ctl(f, "StrGrLineas")
            Dim d = g.StrGr
            Assert.Equal("A1", d.Item(4, 0).Value.ToString)
            ' The kilos typed in the line give its amount, and saving writes the note's totals.
            Escribir(f, g, 10, "10")
            Assert.Equal(40D, CDec(d.Item(11, 0).Value))
            Base.Llamar(f, "TSB_Grabar_Click", Base.Ctl(f, "TSB_Grabar"), EventArgs.Empty)
            Assert.Equal({"Mensaje: CERRADO Aceptar"}, b.Dialogos.Vistos)
            Dim tabla = b.Core.Empresa.Docs.TablaAlbVCab
            Assert.Equal("C1", b.Valor("SELECT COD_TERCERO FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'"))
            Assert.Equal(10D, CDec(b.Valor("SELECT TOTAL_KGS FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'")))
            Assert.Equal("42", b.Valor("SELECT NUMERO FROM TB_CONTADORES WHERE Tipo='AV'"))
            Assert.Equal(40D, CDec(b.Valor("SELECT BRUTO_EUR FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'")))
        End Using
    End Sub

    <Fact>
    Public Sub UnAlbaranSeImprimeEnLaImpresoraPorDefecto()
        Using b As New Base
            Datos(b)
            ' The report engine's tables, the note's report (a title and the customer) and its format in the settings.
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.Core.dbE))
            Dim tabla = b.Core.Empresa.Docs.TablaAlbVCab
            b.Sql("DELETE FROM ZI_INFORMES WHERE INFORME='ALBV'")
            b.Sql("DELETE FROM ZI_SECCIONES WHERE INFORME='ALBV'")
            b.Sql("DELETE FROM ZI_OBJETOS WHERE INFORME='ALBV'")
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('ALBV', 'Albarán', 'Ventas', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('ALBV', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'COD_PEDIDO,COD_TERCERO', '" & tabla & "', 'COD_PEDIDO', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('ALBV', 1, 1, 1, 'C', 'COD_TERCERO', 1, 0, 0, 0)")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbVCodImpresion'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('AlbVCodImpresion', 'ALBV', '*', '*', '*')")
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            Base.Llamar(f, "BLineas_Click", Base.Ctl(f, "BLineas"), EventArgs.Empty)
            Dim cod = f._CodigoPedido
            Assert.Equal(1, b.Core.Empresa.Docs.AlbV.GrabarLineaPedido(cod, CodArt:="A1", UdsPedido:=1, KgsPedido:=12.5, Precio:=4, UdReal:=1, KgReal:=12.5))
            ' The print button sends the note to the default printer (CUPS), where it ends as a completed job.
            Dim antes = Trabajos()
            Base.Llamar(f, "TSB_Imprimir_ButtonClick", Base.Ctl(f, "TSB_Imprimir"), EventArgs.Empty)
            Assert.Empty(b.Dialogos.Vistos)
            Dim fin = Now.AddSeconds(20)
            Do While Trabajos() = antes AndAlso Now < fin
                Base.Pausa(500)
            Loop
            Assert.Equal(antes + 1, Trabajos())
        End Using
    End Sub

    ' An order line for an article with no name in the articles is written with the article that the
    ' settings give for that case, and the line's concept keeps the code that came in.
    <Fact>
    Public Sub UnArticuloSinNombreSeGrabaConElArticuloDeRecambio()
        Using b As New Base
            Datos(b)
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('FALLO', 'X9')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('FALLO', 'Artículo sin definir', ''), ('X9', '', '')")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbVArticuloFalloImp'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('AlbVArticuloFalloImp', 'FALLO', '*', '*', '*')")
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            Base.Llamar(f, "BLineas_Click", Base.Ctl(f, "BLineas"), EventArgs.Empty)
            Dim cod = f._CodigoPedido
            f.Dispose()
            Assert.Equal(1, b.Core.Empresa.Docs.AlbV.GrabarLinea(cod, CodArt:="X9", UdsPedido:=1, KgsPedido:=12.5, Precio:=4))
            Assert.Equal("FALLO|X9", b.Valor("SELECT COD_ARTICULO || '|' || CONCEPTO FROM " & b.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    ' An order line added to an order for an article with no name is saved with the article the
    ' settings give for that case, its concept keeping the code that came in.
    <Fact>
    Public Sub UnaLineaDePedidoDeUnArticuloSinNombreSeGrabaConElArticuloDeRecambio()
        Using b As New Base
            Datos(b)
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('FALLO', 'X9')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('FALLO', 'Artículo sin definir', ''), ('X9', '', '')")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbVArticuloFalloImp'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('AlbVArticuloFalloImp', 'FALLO', '*', '*', '*')")
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            Base.Llamar(f, "BLineas_Click", Base.Ctl(f, "BLineas"), EventArgs.Empty)
            Dim cod = f._CodigoPedido
            f.Dispose()
            Assert.Equal(1, b.Core.Empresa.Docs.AlbV.GrabarLineaPedido(cod, CodArt:="X9", UdsPedido:=1, KgsPedido:=12.5, Precio:=4))
            Assert.Equal("FALLO|X9", b.Valor("SELECT COD_ARTICULO || '|' || CONCEPTO FROM " & b.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    ' An order whose delete does not go through stays whole: here an event of the order's delete
    ' takes its header away first, so the order's own delete finds none and all is undone, its
    ' stock movement as well.
    <Fact>
    Public Sub UnPedidoQueNoSeLlegaABorrarConservaSusMovimientosDeAlmacen()
        Using b As New Base
            Datos(b)
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            Base.Llamar(f, "BLineas_Click", Base.Ctl(f, "BLineas"), EventArgs.Empty)
            Dim cod = f._CodigoPedido
            f.Dispose()
            Dim tipo = __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AV
            Assert.True(b.Core.Empresa.Almacen.PorSaldos.RegistrarNuevoMovimiento("ALM1", #1/10/2026#, tipo, cod, "A1", 1, 12.5, 0, "", ""))
            Dim tabla = b.Core.Empresa.Docs.TablaAlbVCab
            b.Sql("DELETE FROM UT_Eventos WHERE Tipo='Doc_PedV'")
            b.Sql("INSERT INTO UT_Eventos (Tipo, Desencadenador, Nombre, Accion, Orden) VALUES ('Doc_PedV', 'Borrar', 'Archivar', 'DELETE FROM " & tabla & " WHERE COD_PEDIDO={COD_PEDIDO}', 1)")
            Try
                Assert.False(b.Core.Empresa.Docs.AlbV.BorrarWin(cod, False))
            Finally
                b.Sql("DELETE FROM UT_Eventos WHERE Tipo='Doc_PedV'")
            End Try
            Assert.Equal("1|1", b.Valor("SELECT (SELECT COUNT(*) FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "') || '|' || (SELECT COUNT(*) FROM AL_Movim WHERE TipoMov='AV' AND Documento='" & cod & "')"))
        End Using
    End Sub

    ' A maquila order that settles lots: answering No to its delete keeps the order and its lots
    ' marked as settled by it.
    <Fact>
    Public Sub UnPedidoDeMaquilaNoSeBorraSiSeContestaNo()
        Using b As New Base
            Datos(b)
            Dim f = b.Mostrar(New FAlbVEditar(b.Core) With {._CodigoPedido = "", ._CodTercero = "C1", ._CodCentro = "", ._TipoTercero = "CLI", ._EsPedido = False, ._EsAlbaranDirecto = True})
            Base.Llamar(f, "BLineas_Click", Base.Ctl(f, "BLineas"), EventArgs.Empty)
            Dim cod = f._CodigoPedido
            f.Dispose()
            Dim tabla = b.Core.Empresa.Docs.TablaAlbVCab
            b.Sql("UPDATE " & tabla & " SET Origen='MQ_V' WHERE COD_PEDIDO='" & cod & "'")
            b.Sql("DELETE FROM MV_Partidas WHERE FraVMatanza='" & cod & "'")
            b.Sql("INSERT INTO MV_Partidas (Empresa, FraVMatanza) VALUES ('EMP1', '" & cod & "')")
            b.Dialogos.Respuesta = DialogResult.No
            Assert.False(b.Core.Empresa.Docs.AlbV.BorrarWin(cod, False))
            Assert.Equal("1|1", b.Valor("SELECT (SELECT COUNT(*) FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "') || '|' || (SELECT COUNT(*) FROM MV_Partidas WHERE FraVMatanza='" & cod & "')"))
        End Using
    End Sub

    ' The jobs the default printer has completed: the number of the last one, as CUPS keeps only the
    ' last 500 in its history.
    Private Shared Function Trabajos() As Integer
        Dim p = Process.Start(New ProcessStartInfo("lpstat", "-W completed -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim s = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return s.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) CInt(Val(l.Split(" "c)(0).Split("-"c).Last()))).DefaultIfEmpty(0).Max()
    End Function

    ' Types a value in a cell of the lines as the user does: enters the cell, types, moves on.
    Private Shared Sub Escribir(f As Form, g As StrControles.StrGrid, columna As Integer, valor As String)
        Dim d = g.StrGr
        d.CurrentCell = d.Item(columna, 0)
        d.BeginEdit(True)
        d.EditingControl.Text = valor
        d.NotifyCurrentCellDirty(True)
        d.CurrentCell = d.Item(If(columna = 1, 2, 1), 0)
        Base.Pausa(50)
    End Sub

End Class

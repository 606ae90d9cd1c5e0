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

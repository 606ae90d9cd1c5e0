''' <summary>The rules the print engine rests on: the query of a section, the placeholders, the amount in words, the connection text, hit tests and styles.</summary>
Public Class ReglasTests

    <Fact>
    Public Sub SqlSeccion_JuntaCondicionesYUsaLasTablasDelInforme()
        Using b As New Base
            Dim inf As New __Informe(b.Db, "CLI", "COD='C1'", Nothing, False)
            ' The two conditions are each wrapped in parentheses and joined with AND. The True
            ' flag adds DISTINCT, and COD is both the field list and the order.
            Dim sql As String = DimeSqlSeccion(inf, True, "COD", "CLIENTES", "", "", "IMPORTE>0", "COD='C1'", Nothing, "", "COD", "", 1, SL.__DB.TiposConexion.SqlServer)
            Assert.Equal("SELECT DISTINCT COD FROM CLIENTES WHERE (IMPORTE>0) AND (COD='C1') ORDER BY COD", sql)
            ' With no fields, tables or own query, no SQL is built and the result is an empty
            ' string.
            Assert.Equal("", DimeSqlSeccion(inf, False, "", "", "", "", "", "", Nothing, "", "", "", 1, SL.__DB.TiposConexion.SqlServer))

            ' A ZI_TABLAS row gives the report a table with an alias and a relation.
            ' LeerDatosTablas reloads them, so the next query takes its FROM and WHERE from that
            ' row.
            b.Fila("ZI_TABLAS", {"INFORME", "TABLA", "ALIAS", "RELACION"}, {"CLI", "CLIENTES", "C", "C.IMPORTE>100"})
            inf.LeerDatosTablas()
            sql = DimeSqlSeccion(inf, False, "C.COD", "", "", "", "", "", Nothing, "", "", "", 1, SL.__DB.TiposConexion.SqlServer)
            Assert.Equal("SELECT C.COD FROM CLIENTES C WHERE (C.IMPORTE>100)", sql)
            ' C1 (1234.5) and C2 (250) pass C.IMPORTE>100, while C3 (99.95) does not.
            Assert.Equal("C1", b.Db.DimeValorCampo(sql))
        End Using
    End Sub

    <Fact>
    Public Sub SqlSeccion_PropiaRecibeLaCondicion()
        Using b As New Base
            Dim inf As New __Informe(b.Db, "CLI", "", Nothing, False)
            ' The section's own query receives the condition COD='C3', so it returns that
            ' customer's name.
            Dim sql As String = DimeSqlSeccion(inf, False, "", "", "", "", "", "COD='C3'", Nothing, "", "", "SELECT NOMBRE FROM CLIENTES", 1, SL.__DB.TiposConexion.SqlServer)
            Assert.Equal("Jamones Ruiz", b.Db.DimeValorCampo(sql))
        End Using
    End Sub

    <Fact>
    Public Sub Variables_TextoNumeroYPrograma()
        ' Both @@T1@@ and §t01 take item 1 of the texts, "x". Item 0, the empty string, is never
        ' used.
        Assert.Equal("A-x-x", ReemplazaVariablesTexto("A-@@T1@@-§t01", {"", "x"}))
        ' @@N1:0.00@@ formats item 1, 1.5, as 1.50, and @@N2@@ gives 2. @@X1@@ takes the first of
        ' the values passed after the array, 3.
        Assert.Equal("1.50|2|3", ReemplazaVariablesNumericas("@@N1:0.00@@|@@N2@@|@@X1@@", {0, 1.5, 2}, 3, 0, 0, 0))
        Dim vars() As String = {"Empresa=EMP1", "Nombre=O'X"}
        ' The :TSQL format quotes the value and doubles its apostrophe, so O'X becomes 'O''X'.
        Assert.Equal("E='EMP1' AND N='O''X'", ReemplazaVariablesPrograma("E=@@P.Empresa:TSQL@@ AND N=@@P.Nombre:TSQL@@", vars, Nothing, 1, SL.__DB.TiposConexion.SqlServer))
        ' E.Copia takes the copy number passed in, 2, and E.Informe takes the report code.
        Assert.Equal("copia 2 de CLI", ReemplazaVariablesPrograma("copia @@E.Copia@@ de @@E.Informe@@", vars, New __Informe(Nothing, "CLI", "", Nothing, False), 2, SL.__DB.TiposConexion.SqlServer))
        ' A program variable that is not in the list is left as written.
        Assert.Equal("@@P.Otra@@", ReemplazaVariablesPrograma("@@P.Otra@@", vars, Nothing, 1, SL.__DB.TiposConexion.SqlServer))
    End Sub

    <Fact>
    Public Sub ImporteEnLetra()
        Assert.Equal("CIENTO VEINTITRES EUROS CON CUARENTA Y CINCO CENTIMOS", DimeTotalEnLetra(123.45, 2, "euros", "centimos", "###", "###"))
        ' With no cents, no "CON ... CENTIMOS" part is added.
        Assert.Equal("CIEN EUROS", DimeTotalEnLetra(100, 2, "euros", "centimos"))
        ' VEINTIUN loses its final O before MIL, and 1500000 reads UN MILLON.
        Assert.Equal("VEINTIUN MIL DOSCIENTOS UNO", NumeroEnLetra(21201))
        Assert.Equal("UN MILLON QUINIENTOS MIL", NumeroEnLetra(1500000))
    End Sub

    <Fact>
    Public Sub Conexion_TipoYCadena()
        ' A SQL Server string is returned unchanged, while a SQLite one gets a
        ' TipoConexion=SQLite; prefix.
        Assert.Equal("server=.;database=X", FormaCadenaConexion("server=.;database=X", SL.__DB.TiposConexion.SqlServer))
        Dim cfg As String = FormaCadenaConexion("Data Source=/tmp/" & Guid.NewGuid.ToString("N") & ".db", SL.__DB.TiposConexion.SQLite)
        Assert.StartsWith("TipoConexion=SQLite;", cfg)
        Dim db As SW.__DB = Nothing, rec As __Recursos = Nothing
        ' IniciarBaseDatos fills db and rec through its ByRef arguments and returns False for an
        ' empty configuration.
        Assert.True(IniciarBaseDatos(db, cfg, rec))
        Assert.Equal(SL.__DB.TiposConexion.SQLite, db.TipoConexion)
        Assert.NotNull(rec)
        Assert.False(IniciarBaseDatos(db, "", rec))
    End Sub

    <Fact>
    Public Sub Colecciones_PosicionClaveYObjetoBajoElPunto()
        Using b As New Base
            ' The new M object covers X 0.5 to 2 and Y 0 to 1, so the point (1.1, 0.5) lies inside
            ' it and outside the section's other objects.
            b.Objeto(2, 4, "M", "", 0.5, 0, 2, 1)
            Dim inf As New __Informe(b.Db, "CLI", "", Nothing, False)
            Dim objetos As ColObjetos = inf.ColSecciones(2).ColObjetos
            Assert.Same(inf.ColSecciones("S2"), inf.ColSecciones(2))
            Dim tipo As String = "", indice As Integer
            Assert.Equal(4, objetos.DimeObjeto(1.1, 0.5, tipo, indice))
            Assert.Equal("M", tipo)
            ' Objects are keyed "section~object", so "2~4" and the returned index reach the same
            ' object.
            Assert.Same(objetos("2~4"), objetos(indice))
            ' A point outside every object returns 0 and resets the index to 0.
            Assert.Equal(0, objetos.DimeObjeto(10, 10, tipo, indice))
            Assert.Equal(0, indice)
        End Using
    End Sub

    <Fact>
    Public Sub Estilos_DelInformeAntesQueLosComunes()
        Using b As New Base
            b.Fila("ZI_ESTILOS", {"ESTILO", "INFORME", "NOMBRE", "FUENTE", "TAMANO", "NEGRITA"}, {"TIT", "-TODOS-", "Comun", "Arial", 20, 0})
            b.Fila("ZI_ESTILOS", {"ESTILO", "INFORME", "NOMBRE", "FUENTE", "TAMANO", "NEGRITA"}, {"TIT", "CLI", "Propio", "Arial", 14, 1})
            Dim inf As New __Informe(b.Db, "CLI", "", Nothing, False)
            Dim f As Font = Nothing
            Assert.True(inf.ColEstilos.AplicarEstilo("TIT", f))
            Assert.Equal(14, CInt(f.SizeInPoints))
            Assert.True(f.Bold)
            ' An unknown style returns False, and the font is left at 10 points.
            Assert.False(inf.ColEstilos.AplicarEstilo("OTRO", f))
            Assert.Equal(10, CInt(f.SizeInPoints))
        End Using
    End Sub

    <Fact>
    Public Sub CodigoBarras_FormatoGenerador()
        Assert.IsType(Of DevExpress.XtraPrinting.BarCode.EAN13Generator)(__CodigoBarras.__Generador("EAN13", True))
        ' The second argument turns the checksum off, and 2.5 becomes the wide-to-narrow ratio.
        Dim c39 = Assert.IsType(Of DevExpress.XtraPrinting.BarCode.Code39Generator)(__CodigoBarras.__Generador("C:39-Normal", False, 2.5))
        Assert.Equal(2.5F, c39.WideNarrowRatio)
        Assert.False(c39.CalcCheckSum)
        ' An empty format gives a Code128 generator.
        Assert.IsType(Of DevExpress.XtraPrinting.BarCode.Code128Generator)(__CodigoBarras.__Generador("", True))
        Assert.True(__CodigoBarras.__TieneWideNarrowRatio("Code39"))
        Assert.False(__CodigoBarras.__TieneWideNarrowRatio("EAN13"))
    End Sub

    <Fact>
    Public Sub Recursos_NumeroNuevoTrasElMayor()
        Using b As New Base
            Dim rec As New __Recursos(b.Db)
            ' Each save under the same report, section and object takes the next number after the
            ' highest: 1, 2, 3.
            Assert.Equal(1, rec.GuardarNuevo("CLI", 2, 3, __Recursos.tipos.Grafico, "Barras", "A"))
            Assert.Equal(2, rec.GuardarNuevo("CLI", 2, 3, __Recursos.tipos.Grafico, "Barras", "B"))
            Assert.Equal(3, rec.GuardarNuevo("CLI", 2, 3, __Recursos.tipos.Grafico, "Barras", "C"))
        End Using
    End Sub

    <Fact>
    Public Sub InformeInexistente_NoSeImprime()
        Using b As New Base
            Dim ci As New ControlImpresion(b.Db)
            Assert.False(ci.ExisteInforme("NOHAY"))
            Assert.True(ci.ExisteInforme("CLI"))
            ' With no document added by NuevoDocumento, ImprimeDocumentos has nothing to print and
            ' returns False.
            Assert.False(ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion))
        End Using
    End Sub
End Class

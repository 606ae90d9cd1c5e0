' Checks the string helpers from StrExtensiones and SL.Datos. They cover taking fields off a
' string in place, text between markers, SQL quoting, fixed widths, code increments, control
' codes, row templates, lot dates, and inline arithmetic and conditions.
Imports StrExtensiones

' Text helpers as the parts use them: taking pieces of codes, placeholders and fixed-width lines.
Public Class TextosTests

    <Fact>
    Public Sub VCadConsumeLaCadenaPiezaAPieza()
        Dim c = "OP1,PT2,,7"
        ' VCad returns the text up to the separator and cuts it and the separator from c. Repeated
        ' calls therefore walk the fields, and an empty field gives "".
        Assert.Equal("OP1", SL.Datos.VCad(c, ","))
        Assert.Equal("PT2", SL.Datos.VCad(c, ","))
        Assert.Equal("", SL.Datos.VCad(c, ","))
        Assert.Equal("7", SL.Datos.VCad(c, ","))
        Assert.Equal("", c)
        ' An empty separator is a space: the code of a combo item "CODE  Name".
        Dim item = "A12   Cliente"
        ' Only the part before the spaces comes back.
        Assert.Equal("A12", SL.Datos.VCad(item, ""))
        Dim r = "12,ab"
        ' VCadR works from the right end: it returns the last field and leaves the rest.
        Assert.Equal("ab", SL.Datos.VCadR(r, ","))
        Assert.Equal("12", r)
    End Sub

    <Fact>
    Public Sub TextoEntreTextoYComillasSql()
        Assert.Equal("yyMMdd", "Lote {Now:yyMMdd} fin".STR_TextoEntreTexto("{Now:", "}"))
        Assert.Equal("", "sin marcas".STR_TextoEntreTexto("{", "}"))
        ' An opening marker with no closing marker gives "", the same as no marker at all.
        Assert.Equal("", "{abierto".STR_TextoEntreTexto("{", "}"))
        Assert.Equal("'O''Neil'", "O'Neil".SQL_EntreComillas)
        ' Nothing is quoted as an empty SQL literal.
        Assert.Equal("''", CStr(Nothing).SQL_EntreComillas)
    End Sub

    <Fact>
    Public Sub AnchosFijos()
        Assert.Equal("AB   ", "AB".STR_PonEspacios(5))
        Assert.Equal("   AB", "AB".STR_PonEspacios(5, True))
        ' Text longer than the width is left whole unless the third flag is set, in which case it
        ' is cut.
        Assert.Equal("ABCDEF", "ABCDEF".STR_PonEspacios(3))
        Assert.Equal("ABC", "ABCDEF".STR_PonEspacios(3, False, True))
        Assert.Equal("ABC", "ABCDEF".AjustaLongitud(3))
        Assert.Equal("AB ", "AB".AjustaLongitud(3))
    End Sub

    <Fact>
    Public Sub CodigosYCaracteresDeControl()
        ' The numeric tail is incremented and keeps its width (0009 becomes 0010). All-digit codes
        ' grow a digit, and a code without digits gets a 1 appended.
        Assert.Equal("A0010", "A0009".STR_IncrementaCodigo)
        Assert.Equal("100", "99".STR_IncrementaCodigo)
        Assert.Equal("X1", "X".STR_IncrementaCodigo)
        ' Each @<n> becomes the character with code n: 2 is STX and 13 is CR.
        Assert.Equal(ChrW(2) & "P" & vbCr, "@<2>P@<13>".STR_ReemplazaCodigosAscii("@<", ">"))
        ' The checksum is the XOR of the characters: 2 Xor 80 gives 82, which is "R".
        Assert.Equal(ChrW(2 Xor AscW("P"c)), (ChrW(2) & "P").STR_XOR_CheckSum)
    End Sub

    <Fact>
    Public Sub CamposDeUnaFilaEnUnaPlantilla()
        Dim dt As New DataTable
        dt.Columns.Add("NOMBRE")
        dt.Columns.Add("ALTA", GetType(Date))
        dt.Rows.Add("O'Neil", New Date(2024, 3, 5))
        Dim t = "Hola ##nombre##, alta ##ALTA## ##OTRO##"
        ' Field names match without regard to case, and unknown markers stay as they are. With
        ' False the value goes in unquoted, and dates use the short date format.
        SL.Datos.ReemplazarCamposEntreTexto(t, dt.Rows(0), SL.__DB.TiposConexion.SqlServer, "##", "##", False)
        Assert.Equal("Hola O'Neil, alta " & New Date(2024, 3, 5).ToString("d") & " ##OTRO##", t)
        Dim s = "WHERE N=##NOMBRE##"
        ' With True the value is quoted for SQL and its apostrophe is doubled.
        SL.Datos.ReemplazarCamposEntreTexto(s, dt, SL.__DB.TiposConexion.SqlServer, "##", "##", True)
        Assert.Equal("WHERE N='O''Neil'", s)
    End Sub

    <Fact>
    Public Sub FechasDeLotes()
        Dim f As New Date(2021, 1, 3)
        ' f is the third day of its year, padded to three digits.
        Assert.Equal("003", SL.Datos.Fecha.DiaJuliano_s(f))
        ' f is a Sunday that still belongs to week 53 of the previous year, and the Monday after
        ' it starts week 1. Sunday is day 7 with letter D.
        Assert.Equal(53, SL.Datos.Fecha.Semana(f))
        Assert.Equal(1, SL.Datos.Fecha.Semana(New Date(2021, 1, 4)))
        Assert.Equal(7, SL.Datos.Fecha.DiaSemanaNumero(f))
        Assert.Equal("D", SL.Datos.Fecha.DiaSemanaLetra(f))
        Assert.Equal("Log_20210103", SL.Datos.Fecha.ReemplazarVariableFecha("Log_{Now:yyyyMMdd}", "Now", f))
    End Sub

    <Fact>
    Public Sub OperacionesYCondiciones()
        ' @[...] is evaluated, and 2*3.5 is written as 7 without decimals.
        Assert.Equal("Total 7", SL.Datos.ReemplazarOperaciones("Total @[2*3.5]"))
        ' An expression that does not parse is left untouched.
        Assert.Equal("x @[2*] y", SL.Datos.ReemplazarOperaciones("x @[2*] y"))
        Assert.True(SL.Datos.ValidarExpresion("0<=1"))
        Assert.False(SL.Datos.ValidarExpresion("'A'='B'"))
        ' An empty condition counts as true.
        Assert.True(SL.Datos.ValidarExpresion(""))
    End Sub
End Class

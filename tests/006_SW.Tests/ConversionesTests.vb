' Checks the StrExtensiones helpers the screens use to convert values. The _O forms take an Object
' and give 0, False or the given default for Nothing, DBNull, empty or unreadable text. The String
' forms accept either decimal separator, and Valor(Of T) reads a DataRow cell by index or by name.
Imports StrExtensiones

' The parts convert cells and typed text through these extensions and never expect an exception.
Public Class ConversionesTests

    <Fact>
    Public Sub NadaNuloYTextoMaloDanCero()
        ' "1,2,3" holds two separators, so it cannot be read as one number and converts like bad
        ' text.
        For Each v As Object In {Nothing, DBNull.Value, "", "abc", "1,2,3"}
            Assert.Equal(0, A_Integer_O(v))
            Assert.Equal(0.0, A_Double_O(v))
            Assert.Equal(0D, A_Decimal_O(v))
            Assert.False(A_Boolean_O(v))
        Next
        Assert.Equal("x", A_Texto_O(DBNull.Value, "x"))
    End Sub

    <Fact>
    Public Sub LosNumerosSeLeenConCualquierSeparador()
        Assert.Equal(12.5, "12,5".A_Double)
        Assert.Equal(12.5, " 12.5 ".A_Double)
        Assert.Equal(1234.5D, "1.234,5".A_Decimal)
        Assert.Equal(1234.5D, "1,234.5".A_Decimal)
        ' "-3,9" gives -3: the fraction is dropped toward zero, not rounded to -4.
        Assert.Equal(-3, "-3,9".A_Integer)
        ' 99999999999 is beyond Integer, so A_Integer yields 0 while A_Long keeps the value.
        Assert.Equal(0, "99999999999".A_Integer)
        Assert.Equal(99999999999L, "99999999999".A_Long)
        Assert.Equal(7, A_Integer(CObj(7)))
    End Sub

    <Fact>
    Public Sub LosLogicosAceptanLasFormasHabituales()
        For Each t In {"1", "-1", "True", "s", "Sí", "X"}
            Assert.True(t.A_Boolean, t)
        Next
        For Each t In {"0", "False", "N", "no"}
            Assert.False(t.A_Boolean, t)
        Next
        Assert.True(A_Boolean_O(True))
    End Sub

    <Fact>
    Public Sub ValorDeUnaFilaNulaEsElDefectoDelTipo()
        Dim dt As New DataTable
        dt.Columns.Add("n", GetType(Decimal))
        dt.Rows.Add(DBNull.Value)
        dt.Rows.Add(2.5D)
        Assert.Equal(0D, dt.Rows(0).Valor(Of Decimal)(0))
        Assert.Equal(2.5D, dt.Rows(1).Valor(Of Decimal)("n"))
    End Sub
End Class

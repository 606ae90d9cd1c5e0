''' <summary>
''' A quantity in words: the whole part with the currency name, then, when the decimals asked for
''' are not zero, the connector ("con", "and", "et" unless one is given) and the decimal part with
''' its name. Latin gives the words in French (the window offers it as "Francés").
''' </summary>
Public Class __Numero_A_Texto

    ''' <summary>
    ''' The values 0, 1 and 2 index the three-word arrays for the sign and the connector in
    ''' CantidadEnLetra, so this order must match theirs.
    ''' </summary>
    Public Enum Idiomas
        Castellano
        Ingles
        Latin
    End Enum

    ''' <summary>
    ''' When empty, no currency name is written and Spanish keeps the full form (uno, veintiuno);
    ''' the decimal name works the same way for the fraction.
    ''' </summary>
    Public Property Moneda_ParteEntera As String = ""
    Public Property Moneda_ParteDecimal As String = ""

    Public Function CantidadEnLetra(numero As Double, idioma As Idiomas, decimales As Short, Optional mayusculas As Boolean = False,
                                    Optional conector As String = "") As String
        If decimales < 0 Then decimales = 0
        ' Math.Round on a Decimal rounds half to even, so 0.125 with 2 decimals gives 0.12; the
        ' cap of 28 is the most decimals a Decimal can be rounded to.
        Dim redondeado As Decimal = Math.Round(CDec(Math.Abs(numero)), Math.Min(CInt(decimales), 28))
        Dim entero As Long = CLng(Math.Truncate(redondeado))
        ' The fraction becomes a whole number of that many digits: 12.05 with 2 decimals gives
        ' entero 12 and fraccion 5, read as doce con cinco. The scale is capped at 18 so it fits a
        ' Long.
        Dim fraccion As Long = CLng((redondeado - entero) * CDec(10 ^ Math.Min(CInt(decimales), 18)))
        Dim conUnidad As Boolean = Moneda_ParteEntera <> ""
        ' The sign word is added only when the rounded value is not zero, so -0.001 with 2
        ' decimals reads cero, never menos cero.
        Dim texto As String = If(numero < 0 AndAlso redondeado > 0, {"menos ", "minus ", "moins "}(idioma), "") & Palabras(entero, idioma, conUnidad)
        If conUnidad Then texto &= " " & Moneda_ParteEntera
        ' A fraction of zero, as in 12.00, writes nothing after the whole part.
        If fraccion > 0 Then
            If conector = "" Then conector = {"con", "and", "et"}(idioma)
            texto &= " " & conector & " " & Palabras(fraccion, idioma, Moneda_ParteDecimal <> "")
            If Moneda_ParteDecimal <> "" Then texto &= " " & Moneda_ParteDecimal
        End If
        Return If(mayusculas, texto.ToUpper, texto)
    End Function

    ''' <summary>A whole number in words; unidad: a noun follows (Spanish "veintiún euros").</summary>
    Public Shared Function Palabras(n As Long, idioma As Idiomas, Optional unidad As Boolean = False) As String
        Select Case idioma
            Case Idiomas.Ingles : Return Ingles(n)
            Case Idiomas.Latin : Return Frances(n)
            ' Only Spanish shortens the number, and only when a unit noun follows it.
            Case Else : Return If(unidad, Apocope(Castellano(n)), Castellano(n))
        End Select
    End Function

#Region "Castellano"
    Private Shared ReadOnly EsUnidades() As String = {"cero", "uno", "dos", "tres", "cuatro", "cinco", "seis", "siete", "ocho", "nueve", "diez",
        "once", "doce", "trece", "catorce", "quince", "dieciséis", "diecisiete", "dieciocho", "diecinueve", "veinte",
        "veintiuno", "veintidós", "veintitrés", "veinticuatro", "veinticinco", "veintiséis", "veintisiete", "veintiocho", "veintinueve"}
    Private Shared ReadOnly EsDecenas() As String = {"", "", "", "treinta", "cuarenta", "cincuenta", "sesenta", "setenta", "ochenta", "noventa"}
    Private Shared ReadOnly EsCentenas() As String = {"", "ciento", "doscientos", "trescientos", "cuatrocientos", "quinientos", "seiscientos",
        "setecientos", "ochocientos", "novecientos"}

    Private Shared Function Apocope(s As String) As String
        ' Checked before the plain uno case, since veintiuno also ends in uno and would otherwise
        ' lose its accent: veintiún, but treinta y uno becomes treinta y un.
        If s.EndsWith("veintiuno") Then Return s.Substring(0, s.Length - 3) & "ún"
        If s.EndsWith("uno") Then Return s.Substring(0, s.Length - 1)
        Return s
    End Function

    ''' <summary>
    ''' Splits into millions, thousands and a rest below 1000. Millions recurse, so 2,000,000,000
    ''' reads dos mil millones. Example: 21,001,500 gives veintiún millones, mil, quinientos.
    ''' </summary>
    Private Shared Function Castellano(n As Long) As String
        If n < 1000 Then Return EsMenorMil(CInt(n))
        Dim partes As New List(Of String)
        Dim millones As Long = n \ 1000000, miles As Integer = CInt((n Mod 1000000) \ 1000), resto As Integer = CInt(n Mod 1000)
        If millones = 1 Then partes.Add("un millón")
        If millones > 1 Then partes.Add(Apocope(Castellano(millones)) & " millones")
        If miles = 1 Then partes.Add("mil")
        ' Thousands take the short form, so 21,000 reads veintiún mil, while exactly 1,000 reads
        ' mil, never un mil.
        If miles > 1 Then partes.Add(Apocope(EsMenorMil(miles)) & " mil")
        If resto > 0 Then partes.Add(EsMenorMil(resto))
        Return String.Join(" ", partes)
    End Function

    ''' <summary>
    ''' Up to 29 each number is a single word from the table; from 30 it is the ten plus y and the
    ''' unit, so 45 reads cuarenta y cinco. An empty rest lets 200 read doscientos, 0 alone reads
    ''' cero, and 100 is the only case that gives cien, since 101 reads ciento uno.
    ''' </summary>
    Private Shared Function EsMenorMil(n As Integer) As String
        If n = 100 Then Return "cien"
        Dim r As Integer = n Mod 100
        Dim texto As String = If(r < 30, If(r = 0 AndAlso n > 0, "", EsUnidades(r)), EsDecenas(r \ 10) & If(r Mod 10 > 0, " y " & EsUnidades(r Mod 10), ""))
        If n >= 100 Then texto = (EsCentenas(n \ 100) & " " & texto).Trim
        Return texto
    End Function
#End Region

#Region "Inglés"
    Private Shared ReadOnly EnUnidades() As String = {"zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine", "ten",
        "eleven", "twelve", "thirteen", "fourteen", "fifteen", "sixteen", "seventeen", "eighteen", "nineteen"}
    Private Shared ReadOnly EnDecenas() As String = {"", "", "twenty", "thirty", "forty", "fifty", "sixty", "seventy", "eighty", "ninety"}

    ''' <summary>
    ''' Scales run from the largest down, each count written by recursion: 1,234,567 gives one
    ''' million two hundred thirty-four thousand five hundred sixty-seven, with no "and".
    ''' </summary>
    Private Shared Function Ingles(n As Long) As String
        If n = 0 Then Return "zero"
        Dim partes As New List(Of String)
        For Each escala In {(1000000000000L, "trillion"), (1000000000L, "billion"), (1000000L, "million"), (1000L, "thousand")}
            If n >= escala.Item1 Then
                partes.Add(Ingles(n \ escala.Item1) & " " & escala.Item2)
                n = n Mod escala.Item1
            End If
        Next
        If n >= 100 Then
            partes.Add(EnUnidades(CInt(n \ 100)) & " hundred")
            n = n Mod 100
        End If
        If n > 0 Then partes.Add(If(n < 20, EnUnidades(CInt(n)), EnDecenas(CInt(n \ 10)) & If(n Mod 10 > 0, "-" & EnUnidades(CInt(n Mod 10)), "")))
        Return String.Join(" ", partes)
    End Function
#End Region

#Region "Francés"
    ''' <summary>
    ''' The table stops at 16, because 17 to 19 are built as dix- plus a unit.
    ''' </summary>
    Private Shared ReadOnly FrUnidades() As String = {"zéro", "un", "deux", "trois", "quatre", "cinq", "six", "sept", "huit", "neuf", "dix",
        "onze", "douze", "treize", "quatorze", "quinze", "seize"}
    Private Shared ReadOnly FrDecenas() As String = {"", "", "vingt", "trente", "quarante", "cinquante", "soixante"}

    ''' <summary>
    ''' Million takes an s when plural; thousand is mille on its own for 1,000, never un mille.
    ''' </summary>
    Private Shared Function Frances(n As Long) As String
        If n < 1000 Then Return FrMenorMil(CInt(n))
        Dim partes As New List(Of String)
        Dim millones As Long = n \ 1000000, miles As Integer = CInt((n Mod 1000000) \ 1000), resto As Integer = CInt(n Mod 1000)
        If millones > 0 Then partes.Add(Frances(millones) & If(millones = 1, " million", " millions"))
        If miles = 1 Then partes.Add("mille")
        ' Before mille the plural s is dropped: 200,000 reads deux cent mille and 80,000 reads
        ' quatre-vingt mille.
        If miles > 1 Then partes.Add(FrMenorMil(miles).Replace("cents", "cent").Replace("vingts", "vingt") & " mille")
        If resto > 0 Then partes.Add(FrMenorMil(resto))
        Return String.Join(" ", partes)
    End Function

    Private Shared Function FrMenorMil(n As Integer) As String
        Dim c As Integer = n \ 100, r As Integer = n Mod 100
        If c = 0 Then Return FrMenorCien(r)
        ' Cent takes an s only when plural and nothing follows: 200 reads deux cents, 201 reads
        ' deux cent un, and 100 reads cent.
        Dim texto As String = If(c = 1, "cent", FrUnidades(c) & " cent" & If(r = 0, "s", ""))
        Return If(r = 0, texto, texto & " " & FrMenorCien(r))
    End Function

    Private Shared Function FrMenorCien(n As Integer) As String
        If n <= 16 Then Return FrUnidades(n)
        ' For example, 17 reads dix-sept.
        If n < 20 Then Return "dix-" & FrUnidades(n - 10)
        Dim d As Integer = n \ 10, u As Integer = n Mod 10
        Select Case d
            ' The seventies are soixante plus 10 to 19: 70 reads soixante-dix, 71 reads soixante
            ' et onze, and 77 reads soixante-dix-sept.
            Case 7 : Return "soixante" & If(u = 1, " et onze", "-" & FrMenorCien(10 + u))
            ' Eighty alone keeps its s; 81 reads quatre-vingt-un, with no et.
            Case 8 : Return If(u = 0, "quatre-vingts", "quatre-vingt-" & FrUnidades(u))
            ' The nineties are quatre-vingt- plus 10 to 19, so 91 reads quatre-vingt-onze.
            Case 9 : Return "quatre-vingt-" & FrMenorCien(10 + u)
        End Select
        ' The tens table runs only to soixante, since 70 to 99 return above; a unit of 1 takes et,
        ' as in vingt et un.
        Return FrDecenas(d) & If(u = 0, "", If(u = 1, " et un", "-" & FrUnidades(u)))
    End Function
#End Region

End Class

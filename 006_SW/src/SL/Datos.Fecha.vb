Imports System.Globalization

Namespace SL
Partial Public Class Datos
    ''' <summary>
    ''' Date helpers used in lot codes and labels: day of the year ("juliano"), week number,
    ''' weekday as number (1 = Monday ... 7 = Sunday) or letter (L M X J V S D).
    ''' </summary>
    Public Class Fecha
        Public Shared Function DiaJuliano(f As Date) As Integer
            Return f.DayOfYear
        End Function

        ''' <summary>Day of the year with three digits, e.g. 5 February gives "036".</summary>
        Public Shared Function DiaJuliano_s(f As Date) As String
            Return f.DayOfYear.ToString("000")
        End Function

        ''' <summary>ISO 8601 week number (weeks start on Monday; week 1 holds the first Thursday).</summary>
        Public Shared Function Semana(f As Date) As Integer
            Dim d As DayOfWeek = CultureInfo.InvariantCulture.Calendar.GetDayOfWeek(f)
            If d >= DayOfWeek.Monday AndAlso d <= DayOfWeek.Wednesday Then f = f.AddDays(3)
            Return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(f, CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
        End Function

        Public Shared Function DiaSemanaNumero(f As Date) As Integer
            Dim d As Integer = CInt(f.DayOfWeek)
            Return If(d = 0, 7, d)
        End Function

        Public Shared Function DiaSemanaLetra(f As Date) As String
            Return "LMXJVSD".Substring(DiaSemanaNumero(f) - 1, 1)
        End Function

        Public Shared Function TieneHora(f As Date) As Boolean
            Return f.TimeOfDay.Ticks <> 0
        End Function

        ''' <summary>The date as text in the format given (short date by default).</summary>
        Public Shared Function sFecha(f As Date, Optional formato As String = "d") As String
            Return f.ToString(formato)
        End Function

        Public Shared Function Diferencia_Horas(desde As Date, hasta As Date) As Double
            Return (hasta - desde).TotalHours
        End Function

        Public Shared Function Diferencia_Segundos(desde As Date, hasta As Date) As Double
            Return (hasta - desde).TotalSeconds
        End Function

        ''' <summary>
        ''' Replaces apertura &amp; variable &amp; cierre with fecha, and apertura &amp; variable
        ''' &amp; separadorFormato &amp; format &amp; cierre with fecha in that format, e.g.
        ''' "{Now:yyyyMMdd}". The plain form gives the short date.
        ''' </summary>
        Public Shared Function ReemplazarVariableFecha(texto As String, variable As String, fecha As Date,
                                                       Optional apertura As String = "{", Optional cierre As String = "}",
                                                       Optional separadorFormato As String = ":") As String
            If texto Is Nothing Then Return ""
            Dim inicio As String = apertura & variable
            Dim p As Integer = texto.IndexOf(inicio, StringComparison.OrdinalIgnoreCase)
            Dim vueltas As Integer = 0
            While p >= 0 AndAlso vueltas < 100
                vueltas += 1
                Dim q As Integer = texto.IndexOf(cierre, p + inicio.Length, StringComparison.Ordinal)
                If q < 0 Then Exit While
                Dim resto As String = texto.Substring(p + inicio.Length, q - p - inicio.Length)
                Dim valor As String
                If resto = "" Then
                    valor = fecha.ToString("d")
                ElseIf resto.StartsWith(separadorFormato) Then
                    valor = fecha.ToString(resto.Substring(separadorFormato.Length))
                Else
                    p = texto.IndexOf(inicio, q, StringComparison.OrdinalIgnoreCase)
                    Continue While
                End If
                texto = texto.Substring(0, p) & valor & texto.Substring(q + cierre.Length)
                p = texto.IndexOf(inicio, p + valor.Length, StringComparison.OrdinalIgnoreCase)
            End While
            Return texto
        End Function

        ''' <summary>
        ''' Replaces each apertura &amp; format &amp; cierre with the current date and time in that
        ''' format, e.g. "Export_{{yyyyMMdd}}.csv" with ("{{", "}}"). A format that gives no date
        ''' text is left as written.
        ''' </summary>
        Public Shared Function ReemplazaFechaActualEnTexto(texto As String, Optional apertura As String = "{{", Optional cierre As String = "}}") As String
            If texto Is Nothing Then Return ""
            Dim ahora As Date = Now
            Dim desde As Integer = 0
            Do
                Dim p As Integer = texto.IndexOf(apertura, desde, StringComparison.Ordinal)
                If p < 0 Then Exit Do
                Dim q As Integer = texto.IndexOf(cierre, p + apertura.Length, StringComparison.Ordinal)
                If q < 0 Then Exit Do
                Dim formato As String = texto.Substring(p + apertura.Length, q - p - apertura.Length)
                Dim valor As String
                Try
                    valor = ahora.ToString(formato)
                Catch ex As FormatException
                    valor = Nothing
                End Try
                If String.IsNullOrEmpty(valor) OrElse valor = formato Then
                    desde = q + cierre.Length
                Else
                    texto = texto.Substring(0, p) & valor & texto.Substring(q + cierre.Length)
                    desde = p + valor.Length
                End If
            Loop
            Return texto
        End Function
    End Class
End Class
End Namespace

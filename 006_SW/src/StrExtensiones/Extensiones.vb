Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Text.RegularExpressions

Namespace StrExtensiones
''' <summary>
''' Extension methods the parts call on text, values, tables, arrays and controls. Conversions
''' never throw: Nothing, DBNull and text that is not a number give 0 / False / "". The "_O"
''' forms (and the Object overloads) take any value, such as a table cell, as functions.
''' </summary>
Public Module Extensiones

#Region "Conversiones"
    ''' <summary>Decimal separator of the system ("," or ".").</summary>
    Public Function SYS_SeparadorDecimal() As String
        Return CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    End Function

    ''' <summary>
    ''' Reads a number written with either separator: "12,5" and "12.5" both give 12.5. When
    ''' both appear, the last one is the decimal separator and the other groups thousands
    ''' ("1.234,5" and "1,234.5" give 1234.5). Where the comma is the decimal separator, points
    ''' alone in groups of three group thousands, as Format(x, "#,##0") writes them ("46.588" gives 46588; "0.125" stays 0.125).
    ''' </summary>
    Private Function LeerNumero(texto As String, ByRef resultado As Decimal) As Boolean
        resultado = 0
        If texto Is Nothing Then Return False
        Dim t As String = texto.Trim.Replace(" ", "")
        If t = "" Then Return False
        Dim pc As Integer = t.LastIndexOf(","c), pp As Integer = t.LastIndexOf("."c)
        If pc >= 0 AndAlso pp >= 0 Then
            If pc > pp Then
                t = t.Replace(".", "").Replace(",", ".")
            Else
                t = t.Replace(",", "")
            End If
        ElseIf pc >= 0 Then
            If t.IndexOf(","c) <> pc Then Return False
            t = t.Replace(",", ".")
        ElseIf SYS_SeparadorDecimal() = "," AndAlso Regex.IsMatch(t, "^[-+]?[1-9]\d{0,2}(\.\d{3})+$") Then
            t = t.Replace(".", "")
        End If
        Return Decimal.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, resultado)
    End Function

    Private Function ATextoSeguro(valor As Object) As String
        If valor Is Nothing OrElse valor Is DBNull.Value Then Return Nothing
        If TypeOf valor Is Boolean Then Return If(CBool(valor), "1", "0")
        If TypeOf valor Is IConvertible AndAlso Not TypeOf valor Is String AndAlso Not TypeOf valor Is Date Then
            Return Convert.ToString(valor, CultureInfo.CurrentCulture)
        End If
        Return valor.ToString
    End Function

    ''' <summary>The number in the text; text that is no number but arithmetic ("4,1+0,35") gives its value.</summary>
    <Extension()>
    Public Function A_Decimal(texto As String) As Decimal
        Dim d As Decimal
        If Not LeerNumero(texto, d) AndAlso texto IsNot Nothing AndAlso Regex.IsMatch(texto, "^[\d\s.,+\-*/()]+$") Then
            Dim v As Object = SL.Datos.Evaluar(texto)
            If IsNumeric(v) Then d = CDec(v)
        End If
        Return d
    End Function

    <Extension()>
    Public Function A_Double(texto As String) As Double
        Dim d As Decimal
        If LeerNumero(texto, d) Then Return CDbl(d)
        Dim x As Double
        If texto IsNot Nothing AndAlso Double.TryParse(texto.Trim, NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return x
        Return 0
    End Function

    ''' <summary>Whole part of the number in the text ("12,7" gives 12).</summary>
    <Extension()>
    Public Function A_Integer(texto As String) As Integer
        Dim d As Decimal
        If Not LeerNumero(texto, d) Then Return 0
        d = Decimal.Truncate(d)
        If d > Integer.MaxValue OrElse d < Integer.MinValue Then Return 0
        Return CInt(d)
    End Function

    <Extension()>
    Public Function A_Long(texto As String) As Long
        Dim d As Decimal
        If Not LeerNumero(texto, d) Then Return 0
        d = Decimal.Truncate(d)
        If d > Long.MaxValue OrElse d < Long.MinValue Then Return 0
        Return CLng(d)
    End Function

    ''' <summary>
    ''' True for "1", any other non-zero number, "-1", "True", "T", "S", "Si", "Sí", "Y", "Yes",
    ''' "X" and "On" (any case); False for everything else.
    ''' </summary>
    <Extension()>
    Public Function A_Boolean(texto As String) As Boolean
        If texto Is Nothing Then Return False
        Dim t = texto.Trim.ToUpperInvariant
        Select Case t
            Case "TRUE", "T", "S", "SI", "SÍ", "Y", "YES", "X", "ON", "VERDADERO"
                Return True
        End Select
        Dim d As Decimal
        If LeerNumero(t, d) Then Return d <> 0
        Return False
    End Function

    Public Function A_Integer_O(valor As Object) As Integer
        If TypeOf valor Is Integer Then Return CInt(valor)
        Return A_Integer(ATextoSeguro(valor))
    End Function

    Public Function A_Long_O(valor As Object) As Long
        Return A_Long(ATextoSeguro(valor))
    End Function

    Public Function A_Double_O(valor As Object) As Double
        If TypeOf valor Is Double Then Return CDbl(valor)
        Return A_Double(ATextoSeguro(valor))
    End Function

    Public Function A_Decimal_O(valor As Object) As Decimal
        If TypeOf valor Is Decimal Then Return CDec(valor)
        Return A_Decimal(ATextoSeguro(valor))
    End Function

    Public Function A_Boolean_O(valor As Object) As Boolean
        If TypeOf valor Is Boolean Then Return CBool(valor)
        Return A_Boolean(ATextoSeguro(valor))
    End Function

    ''' <summary>
    ''' The same conversions for any value (a table cell, an Object variable). These and the "_O"
    ''' forms are plain functions, not extensions: an extension on Object would also apply to Me,
    ''' and a call such as A_Integer_O(fila(0)) inside a class would then bind to Me.A_Integer_O.
    ''' </summary>
    Public Function A_Integer(valor As Object) As Integer
        Return A_Integer_O(valor)
    End Function

    Public Function A_Long(valor As Object) As Long
        Return A_Long_O(valor)
    End Function

    Public Function A_Double(valor As Object) As Double
        Return A_Double_O(valor)
    End Function

    Public Function A_Decimal(valor As Object) As Decimal
        Return A_Decimal_O(valor)
    End Function

    Public Function A_Boolean(valor As Object) As Boolean
        Return A_Boolean_O(valor)
    End Function

    ''' <summary>Text of the value, or porDefecto for Nothing and DBNull.</summary>
    Public Function A_Texto_O(valor As Object, Optional porDefecto As String = "") As String
        If valor Is Nothing OrElse valor Is DBNull.Value Then Return porDefecto
        Return valor.ToString
    End Function

    ''' <summary>The cell value as T; Nothing and DBNull give T's default.</summary>
    <Extension()>
    Public Function Valor(Of T)(fila As DataRow, columna As Object) As T
        Dim v As Object = If(TypeOf columna Is String, fila(CStr(columna)), fila(CInt(columna)))
        If v Is Nothing OrElse v Is DBNull.Value Then Return Nothing
        If TypeOf v Is T Then Return CType(v, T)
        Return CType(Convert.ChangeType(v, GetType(T), CultureInfo.InvariantCulture), T)
    End Function
#End Region

#Region "Texto"
    ''' <summary>The text as a quoted SQL literal: "O'Neil" gives 'O''Neil'.</summary>
    <Extension()>
    Public Function SQL_EntreComillas(texto As String, Optional comilla As String = "'") As String
        If texto Is Nothing Then texto = ""
        Return comilla & texto.Replace(comilla, comilla & comilla) & comilla
    End Function

    ''' <summary>
    ''' Text between the first inicio found from position desde and the next fin; "" when
    ''' either is missing.
    ''' </summary>
    <Extension()>
    Public Function STR_TextoEntreTexto(texto As String, inicio As String, fin As String, Optional desde As Integer = 0) As String
        If String.IsNullOrEmpty(texto) OrElse String.IsNullOrEmpty(inicio) Then Return ""
        If desde < 0 OrElse desde >= texto.Length Then Return ""
        Dim p As Integer = texto.IndexOf(inicio, desde, StringComparison.Ordinal)
        If p < 0 Then Return ""
        p += inicio.Length
        If String.IsNullOrEmpty(fin) Then Return texto.Substring(p)
        Dim q As Integer = texto.IndexOf(fin, p, StringComparison.Ordinal)
        If q < 0 Then Return ""
        Return texto.Substring(p, q - p)
    End Function

    ''' <summary>
    ''' Replaces character codes written as prefijo &amp; number &amp; sufijo with that
    ''' character: "A@&lt;13&gt;B" with ("@&lt;", "&gt;") gives "A" &amp; vbCr &amp; "B".
    ''' </summary>
    <Extension()>
    Public Function STR_ReemplazaCodigosAscii(texto As String, Optional prefijo As String = "@<", Optional sufijo As String = ">") As String
        If String.IsNullOrEmpty(texto) Then Return If(texto, "")
        Dim patron = Regex.Escape(prefijo) & "(\d{1,3})" & Regex.Escape(sufijo)
        Return Regex.Replace(texto, patron, Function(m) Chr(CInt(m.Groups(1).Value) Mod 256).ToString)
    End Function

    ''' <summary>Keyed hash of the text (HMAC-SHA256) as upper-case hexadecimal.</summary>
    <Extension()>
    Public Function STR_Hash(texto As String, Optional clave As String = "") As String
        Using h As New Security.Cryptography.HMACSHA256(Encoding.UTF8.GetBytes(If(clave, "")))
            Dim b = h.ComputeHash(Encoding.UTF8.GetBytes(If(texto, "")))
            Return BitConverter.ToString(b).Replace("-", "")
        End Using
    End Function

    ''' <summary>XOR of all the character codes of the text, returned as one character.</summary>
    <Extension()>
    Public Function STR_XOR_CheckSum(texto As String) As String
        Dim x As Integer = 0
        For Each c As Char In If(texto, "")
            x = x Xor (AscW(c) And &HFF)
        Next
        Return ChrW(x).ToString
    End Function

    ''' <summary>
    ''' Pads the text with spaces to longitud (on the left with alinearDerecha). With recortar a
    ''' longer text is cut to longitud.
    ''' </summary>
    <Extension()>
    Public Function STR_PonEspacios(texto As String, longitud As Integer, Optional alinearDerecha As Boolean = False, Optional recortar As Boolean = False) As String
        If texto Is Nothing Then texto = ""
        If longitud < 0 Then longitud = 0
        If recortar AndAlso texto.Length > longitud Then texto = texto.Substring(0, longitud)
        Return If(alinearDerecha, texto.PadLeft(longitud), texto.PadRight(longitud))
    End Function

    ''' <summary>The text at exactly longitud characters: cut when longer, padded with spaces when shorter.</summary>
    <Extension()>
    Public Function AjustaLongitud(texto As String, longitud As Integer, Optional alinearDerecha As Boolean = False) As String
        Return STR_PonEspacios(texto, longitud, alinearDerecha, True)
    End Function

    ''' <summary>
    ''' Next code: the trailing number grows by one keeping its width ("A0009" gives "A0010",
    ''' "99" gives "100"); a code without a trailing number gets "1".
    ''' </summary>
    <Extension()>
    Public Function STR_IncrementaCodigo(codigo As String) As String
        If codigo Is Nothing Then codigo = ""
        Dim m = Regex.Match(codigo, "(\d+)$")
        If Not m.Success Then Return codigo & "1"
        Dim n As Decimal = Decimal.Parse(m.Value, CultureInfo.InvariantCulture) + 1
        Return codigo.Substring(0, m.Index) & n.ToString(New String("0"c, m.Value.Length), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>First match of the pattern in the text (its first group when it has one); "" when none.</summary>
    <Extension()>
    Public Function RegEx_Extraer(texto As String, patron As String) As String
        If texto Is Nothing Then Return ""
        Dim m = Regex.Match(texto, patron)
        If Not m.Success Then Return ""
        If m.Groups.Count > 1 Then Return m.Groups(1).Value
        Return m.Value
    End Function
#End Region

#Region "Tablas y arrays"
    ''' <summary>Exchanges the two values.</summary>
    Public Sub Swap(Of T)(ByRef a As T, ByRef b As T)
        Dim x As T = a
        a = b
        b = x
    End Sub
    ''' <summary>Column names of the table, comma separated.</summary>
    <Extension()>
    Public Function DT_DimeCampos(dt As DataTable) As String
        If dt Is Nothing Then Return ""
        Return String.Join(",", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
    End Function

    ''' <summary>A copy of the array without the element at indice.</summary>
    <Extension()>
    Public Function Array_RemoveAt(Of T)(arr As T(), indice As Integer) As T()
        If arr Is Nothing Then Return arr
        If indice < 0 OrElse indice >= arr.Length Then Return arr
        Dim l As New List(Of T)(arr)
        l.RemoveAt(indice)
        Return l.ToArray
    End Function

    ''' <summary>The array with the new elements added at the end (Nothing counts as empty).</summary>
    <Extension()>
    Public Function STR_IncrementarArray(Of T)(arr As T(), nuevos As T()) As T()
        Dim l As New List(Of T)
        If arr IsNot Nothing Then l.AddRange(arr)
        If nuevos IsNot Nothing Then l.AddRange(nuevos)
        Return l.ToArray
    End Function
#End Region

#Region "Combos"
    ''' <summary>The code of the chosen item: the text before the first space.</summary>
    <Extension()>
    Public Function CodigoSeleccionado(combo As Windows.Forms.ComboBox, Optional porDefecto As String = "") As String
        Return SW.Form.Control.Combo.CodigoSeleccionado(combo, porDefecto)
    End Function
#End Region
End Module

''' <summary>
''' Extensions on controls, apart from Extensiones so that a file importing both
''' StrExtensiones.Extensiones and SW.Form.__Eventos calls ColocarEventosSeleccionarF12 unambiguously.
''' </summary>
Public Module ExtensionesControles
#Region "Controles"
    <Extension()>
    Public Sub ColocarEventosSeleccionarF12(ctrl As Windows.Forms.TextBoxBase)
        SW.Form.__Eventos.ColocarEventosSeleccionarF12(ctrl)
    End Sub

    <Extension()>
    Public Function SeleccionId(lv As Windows.Forms.ListView, Optional avisar As Boolean = True) As String
        Return SW.Form.Control.LV.SeleccionId(lv, avisar)
    End Function

    <Extension()>
    Public Function Copiar(lv As Windows.Forms.ListView, Optional soloSeleccion As Boolean = False, Optional incluirTitulos As Boolean = True) As Boolean
        Return SW.Form.Control.LV.Copiar(lv, soloSeleccion, incluirTitulos)
    End Function

    <Extension()>
    Public Function Imprimir(lv As Windows.Forms.ListView, Optional titulo As String = "", Optional cabecera As String = "", Optional pie As String = "", Optional fuente As Font = Nothing) As Boolean
        Return SW.Form.Control.LV.Imprimir(lv, titulo, cabecera, pie, fuente)
    End Function

    <Extension()>
    Public Function BuscarTexto(lv As Windows.Forms.ListView, texto As String, Optional desdeSiguiente As Boolean = True) As Boolean
        Return SW.Form.Control.LV.BuscarTexto(lv, texto, desdeSiguiente)
    End Function
#End Region
End Module

''' <summary>
''' The piece-of-text extension, kept apart from Extensiones so that files importing both
''' SL.Datos and StrExtensiones.Extensiones call SL.Datos.VCad unambiguously.
''' </summary>
Public Module ExtensionesCadenas
    ''' <summary>See SL.Datos.VCad: the text before separador, which is removed from texto.</summary>
    <Extension()>
    Public Function VCad(ByRef texto As String, Optional separador As String = " ") As String
        Return SL.Datos.VCad(texto, separador)
    End Function
End Module
End Namespace

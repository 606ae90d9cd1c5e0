' Shared helpers that build SQL text by concatenating strings. PonComillas_SH turns a value into a
' quoted literal or NULL, and ColocarCampoINSERT_SH uses it to add one column and its value to an
' INSERT statement. FechaLiteralSql_SH writes dates as ODBC escape literals. Instead of throwing,
' each helper catches exceptions, records a description in the optional RespError argument and
' returns an empty string.
Imports StrExtensiones

Public Class ClSql

    Public Shared Function PonComillas_SH(ByVal Texto As String, Optional ByRef RespError As String = "") As String
        Try
            Dim Literal As String = Texto.ToUpper
            ' Empty text and the word NULL in any case both give the unquoted keyword NULL, so the
            ' text "null" can't be stored as a string through this helper.
            If Literal = "" Then Return "NULL"
            If Literal = "NULL" Then Return "NULL"
            If InStr(Texto, "'") > 0 Then

                'Si tiene comillas simples las dobla (uso el reemplazo para asegurarme, aunque no suele usarse)
                Dim Comilla As String = "@@StrComilla@@"
                Texto = Texto.Replace("'", Comilla)
                Texto = Texto.Replace(Comilla, "''")

            End If
            ' For example, O'Brien becomes 'O''Brien'.
            Return "'" & Texto & "'"
        Catch ex As Exception
            If RespError <> "" Then RespError &= vbCrLf
            RespError &= "Función PonComillas_SH(" & Texto & ")" & vbCrLf & ex.ToString
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' Cadena must look like INSERT INTO T (A) VALUES (5): the first ")" closes the column list and
    ''' the statement ends in ")". Adding column B with the quoted value x gives INSERT INTO T (A,B)
    ''' VALUES (5,'x'). Starting from INSERT INTO T () VALUES (), adding A with 5 gives INSERT INTO
    ''' T (A) VALUES (5).
    ''' </summary>
    Public Shared Function ColocarCampoINSERT_SH(ByVal Cadena As String, ByVal Campo As String, ByVal Valor As String, Optional ByVal ColocarComillaSimple As Boolean = False, Optional ByRef RespError As String = "") As String
        Try

            Dim resp As String

            Dim CadenaValores As String
            If Valor = "" Then
                CadenaValores = ""
            Else
                ' A value wrapped in # signs, such as a date literal built by the caller, goes in
                ' without quotes. A lone "#" is still quoted.
                If Valor.Substring(0, 1) = "#" And Microsoft.VisualBasic.Right(Valor, 1) = "#" And Valor.Length > 1 Then
                    ''Si empieza por almohadilla y acaba por una almohadilla no le pone comillas
                    ''(se ha colocado más arriba el signo de almohadilla)
                Else
                    If ColocarComillaSimple Then Valor = PonComillas_SH(Valor, RespError)
                End If

                CadenaValores = "," & Valor

            End If

            ' An empty Valor returns the statement unchanged, so the column is left out rather
            ' than set.
            If CadenaValores = "" Then
                Return Cadena
            End If

            ' A missing Campo, or a Cadena not ending in ")", also returns the statement
            ' unchanged; only the second case adds a note to RespError.
            If Cadena <> "" And Campo <> "" Then

                If Microsoft.VisualBasic.Right(Cadena, 1) = ")" Then
                Else
                    RespError &= vbCrLf & "INSERT MAL DEFINIDO " & Cadena
                    Return Cadena
                End If

            Else
                Return Cadena
            End If

            Dim P1 As Integer = InStr(Cadena, ")")


            Dim Coma As String
            ' A "(" just before the first ")" means the column list is empty, so no comma goes
            ' before Campo. The same flag later strips the leading comma from the value.
            If Mid(Cadena, P1 - 1, 1) = "(" Then
                Coma = ""
            Else
                Coma = ","
            End If

            Dim Resp1 = Microsoft.VisualBasic.Left(Cadena, P1 - 1)
            Dim Resp2 = Microsoft.VisualBasic.Right(Cadena, Microsoft.VisualBasic.Len(Cadena) - P1 + 1)


            resp = Resp1 & Coma & Campo & Resp2

            ' Drops the final ")" of the values list so the new value can be appended and the
            ' parenthesis put back.
            resp = Microsoft.VisualBasic.Left(resp, Microsoft.VisualBasic.Len(resp) - 1)

            If Coma = "" And CadenaValores <> "" Then
                CadenaValores = Microsoft.VisualBasic.Right(CadenaValores, Len(CadenaValores) - 1)
            End If

            resp = resp & CadenaValores & ")"

            Return resp


        Catch ex As Exception
            If RespError <> "" Then RespError &= vbCrLf
            RespError &= "ColocarCampoINSERT_SH(" & Cadena & "," & Campo & "," & Valor & ")" & vbCrLf & ex.ToString
            Return ""
        End Try

    End Function

    Public Shared Function FechaLiteralSql_SH(ByRef Fecha As Date, Optional ByVal PonerHora As Boolean = False, Optional ByRef RespError As String = "") As String

        ' function returns the date in SQL literal form; ready to insert the correct format for all regional systems
        ' assumes fecha is in correct format in the first place

        Try
            ' Year > 2 rejects the default Date (year 1), which yields an empty string instead of
            ' a literal.
            If IsDate(Fecha) AndAlso Fecha.Year > 2 Then

                Dim FormatoFechaSql As String = ""
                Dim EmpiezoSql As String = ""
                Dim FinSql As String = "' }"
                ' The result is either { ts 'yyyy-MM-dd HH:mm:ss' } with the time or { d
                ' 'yyyy-MM-dd' } without it.
                If PonerHora Then 'Hora largo
                    EmpiezoSql = "{ ts '"
                    FormatoFechaSql = "yyyy-MM-dd HH:mm:ss"
                Else
                    EmpiezoSql = "{ d '"
                    FormatoFechaSql = "yyyy-MM-dd"    'ISO 8601 sin hora
                End If

                Return EmpiezoSql & Format(Fecha, FormatoFechaSql) & FinSql

            Else
                Return ""
            End If
        Catch ex As Exception
            RespError = "FechaLiteralGen(" & Fecha.ToString & ")" & ex.ToString
            Return ""
        End Try


    End Function

End Class

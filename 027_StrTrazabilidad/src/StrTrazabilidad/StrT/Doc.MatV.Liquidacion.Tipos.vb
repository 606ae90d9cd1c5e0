' Builds the key condition for one settlement line of MV_LiquidacionLinea and deletes that line.
' DimeCondicionLinea quotes the type and code through the session database helper, and BorrarLinea
' uses that condition in its DELETE after checking the user and asking for confirmation.
Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class MatV

#Region "Tipos"

        Partial Public Class Liquidacion
            Partial Public Class Tipos

                Public Shared Function DimeCondicionLinea(ByVal Tipo As String, ByVal Codigo As String) As String
                    Try
                        Dim ODB As SL.__DB = Sesion.Db
                        Return "Tipo=" & ODB.SQL.PonComillas(Tipo) & " AND Codigo=" & ODB.SQL.PonComillas(Codigo)

                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        ' On an exception the error is shown and an empty condition is returned.
                        Return ""
                    End Try
                End Function

                Public Shared Function BorrarLinea(Tipo As String, Codigo As String) As Boolean
                    Try
                        Dim Usuario As String = ST.Usuario
                        ' Only the users SYSTEM and STR may delete. Anyone else gets a message.
                        If Usuario <> "SYSTEM" AndAlso Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            ' In a Boolean function, Nothing comes back as False.
                            Return Nothing
                        End If

                        ' Any answer other than Yes ends the function without deleting anything.
                        If MsgBox("¿Está seguro de que desea borrar la línea de liquidación tipo '" & Tipo & "' y código '" & Codigo & "'?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return Nothing

                        Dim SQL As String = "DELETE FROM MV_LiquidacionLinea WHERE " & DimeCondicionLinea(Tipo, Codigo)
                        If Sesion.Db.EjecutarSql(SQL, False) Then
                            Return True
                        Else
                            ' After this message, the function ends and returns False.
                            MsgBox("Error borrando tipo")
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

            End Class

        End Class

#End Region

    End Class


End Class
End Namespace

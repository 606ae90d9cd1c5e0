Imports System.Data.Common

Namespace SL
    Partial Public Class __DB
        ''' <summary>
        ''' Runs a statement whose values go as parameters: {0}, {1}... in sql stand for valores(0),
        ''' valores(1)... Returns the rows affected; 0 on error. Inside an open transaction it joins it.
        ''' </summary>
        Public Function EjecutarSqlParametros(sql As String, valores() As Object, Optional mostrarError As Boolean = True) As Integer
            Try
                Using cmd As DbCommand = NuevoComando("")
                    Dim nombres = valores.Select(Function(v) CObj(NuevoParametro(cmd, v))).ToArray
                    cmd.CommandText = String.Format(sql, nombres)
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                If mostrarError Then MostrarErrorSql(ex, sql)
                Return 0
            End Try
        End Function
    End Class
End Namespace

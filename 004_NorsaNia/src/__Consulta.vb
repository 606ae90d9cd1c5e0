Imports System.Data.Common

''' <summary>Queries of the framework with their values passed as parameters (@p0, @p1 ...).</summary>
Friend Module __Consulta

    Private Function Comando(db As SL.__DB, sql As String, valores() As Object) As DbCommand
        Dim cmd As DbCommand = db.Conexion.CreateCommand()
        cmd.CommandText = sql
        For i As Integer = 0 To If(valores Is Nothing, -1, valores.Length - 1)
            Dim p As DbParameter = cmd.CreateParameter()
            p.ParameterName = "@p" & i.ToString
            p.Value = If(valores(i), DBNull.Value)
            cmd.Parameters.Add(p)
        Next
        Return cmd
    End Function

    ''' <summary>The rows of a query; Nothing when it fails (e.g. the table does not exist yet).</summary>
    Friend Function Tabla(db As SL.__DB, sql As String, ParamArray valores() As Object) As DataTable
        Try
            Using cmd As DbCommand = Comando(db, sql, valores)
                Using r As DbDataReader = cmd.ExecuteReader()
                    Dim dt As New DataTable("Table")
                    dt.Load(r)
                    Return dt
                End Using
            End Using
        Catch ex As Exception
            Trace.WriteLine("NorsaNia: " & ex.Message & vbCrLf & sql)
            Return Nothing
        End Try
    End Function

    Friend Function Ejecutar(db As SL.__DB, sql As String, ParamArray valores() As Object) As Integer
        Using cmd As DbCommand = Comando(db, sql, valores)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

End Module

' Reads single facts about the SQL Server session and server, one scalar query each, through a
' shared helper. The helper binds any arguments as numbered parameters and turns a NULL result, no
' row or any exception into an empty string. The public members differ only in their query text.
' The server name falls back to the connection's data source, and the connection count adds its
' optional filters to the WHERE clause before binding the database and user.
Namespace SL

    Partial Public Class __DB

        ''' <summary>What SQL Server says of the connection (as the connection properties window shows it); "" or 0 when the server does not say.</summary>
        Partial Public Class __Info

            Private Function ValorServidor(sql As String, ParamArray valores() As Object) As String
                Try
                    Using cmd As Common.DbCommand = _db.Conexion.CreateCommand()
                        cmd.CommandText = sql
                        For i As Integer = 0 To valores.Length - 1
                            Dim p As Common.DbParameter = cmd.CreateParameter()
                            p.ParameterName = "@p" & i
                            p.Value = valores(i)
                            cmd.Parameters.Add(p)
                        Next
                        Dim v As Object = cmd.ExecuteScalar()
                        ' ExecuteScalar gives the first column of the first row; no row comes back
                        ' as Nothing and gives "", the same as a NULL value.
                        Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
                    End Using
                Catch ex As Exception
                    ' Any failure, such as a closed connection, also gives "", so callers cannot
                    ' tell it from an empty answer.
                    Return ""
                End Try
            End Function

            Public Function SqlServer_Servidor() As String
                Dim s As String = ValorServidor("SELECT @@SERVERNAME")
                Return If(s <> "", s, _db.Conexion.DataSource)
            End Function

            Public Function SqlServer_Version() As String
                Return ValorServidor("SELECT @@VERSION")
            End Function

            Public Function SqlServer_Servicio() As String
                Return ValorServidor("SELECT @@SERVICENAME")
            End Function

            Public Function SqlServer_Lenguaje() As String
                Return ValorServidor("SELECT @@LANGUAGE")
            End Function

            Public Function SqlServer_Usuario() As String
                Return ValorServidor("SELECT SUSER_SNAME()")
            End Function

            Public Function SqlServer_SPID_string() As String
                Return ValorServidor("SELECT @@SPID")
            End Function

            ''' <summary>Connections open on a database (the current one when none is given), of one user and host when given.</summary>
            Public Function SqlServer_ConexionesNumero(Optional baseDatos As String = "", Optional usuario As String = "", Optional soloEsteEquipo As Boolean = False) As Integer
                If baseDatos = "" Then baseDatos = Database
                Dim sql As String = "SELECT COUNT(*) FROM master..sysprocesses WHERE dbid=DB_ID(@p0)"
                If usuario <> "" Then sql &= " AND loginame=@p1"
                If soloEsteEquipo Then sql &= " AND hostname=HOST_NAME()"
                ' baseDatos always binds as @p0 and usuario as @p1; the user filter refers to @p1
                ' only when usuario is given.
                Return __A_Integer(ValorServidor(sql, baseDatos, usuario))
            End Function

        End Class

    End Class

End Namespace

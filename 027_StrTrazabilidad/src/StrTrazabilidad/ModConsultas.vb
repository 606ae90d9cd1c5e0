Namespace StrTrazabilidad
    ''' <summary>
    ''' Queries of the windows built on FListaDatos and FDialogoCampos: their values go as
    ''' parameters @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Module ModConsultas
        Private Function Comando(db As SL.__DB, sql As String, valores() As Object) As Common.DbCommand
            Dim cmd = db.Conexion.CreateCommand()
            cmd.CommandText = sql
            For i = 0 To valores.Length - 1
                Dim p = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = If(valores(i), DBNull.Value)
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        ''' <summary>The rows of a query.</summary>
        Friend Function ConsultaDT(db As SL.__DB, sql As String, ParamArray valores() As Object) As DataTable
            Using cmd = Comando(db, sql, valores)
                Dim dt As New DataTable
                Using r = cmd.ExecuteReader()
                    dt.Load(r)
                End Using
                Return dt
            End Using
        End Function

        ''' <summary>The first value of a query, or Nothing.</summary>
        Friend Function ConsultaValor(db As SL.__DB, sql As String, ParamArray valores() As Object) As Object
            Using cmd = Comando(db, sql, valores)
                Dim v = cmd.ExecuteScalar()
                Return If(v Is DBNull.Value, Nothing, v)
            End Using
        End Function

        ''' <summary>Runs a statement: the rows it touched.</summary>
        Friend Function EjecutarParam(db As SL.__DB, sql As String, ParamArray valores() As Object) As Integer
            Using cmd = Comando(db, sql, valores)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Module
End Namespace

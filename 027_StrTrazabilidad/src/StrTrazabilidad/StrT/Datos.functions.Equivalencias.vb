' Manages code equivalence lists. Each header in TB_EQUIVALENCIAS_CAB names a list, and its lines
' in TB_EQUIVALENCIAS_LIN map an initial code to a final one. DimeEquivalencia translates a code
' through a list. The other methods open the generic SW.FEdRegistro editor for headers or lines,
' delete them, or show the list form. Every database call goes through _Sesion.Db, and errors are
' shown through SW.Util.MostrarError.
Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Public Class Equivalencias
        ''' <summary>
        ''' An empty type returns the code unchanged, and so does a code with no line in the list.
        ''' For example, ("", "A1") gives "A1". After an error the result is "", which cannot be
        ''' told apart from an empty mapping.
        ''' </summary>
        Public Shared Function DimeEquivalencia(Tipo As String, CodigoIni As String) As String
            Try
                Dim Sol As String = ""
                If Tipo = "" Then
                    Sol = CodigoIni
                Else
                    Dim SQL As String = "SELECT CODIGO_FIN FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA=" & _Sesion.Db.SQL.PonComillas(Tipo) & " AND CODIGO_INI=" & _Sesion.Db.SQL.PonComillas(CodigoIni)
                    Dim R() = _Sesion.Db.DimeValorCampos(SQL)
                    If R Is Nothing Then
                        Sol = CodigoIni
                    Else
                        Sol = R(0).ToString
                    End If
                End If
                Return Sol
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        Public Shared Function PantallaNuevo() As Boolean
            Try
                Dim F As New SW.FEdRegistro
                F.NuevoRegistro(_Sesion.Db, "SELECT * FROM TB_EQUIVALENCIAS_CAB", "Nueva equivalencia")
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaNuevaLinea(Codigo As String) As Boolean
            Try
                Dim F As New SW.FEdRegistro
                ' Presetting EQUIVALENCIA ties the new line to the given list before the editor
                ' opens.
                F.AsignaValorPorDefecto("EQUIVALENCIA", Codigo)
                F.NuevoRegistro(_Sesion.Db, "SELECT * FROM TB_EQUIVALENCIAS_LIN", "Nueva equivalencia")
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaEditar(Equivalencia As String) As Boolean
            Try
                Dim F As New SW.FEdRegistro
                Dim SQL As String = "SELECT * FROM TB_EQUIVALENCIAS_CAB WHERE EQUIVALENCIA=" & _Sesion.Db.SQL.PonComillas(Equivalencia)
                F.EditarRegistro(_Sesion.Db, SQL, "Editar equivalencia")
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaEditarLinea(Equivalencia As String, CodIni As String) As Boolean
            Try
                Dim F As New SW.FEdRegistro
                Dim SQL As String = "SELECT * FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA=" & _Sesion.Db.SQL.PonComillas(Equivalencia) &
                                    " AND CODIGO_INI=" & _Sesion.Db.SQL.PonComillas(CodIni)
                F.EditarRegistro(_Sesion.Db, SQL, "Editar línea de equivalencia")
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Returns False for an empty name or a "No" answer. It returns True once both deletes have
        ''' run, without checking their results.
        ''' </summary>
        Public Shared Function Borrar(Equivalencia As String) As Boolean
            Try
                If Equivalencia <> "" Then
                    If MsgBox("¿Está seguro de que desea borrar la lista de equivalencias " & Equivalencia & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Lines are deleted before the header so that no line is left pointing at
                        ' a removed list.
                        Dim SQL As String = "DELETE FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA=" & _Sesion.Db.SQL.PonComillas(Equivalencia)
                        _Sesion.Db.EjecutarSql(SQL)
                        SQL = "DELETE FROM TB_EQUIVALENCIAS_CAB WHERE EQUIVALENCIA=" & _Sesion.Db.SQL.PonComillas(Equivalencia)
                        _Sesion.Db.EjecutarSql(SQL)
                        Return True
                    End If
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function BorrarLinea(Codigo As String, CodIni As String) As Boolean
            Try
                If MsgBox("¿Está seguro de que desea borrar la línea?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim SQL As String = "DELETE FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA=" & _Sesion.Db.SQL.PonComillas(Codigo) &
                                        " AND CODIGO_INI=" & _Sesion.Db.SQL.PonComillas(CodIni)
                    ' True only when EjecutarSql reports success. Otherwise a message is shown and
                    ' the function returns False.
                    If _Sesion.Db.EjecutarSql(SQL) Then
                        Return True
                    Else
                        MsgBox("Error borrando")
                    End If

                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaLista(Optional Padre As Form = Nothing) As Boolean
            Try
                Dim F As New FEquivalencias
                ' The Tag is set before showing the form. Without a parent the form is modal; with
                ' one it becomes a non-modal MDI child and the function returns right away.
                F.Tag = "Equivalencias"
                If Padre Is Nothing Then
                    F.ShowDialog()
                Else
                    F.MdiParent = Padre
                    F.Show()
                End If
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

    End Class
End Class
End Namespace

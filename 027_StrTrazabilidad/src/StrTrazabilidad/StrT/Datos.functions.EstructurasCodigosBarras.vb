' Maintains barcode structures. Headers live in TB_ESTR_CODIGO, and their numbered lines live in
' TB_ESTR_CODIGO_LIN keyed by structure and LINEA. A new line takes the next number after the
' highest existing one, and deleting a line moves the later ones down so the numbering has no
' gaps. Editing screens use SW.FEdRegistro over _Sesion.Db, and the list form is shown modal or as
' an MDI child.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Public Class EstructurasCodigosBarras
        Public Shared Function PantallaNuevo() As Boolean
            Try
                Dim F As New SW.FEdRegistro
                F.NuevoRegistro(_Sesion.Db, "SELECT * FROM TB_ESTR_CODIGO", "Nueva estructura de código de barras")
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaNuevaLinea(CodEstructura As String) As Boolean
            Try
                ' An empty structure code leaves without opening the editor and returns False.
                If CodEstructura = "" Then Exit Function
                Dim SQL As String = "SELECT LINEA FROM TB_ESTR_CODIGO_LIN WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura) & " ORDER BY LINEA DESC"
                Dim R = _Sesion.Db.DimeValorCampos(SQL)
                Dim Linea As Integer
                If R Is Nothing Then
                    Linea = 1
                Else
                    Linea = _Sesion.Db.A_Integer(R(0)) + 1
                End If
                Dim F As New SW.FEdRegistro
                F.AsignaValorPorDefecto("ESTRUCTURA", CodEstructura)
                F.AsignaValorPorDefecto("LINEA", Linea.ToString)
                SQL = "SELECT * FROM TB_ESTR_CODIGO_LIN"
                F.NuevoRegistro(_Sesion.Db, SQL)
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaEditar(CodEstructura As String) As Boolean
            Try
                Dim F As New SW.FEdRegistro
                Dim SQL As String = "SELECT * FROM TB_ESTR_CODIGO WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura)
                F.EditarRegistro(_Sesion.Db, SQL, "Editar estructura")
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaEditarLinea(CodEstructura As String, Linea As Integer) As Boolean
            Try
                Dim F As New SW.FEdRegistro
                ' LINEA is numeric, so the integer is appended without quotes.
                Dim SQL As String = "SELECT * FROM TB_ESTR_CODIGO_LIN WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura) & " AND LINEA=" & Linea
                F.EditarRegistro(_Sesion.Db, SQL)
                Return True
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function Borrar(CodEstructura As String) As Boolean
            Try
                If CodEstructura <> "" Then
                    If MsgBox("¿Está seguro de que desea borrar la estructura " & CodEstructura & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Lines go first, then the header. The return value is True after both
                        ' deletes, whatever their results.
                        Dim SQL As String = "DELETE FROM TB_ESTR_CODIGO_LIN WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura)
                        _Sesion.Db.EjecutarSql(SQL)
                        SQL = "DELETE FROM TB_ESTR_CODIGO WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura)
                        _Sesion.Db.EjecutarSql(SQL)
                        Return True
                    End If
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function BorrarLinea(CodEstructura As String, Linea As Integer) As Boolean
            Try
                Dim SQL As String = "DELETE FROM TB_ESTR_CODIGO_LIN WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura) & " AND LINEA=" & Linea
                If _Sesion.Db.EjecutarSql(SQL) Then
                    SQL = "UPDATE TB_ESTR_CODIGO_LIN SET LINEA=LINEA-1 WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(CodEstructura) & " AND LINEA>" & Linea
                    _Sesion.Db.EjecutarSql(SQL)
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function PantallaLista(Optional Padre As Form = Nothing) As Boolean
            Try
                Dim F As New FEstructurasCodigosBarras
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

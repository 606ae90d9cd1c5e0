' Handles time-tracking records in TbControlTiempos. It opens the list screen, starts a record
' through the registro form, closes this workstation's open records and recomputes a record's
' Horas from its dates. All methods are Shared and use the global _Sesion database and the _ST
' core's Puesto. Each returns True on its normal path. An exception is shown through
' SW.Util.MostrarError, and the function then ends without a Return, so it yields False.
Imports SL.Datos
Imports SL
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class ClControlTiempos
    ''' <summary>
    ''' Without a parent the form opens modally and blocks the caller. With a parent it becomes a
    ''' non-modal MDI child, and the call returns at once.
    ''' </summary>
    Public Shared Function IniciarPantalla(VentanaPadre As Form) As Boolean
        Try
            Dim F As New FControlTiempos
            F.WindowState = FormWindowState.Maximized
            If VentanaPadre Is Nothing Then
                F.ShowDialog()
            Else
                F.MdiParent = VentanaPadre
                F.Show()
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function NuevoRegistro(Optional ByVal Operacion As String = "") As Boolean
        Try
            Dim F As New FControlTiemposRegistro
            F.OperacionPredefinida = Operacion
            ' True is returned once the dialog closes, whatever the user did in it.
            F.ShowDialog()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function FinalizarRegistro() As Boolean
        Try
            Dim Sql, SqlWhere As String
            Dim Num As Integer
            ' An open record has a start, no end and no annulment, and was created at this
            ' workstation. Doubling single quotes keeps Puesto inside its SQL literal. The COUNT
            ' and the later SELECT share this clause.
            SqlWhere = " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " WHERE FechaFin IS NULL AND FechaAnulacion IS NULL AND FechaInicio IS NOT NULL AND CreadoPuesto='" & Replace(_ST.Core.Puesto, "'", "''") & "'"
            Sql = "SELECT COUNT(Id)" & SqlWhere
            Num = _Sesion.Db.DimeValorCampo(Sql).A_Integer
            ' With zero records only a message is shown, and exactly one record is closed directly
            ' with the current time. With three, three registro forms open one after another, each
            ' set to fix its end date.
            Select Case Num
                Case Is <= 0
                    SW.Util.DarMensaje("ControlTiempo-0-")
                Case 1
                    Sql = "UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " SET FechaFin=" & _Sesion.Db.SQL.A_Fecha(Now, True) & " WHERE FechaFin IS NULL AND FechaAnulacion IS NULL AND FechaInicio IS NOT NULL AND CreadoPuesto='" & Replace(_ST.Core.Puesto, "'", "''") & "'"
                    If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then SW.Util.DarMensaje("ControlTiempoFinalizado")
                Case Else
                    Sql = "SELECT Id" & SqlWhere
                    For Each dr As DataRow In _Sesion.Db.DataTable(Sql, Nothing, "Table", False).Rows
                        Dim FA As New FControlTiemposRegistro
                        FA.Codigo = dr(0).ToString
                        FA.FijarFechaFin = True
                        FA.ShowDialog()
                    Next
            End Select

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' If both dates parse, their hour difference is written only when it differs from the saved
    ''' Horas. A missing or invalid date sets Horas to 0. When no row is found, nothing is written
    ''' and False results.
    ''' </summary>
    Public Shared Function CalcularHoras(Id As String) As Boolean
        Try
            Dim Sql As String
            Sql = "SELECT FechaInicio,FechaFin,Horas FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " WHERE Id='" & Replace(Id, "'", "''") & "'"
            Dim ds = _Sesion.Db.DimeValorCampos(Sql)
            If Not ds Is Nothing Then
                Dim Horas, HorasGrabadas As Double, FlCorrecta As Boolean
                HorasGrabadas = ds(2).ToString.A_Double
                If IsDate(ds(0)) Then
                    If IsDate(ds(1)) Then
                        FlCorrecta = True
                        Horas = Fecha.Diferencia_Horas(CDate(ds(0)), CDate(ds(1)))
                        If Horas = HorasGrabadas Then Return True
                        If _Sesion.Db.EjecutarSql("UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " SET Horas=" & _Sesion.Db.SQL.A_Numero(Horas) & " WHERE Id='" & Replace(Id, "'", "''") & "'", False) <> 0 Then
                            Return True
                        Else
                            MsgBox("Error grabando")
                            Return False
                        End If
                    End If
                End If
                If _Sesion.Db.EjecutarSql("UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " SET Horas='0' WHERE Id='" & Replace(Id, "'", "''") & "'", False) <> 0 Then
                    Return True
                Else
                    MsgBox("Error grabando")
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
End Namespace

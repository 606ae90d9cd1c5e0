' Computes an age in days and in whole months between two dates, and opens the slaughter screens
' behind permission checks. When a parent window is given, a screen opens once as an MDI child,
' marked by its Tag so that the next request finds it. Without a parent window, the screen opens
' as a modal dialog. The settlement types in MV_TiposLiquidacion are read one column at a time
' through DimeValorCampo, which TipoDocumento, AgruparLiquidaciones and DimeNombre build on. Types
' and their lines are created and edited through the generic record editor.
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

Partial Friend Class MatV
    ''' <summary>
    ''' The age in days comes straight from DateDiff. For months, the loop starts one below the
    ''' calendar-month difference and adds j months to the birth date until that date passes
    ''' FechaCalculo. The result is j-1. For example, born on the 20th and measured on the 10th two
    ''' calendar months later, DateDiff gives 2 and the loop starts at j=1. One month on is not past
    ''' FechaCalculo, two months on is, so the age is 1 month.
    ''' </summary>
    Public Shared Function Edad(ByVal FechaNacimiento As Date, ByVal FechaCalculo As Date, ByRef RespEdadDias As Integer,
                           ByRef RespEdadMeses As Integer) As Boolean
        Dim MesesDif As Integer
        Dim j As Integer

        Try
            RespEdadDias = DateDiff(DateInterval.Day, FechaNacimiento, FechaCalculo)
            MesesDif = CInt(DateDiff(DateInterval.Month, FechaNacimiento, FechaCalculo)) - 1
            ' DateAdd moves a day that does not exist in the target month back to that month's
            ' last day, so month-end birth dates are counted by the shorter month. If no j in the
            ' eleven values tested passes FechaCalculo, RespEdadMeses keeps the value it came in
            ' with.
            For j = MesesDif To MesesDif + 10
                If DateAdd(DateInterval.Month, j, FechaNacimiento) > FechaCalculo Then
                    RespEdadMeses = j - 1
                    Exit For
                End If
            Next

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    Public Shared Function PantallaInfoGanaderos() As Boolean
        Try
            Dim F As FInfoGanaderos
            F = New FInfoGanaderos
            F.ShowDialog()
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Without the permission, the function returns False and shows no message. Without a parent
    ''' window, the screen is a maximized modal dialog.
    ''' </summary>
    Public Shared Function PantallaRomaneos(ByVal VentanaPadre As Form, Optional ByVal IdPartida As Integer = 0) As Boolean
        Dim NombreForm As String
        Dim F As FMatVRomaneo

        Try
            If _ST.Core.Permisos.TienePermisos("Matanza_V_Romaneos") Then
                If VentanaPadre Is Nothing Then
                    F = New FMatVRomaneo
                    If IdPartida > 0 Then F.TId.Text = IdPartida.ToString
                    F.WindowState = FormWindowState.Maximized
                    F.ShowDialog()
                Else
                    'Buscamos si está cargado
                    NombreForm = "MatVRomaneo"
                    ' When the screen is already open, the function returns True at once, and
                    ' IdPartida is not applied to the open instance.
                    If SW.Form.MDI.EstaCargado(VentanaPadre, NombreForm) Then Return True

                    F = New FMatVRomaneo
                    F.WindowState = FormWindowState.Maximized
                    ' The Tag matches the name checked above, so a later call finds this instance
                    ' instead of opening a second one.
                    F.Tag = NombreForm
                    F.MdiParent = VentanaPadre
                    If IdPartida > 0 Then F.TId.Text = IdPartida.ToString
                    F.Show()
                End If
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Function


    Partial Public Class Liquidacion
        ''' <summary>
        ''' Follows the same pattern under the Matanza_V_Liq permission. It returns True even when
        ''' the screen was already open.
        ''' </summary>
        Public Shared Function PantallaDefinicion(ByRef VentanaPadre As Form) As Boolean
            Dim NombreForm As String
            Dim F As FMatVLiquidacionEvdebex

            Try
                If _ST.Core.Permisos.TienePermisos("Matanza_V_Liq") Then
                    If VentanaPadre Is Nothing Then
                        F = New FMatVLiquidacionEvdebex
                        F.WindowState = FormWindowState.Maximized
                        F.ShowDialog()
                    Else
                        'Buscamos si está cargado
                        NombreForm = "MatVLiquidacionEvdebex"
                        If Not SW.Form.MDI.EstaCargado(VentanaPadre, NombreForm) Then
                            F = New FMatVLiquidacionEvdebex
                            F.WindowState = FormWindowState.Maximized
                            F.Tag = NombreForm
                            F.MdiParent = VentanaPadre
                            F.Show()
                        End If
                    End If
                    Return True
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try

        End Function

        Partial Public Class Tipos
            ''' <summary>
            ''' ALB and ALBV, in any letter case, map to Alb. Every other value maps to Fra, and
            ''' that includes an unknown type, which reads as an empty string.
            ''' </summary>
            Public Shared Function TipoDocumento(ByVal TipoLiquidacion As String) As String
                Dim RespAux As String

                RespAux = DimeValorCampo(TipoLiquidacion, "Documento")
                Select Case RespAux.ToUpper
                    Case "ALB", "ALBV"
                        Return "Alb"
                    Case Else
                        Return "Fra"
                End Select
            End Function

            ''' <summary>
            ''' Campo is placed directly into the SELECT as a column name, while Tipo is quoted. The
            ''' result is the first column of the first matching row, or an empty string when no row
            ''' matches or on an error.
            ''' </summary>
            Public Shared Function DimeValorCampo(ByVal Tipo As String, ByVal Campo As String) As String
                'Devuelve el valor de un campo de un tipo de liquidación, dado su código
                Dim sSql As String
                Dim RsAux As Object()

                Try
                    sSql = "SELECT " & Campo & " FROM MV_TiposLiquidacion"
                    sSql = sSql & " WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(Tipo)
                    RsAux = _Sesion.Db.DimeValorCampos(sSql)
                    If RsAux Is Nothing Then
                        Return ""
                    Else
                        Return RsAux(0).ToString
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try

            End Function

            Public Shared Function AgruparLiquidaciones(ByVal Tipo As String) As Boolean
                ' The column text is converted with A_Boolean. An unknown type gives an empty
                ' string to that conversion.
                Return DimeValorCampo(Tipo, "AgruparLiquidaciones").A_Boolean
            End Function

            Public Shared Function DimeNombre(ByVal Tipo As String) As String
                Return DimeValorCampo(Tipo, "Nombre")
            End Function

            Public Shared Function Seleccionar(ByVal CasillaTexto As TextBox, Optional ByVal Multiseleccion As Boolean = False,
                                               Optional ByVal Condicion As String = "") As String
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "Tipo,Nombre", "MV_TiposLiquidacion", "Tipo,Nombre", Condicion, "Tipo", "Seleccione tipo de Liquidación", Multiseleccion)
            End Function

            Public Shared Function PantallaNuevo() As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") Then
                        ' The editor is given SELECT * so that it can take the table's columns.
                        ' Its result is returned, and a missing permission returns False.
                        Return (New SW.FEdRegistro).NuevoRegistro(_Sesion.Db, "SELECT * FROM MV_TiposLiquidacion", "Nuevo tipo de liquidación")
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

            Public Shared Function PantallaEditar(ByVal Tipo As String) As Boolean
                Dim sSql As String

                Try
                    If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") Then
                        ' An empty type returns False before any query is built.
                        If Tipo = "" Then Return False
                        sSql = "SELECT * FROM MV_TiposLiquidacion WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(Tipo)
                        Return (New SW.FEdRegistro).EditarRegistro(_Sesion.Db, sSql, "Editar tipo de liquidación")
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

            Public Shared Function Borrar(ByVal Tipo As String) As Boolean
                Dim sSql As String

                Try
                    ' The right to delete depends on the user name, SYSTEM or STR, and not on
                    ' TienePermisos. Any other user gets a message and the function returns False.
                    Select Case _ST.Usuario
                        Case "SYSTEM", "STR"
                            If MsgBox("¿Está seguro de que desea borrar el tipo de liquidación '" & Tipo & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                sSql = "DELETE FROM MV_TiposLiquidacion WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(Tipo)
                                If _Sesion.Db.EjecutarSql(sSql) Then
                                    Return True
                                Else
                                    MsgBox("Error borrando tipo")
                                End If
                            End If
                        Case Else
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                    End Select

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            Public Shared Function PantallaNuevaLinea(ByVal Tipo As String) As Boolean
                Dim sSql As String

                Try
                    If Tipo = "" Then
                        MsgBox("Indique antes el tipo")
                        Exit Function
                    End If
                    If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") Then
                        sSql = "SELECT * FROM MV_LiquidacionLinea"
                        Dim F As New SW.FEdRegistro
                        ' The new line starts with Tipo already filled in, which ties it to the
                        ' type that was checked above.
                        F.AsignaValorPorDefecto("Tipo", Tipo)
                        Return F.NuevoRegistro(_Sesion.Db, sSql, "Nueva línea de liquidación")
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

            Public Shared Function PantallaEditarLinea(ByVal Tipo As String, ByVal Codigo As String) As Boolean
                Dim sSql As String

                Try
                    If Tipo = "" Then Return False
                    If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") Then
                        ' The WHERE text comes from DimeCondicionLinea, built from both Tipo and
                        ' Codigo.
                        sSql = "SELECT * FROM MV_LiquidacionLinea WHERE " & DimeCondicionLinea(Tipo, Codigo)
                        Return (New SW.FEdRegistro).EditarRegistro(_Sesion.Db, sSql, "Editar línea de liquidación")
                    End If


                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

        End Class

    End Class

End Class

End Class
End Namespace

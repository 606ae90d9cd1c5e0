Imports System.Windows.Forms
Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Public Class FichasCalidad
        Public Shared Function Actualizar(CodPedido As String, Linea As Integer,
                                          Concepto As String, Campos() As String, Valores() As Object) As Boolean


            ' There is no Try here, so database errors reach the caller. The update targets the
            ' single record identified by order, line and concept.
            Dim Condicion As String = "COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
            Condicion = Condicion & " AND NUM_LINEA=" & Linea.ToString
            Condicion = Condicion & " AND CONCEPTO=" & _Sesion.Db.SQL.PonComillas(Concepto)
            Return _Sesion.Db.Actualizar("TB_CALIDAD_ALBC", Condicion, Campos, Valores)
        End Function
        Public Shared Function ValorDefecto(Concepto As String) As String
            ' Returns "" when the concept does not exist. Exceptions are not caught here.
            Dim SQL As String = "SELECT VAL_DEFECTO FROM TB_CALIDAD_CONC"
            SQL = SQL & " WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(Concepto)
            Dim R = _Sesion.Db.DimeValorCampos(SQL)
            If R IsNot Nothing Then
                Return R(0).ToString
            Else
                Return ""
            End If
        End Function
        Public Shared Function RellenaComboValores(Combo As ComboBox, Concepto As String) As Boolean
            Try
                Dim SQL As String
                SQL = "SELECT TIPO_DATOS,VAL_VALIDO,VAL_NO_VALIDO,SOLO_INDICADOS"
                SQL = SQL & " FROM TB_CALIDAD_CONC"
                SQL = SQL & " WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(Concepto)

                ' The combo is cleared first, so an unknown concept leaves it empty, and the
                ' method still returns True.
                Combo.Items.Clear()
                Dim R() = _Sesion.Db.DimeValorCampos(SQL)
                If R IsNot Nothing Then
                    ' Tag keeps TIPO_DATOS so that later code can read the concept's data type
                    ' from the combo.
                    Combo.Tag = R(0).ToString
                    Dim ValValidos As String = R(1).ToString
                    Dim ValNoValidos As String = R(2).ToString
                    Dim SoloIndicados As Boolean = _Sesion.Db.A_Boolean(R(3))
                    ' Values are comma-separated. VAL_VALIDO "Si,Bueno" with VAL_NO_VALIDO "No"
                    ' gives "(OK)   Si", "(OK)   Bueno" and "(KO)   No".
                    Dim VV() = ValValidos.Split(",")
                    Dim VNV() = ValNoValidos.Split(",")
                    For Each Val As String In VV
                        Combo.Items.Add("(OK)   " & Val)
                    Next
                    For Each Val As String In VNV
                        Combo.Items.Add("(KO)   " & Val)
                    Next

                    ' When SOLO_INDICADOS is set, only listed values can be chosen. Otherwise free
                    ' text is also accepted.
                    If SoloIndicados Then
                        Combo.DropDownStyle = ComboBoxStyle.DropDownList
                    Else
                        Combo.DropDownStyle = ComboBoxStyle.DropDown
                    End If
                End If
                Return True

            Catch ex As Exception
                SW.Util.MostrarError(ex)

            End Try
        End Function
        Public Shared Function MostrarPantallaCalidadAlbC(CodPedido As String) As Boolean
            Try
                'Ver primero las del pedido
                Call MostrarPantallaCalidadAlbC(CodPedido, 0)

                'Ver líneas
                Dim SQL As String = "SELECT NUM_LINEA FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                ' Lines with both real kilos and real units at zero get no sheet.
                SQL = SQL & " AND (KG_REAL <>0 OR UD_REAL<>0)"
                SQL = SQL & " ORDER BY NUM_LINEA"
                Dim dt = _Sesion.Db.DataTable(SQL)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
                For Each row As DataRow In dt.Rows
                    Call MostrarPantallaCalidadAlbC(CodPedido, _Sesion.Db.A_Integer(row(0)))
                Next
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function MostrarPantallaCalidadAlbC(CodPedido As String, Linea As Integer) As Boolean
            Try
                Dim F As New FFichaCalidad
                ' The result of the form's MostrarAlbC is passed back unchanged.
                Return F.MostrarAlbC(CodPedido, Linea)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function Seleccionar(Optional ByRef CasillaTexto As TextBox = Nothing) As String
            Try
                Dim SQL As String = "SELECT CODIGO,DESCRIPCION FROM TB_CALIDAD"
                Dim Codigo As String = _Sesion.Db.WPantalla_SeleccionarUnDato(SQL)
                ' An empty choice returns "" and leaves the text box as it was.
                If Codigo = "" Then Return Codigo
                If CasillaTexto IsNot Nothing Then
                    CasillaTexto.Text = Codigo
                End If
                Return Codigo
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function
        Public Shared Function MostrarPantallaNueva() As Boolean
            Try
                Dim SQL As String = "SELECT * FROM TB_CALIDAD"
                Dim F As New SW.FEdRegistro
                Return F.NuevoRegistro(_Sesion.Db, SQL, "NUEVA FICHA DE CALIDAD")
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        Public Shared Function MostrarPantalla(ByRef Padre As Form) As Boolean
            Try
                Dim F As New FFichasCalidad
                If Padre Is Nothing Then
                    F.ShowDialog()
                Else
                    F.MdiParent = Padre
                    ' As an MDI child the form opens maximized. Without a parent it is shown modal
                    ' at its default size.
                    F.WindowState = FormWindowState.Maximized
                    F.Show()
                End If
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function MostrarPantallaConceptos(Optional ByRef Padre As Form = Nothing) As Boolean
            Try
                Dim F As New FCalidadConceptos
                If Padre Is Nothing Then
                    F.ShowDialog()
                Else
                    F.MdiParent = Padre
                    F.WindowState = FormWindowState.Maximized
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

' Lets the user pick a delivery-note series and then enter delivery-note numbers one at a time.
' Each number is resolved to its order code in the sales delivery header table, and the container
' control screen opens for that order. The series, company, branch and year all come from the
' shared _ST.Core context, and queries run through _Sesion.Db. Helpers also count an order's
' container lines and open a picker over TB_ENVASES.
Imports System.Windows.Forms
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Partial Public Class Envases
        Public Shared Function Devoluciones() As Boolean
            Try
                ' The configured series is offered as the default. A blank answer or Cancel ends
                ' at once and still returns True.
                Dim Serie = InputBox("Serie de los albaranes:", , _ST.Core.ParametroConfiguracion("AlbVSerie"))
                If Serie = "" Then Return True

                ' The loop repeats until a blank number is entered, so several returns can be
                ' handled in one session.
                Do
                    Dim NumAlbaran As String = InputBox("Nº de albarán: " & vbCrLf & vbCrLf &
                                             "EMPRESA: " & _ST.Core.Sistema.Empresa.Codigo & vbCrLf &
                                             "DELEGACION: " & _ST.Core.Sistema.Empresa.Delegacion & vbCrLf &
                                             "EJERCICIO: " & Format(_ST.Core.Fecha, "yyyy") & vbCrLf &
                                             "SERIE: " & Serie)

                    If NumAlbaran = "" Then Exit Do
                    ' Only entries of plain digits reach the query, where the number is added without
                    ' quotes. Anything else just asks again.
                    If Not IsNumeric(NumAlbaran) Then Continue Do
                    Dim NumValor As Long
                    ' NumberStyles.None rejects signs, decimal points and group separators. "12.5"
                    ' passes IsNumeric but fails here and asks again, while " 0042 " parses to 42
                    ' and is written back as "42".
                    If Not Long.TryParse(NumAlbaran.Trim(), System.Globalization.NumberStyles.None,
                                         System.Globalization.CultureInfo.InvariantCulture, NumValor) Then Continue Do
                    NumAlbaran = NumValor.ToString(System.Globalization.CultureInfo.InvariantCulture)

                    Dim Condicion As String = "EMPRESA=" & SQL_EntreComillas(_ST.Core.Sistema.Empresa.Codigo)
                    Condicion = Condicion & " AND SIGES_CDDELEGA=" & SQL_EntreComillas(_ST.Core.Sistema.Empresa.Delegacion)
                    ' The year is matched as two digits taken from _ST.Core.Fecha, although the
                    ' prompt shows four. For example, 2024 is sent as '24'.
                    Condicion = Condicion & " AND SIGES_CDEJERCI=" & SQL_EntreComillas(Format(_ST.Core.Fecha, "yy"))
                    Condicion = Condicion & " AND SIGES_CDSERIE=" & SQL_EntreComillas(Serie) & " AND SIGES_CDNUMERO=" & NumAlbaran
                    Dim SQL As String = "SELECT COD_PEDIDO FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE " & Condicion
                    Dim R() = _Sesion.Db.DimeValorCampos(SQL)
                    ' Nothing means no header matched. The condition is shown to the user and the
                    ' loop asks again instead of leaving.
                    If R Is Nothing Then
                        MsgBox("Albarán no encontrado" & vbCrLf & Condicion)
                        Continue Do
                    End If
                    Dim CodPedido As String = R(0).ToString
                    _ST.Core.Empresa.Envases.WinPantallaControlEnvases(CodPedido)
                Loop
                Return True
            Catch ex As Exception
                ' After the error is shown, no value is returned, so the caller gets False.
                Call SW.Util.MostrarError(ex)
            End Try
        End Function

        Public Shared Function NumeroLineasEnvases(CodPedido As String) As Integer
            Try
                ' COUNT yields a single row. If nothing comes back, the method returns 0, and it
                ' also returns 0 after an error.
                Dim SQL As String = "SELECT COUNT(COD_PEDIDO) FROM TB_PED_ENVASES" &
                                    " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Dim R() = _Sesion.Db.DimeValorCampos(SQL)
                If R Is Nothing Then Return 0
                Return _Sesion.Db.A_Integer(R(0))
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Function

        Public Shared Function Seleccionar(CasillaTexto As TextBox, Multiseleccion As Boolean,
                                           Optional Condicion As String = "") As String
            ' The picker lists code and description ordered by description, and the optional
            ' condition filters the rows. Whatever the shared utility returns is passed back
            ' unchanged.
            Return _ST.Core.Utilidades.Seleccionar(CasillaTexto,
                                                   "COD_ENVASE,DESCRIPCION",
                                                   "TB_ENVASES",
                                                   "", Condicion, "DESCRIPCION",
                                                   "SELECCIONE ENVASE", Multiseleccion)
        End Function


    End Class
End Class
End Namespace

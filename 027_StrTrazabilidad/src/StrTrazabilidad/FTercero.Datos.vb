Namespace StrTrazabilidad

    ' What FTercero does: reading the third party _CodTercero into its fields
    ' (each field's Tag "T.<column>" names its column of the third parties' table) and saving the
    ' fields changed when accepted; a new one (_EsNuevo) is created with its code first.
    Partial Friend Class FTercero

        Private Sub FTercero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                LCodTercero.Text = _CodTercero
                Dim dr As DataRow = Nothing
                If Not _EsNuevo AndAlso _CodTercero <> "" Then
                    Dim dt As DataTable = _Sesion.Db.DataTable("SELECT * FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero), Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        MsgBox("No existe el tercero " & _CodTercero)
                        Close()
                        Return
                    End If
                    dr = dt.Rows(0)
                    Text = "Ficha de tercero " & _CodTercero
                End If
                _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "T", dr, LCampo)
                ' The links of the third party (as its master's links panel keeps them): BVinculos opens their menu.
                _Vinculos = New DorraLor.__Vinculos(_Sesion.Db, BVinculos, "M_" & _ST.Core.Empresa.Terceros.NombreMaestro, If(_EsNuevo, "", _CodTercero & ""), True, True, "UT_Vinculos", "{RutaVinculos}")
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
            Try
                Dim Tabla As String = _ST.Core.Empresa.TablaTerceros
                If _EsNuevo Then
                    If _CodTercero = "" Then MsgBox("Indique el código") : Return
                    If _Sesion.Db.NuevoRegistro(Tabla, {"COD_TERCERO"}, {_CodTercero}) = 0 Then Return
                    _EsNuevo = False
                End If
                Dim sDatos As String = _FormDatos.AsignarValores(Me, Tabla, _Sesion.Db)
                If sDatos <> "" Then
                    _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET " & sDatos & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero))
                End If
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
            DialogResult = DialogResult.Cancel
            Close()
        End Sub

    End Class

End Namespace

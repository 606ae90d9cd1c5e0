Namespace StrTrazabilidad

    ' What the first commit's FTercerosCentro lacks: reading the centre (_TipoTercero, _CodTercero,
    ' _CodCentro) into its fields (each field's Tag "C.<column>" names its column of the centres'
    ' table), saving the fields changed when accepted (a new one, with no _CodCentro, is created
    ' first with the type and centre typed), and the buttons that pick a field's code.
    Partial Class FTercerosCentro

        Private _EsNuevo As Boolean

        Private Sub FTercerosCentro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                _EsNuevo = (_CodCentro & "") = ""
                Dim dr As DataRow = Nothing
                If Not _EsNuevo Then
                    Dim dt As DataTable = _Sesion.Db.DataTable("SELECT * FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TIPO=" & _Sesion.Db.SQL.PonComillas(_TipoTercero & "") & " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero & "") & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(_CodCentro), Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        MsgBox("No existe el centro " & _TipoTercero & "," & _CodTercero & "," & _CodCentro)
                        Close()
                        Return
                    End If
                    dr = dt.Rows(0)
                    Text = "Centro " & _TipoTercero & " " & _CodTercero & " " & _CodCentro
                End If
                _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "C", dr, LCampo)
                LCodTercero.Text = _CodTercero
                If _EsNuevo Then TTipoTercero.Text = _TipoTercero
                TTipoTercero.ReadOnly = Not _EsNuevo
                TCodCentro.ReadOnly = Not _EsNuevo
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
            Try
                Dim Tabla As String = _ST.Core.Empresa.TablaCentros
                If _EsNuevo Then
                    If (_CodTercero & "") = "" OrElse TTipoTercero.Text.Trim = "" OrElse TCodCentro.Text.Trim = "" Then MsgBox("Indique el tercero, el tipo y el código del centro") : Return
                    If Not _ST.Core.Empresa.TiposTercero.Existe(TTipoTercero.Text.Trim, False) Then MsgBox("No existe el tipo de tercero " & TTipoTercero.Text) : Return
                    _TipoTercero = TTipoTercero.Text.Trim
                    _CodCentro = TCodCentro.Text.Trim
                    If _Sesion.Db.NuevoRegistro(Tabla, {"COD_TIPO", "COD_TERCERO", "COD_CENTRO"}, {_TipoTercero, _CodTercero, _CodCentro}) = 0 Then Return
                    _EsNuevo = False
                End If
                Dim sDatos As String = _FormDatos.AsignarValores(Me, Tabla, _Sesion.Db)
                If sDatos <> "" Then
                    _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET " & sDatos & " WHERE COD_TIPO=" & _Sesion.Db.SQL.PonComillas(_TipoTercero) & " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(_CodCentro))
                End If
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
            ' Nothing was created: the caller reads an empty third party.
            If _EsNuevo Then _CodTercero = ""
            DialogResult = DialogResult.Cancel
            Close()
        End Sub

        Private Sub BCentroCoste_Click(sender As Object, e As EventArgs) Handles BCentroCoste.Click, BCentroCoste3.Click, BCentroCostePro.Click, BCentroCostePro2.Click, BCentroCostePro3.Click
            Dim t As Control = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            If t IsNot Nothing Then _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionar(t, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BFmt_Click(sender As Object, e As EventArgs) Handles BFmtAlbV.Click, BFmtAlbVII.Click, BFmtFraV.Click, BFmtTarifa.Click
            Dim t As Control = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            Dim Cod As String = New DrameZa.ControlImpresion(_ST.Core.dbE).SeleccionaCodigoInforme()
            If t IsNot Nothing AndAlso Cod <> "" Then t.Text = Cod
        End Sub

        Private Sub BPais_Click(sender As Object, e As EventArgs) Handles BPais.Click
            Dim Cod As String = _ST.Core.Empresa.Paises.Seleccionar()
            If Cod <> "" Then TPais.Text = Cod
        End Sub

        Private Sub BProvincia_Click(sender As Object, e As EventArgs) Handles BProvincia.Click
            Dim Pais As String = TPais.Text
            Dim Cod As String = _ST.Core.Empresa.Provincias.Seleccionar("", Pais)
            If Cod <> "" Then TProvincia.Text = Cod
        End Sub

        Private Sub BTarifaLista_Click(sender As Object, e As EventArgs) Handles BTarifaLista.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifaLista, False, "", "Seleccione tarifa", "")
        End Sub

    End Class

End Namespace

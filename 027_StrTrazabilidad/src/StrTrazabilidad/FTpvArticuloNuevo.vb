' Lets a till user register a new article by scanning a 13-digit EAN and then filling in name,
' family, PVP price and VAT type. The EAN key handler opens the data group and pre-fills the
' barcode fields. Enter handlers chain focus so that an empty name, family or price is asked for
' before the user moves on. BGrabar_Click validates the fields, picks the next free "T" article
' code for the current third-party type and inserts the row. Permitir then returns the form to
' barcode entry for the next article.
Imports CalriRia
Imports StrExtensiones
Imports SW.Form
Imports SL
Namespace StrTrazabilidad
Class FTpvArticuloNuevo
    Private _Eventos As New __Eventos
    ''' <summary>
    ''' Set by the caller before the form loads; Load falls back to "ML" when it is left empty.
    ''' </summary>
    Public _TipoTercero As String

    Private Sub BFamilia_Click(sender As Object, e As EventArgs) Handles BFamilia.Click
        ' TFamilia is handed over as the target, and any change to its text refreshes LFamilia
        ' through TFamilia_TextChanged.
        ModGlobal._ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}")
    End Sub

    Private Sub TFamilia_Enter(sender As Object, e As EventArgs) Handles TFamilia.Enter
        Try
            ' Focus is sent back to the name while it is empty, so the name has to be typed before
            ' the family.
            If TNombre.Text = "" Then
                TNombre.Focus()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TFamilia_TextChanged(sender As Object, e As EventArgs) Handles TFamilia.TextChanged
        Try
            LFamilia.Text = ModGlobal._ST.Core.Empresa.Familias.DimeNombre(TFamilia.Text)
        Catch ex As Exception
            ' When the lookup throws, the label is cleared instead of showing an error.
            LFamilia.Text = ""
        End Try
    End Sub

    Private Sub BPrecioPVP_Click(sender As Object, e As EventArgs) Handles BPrecioPVP.Click
        Try
            Dim Precio As String
            Precio = TPrecioPvp.Text
            ' The text box is only overwritten when StrInputBox returns True.
            If SW.Util.StrInputBox("Precio PVP", Precio, True) = True Then TPrecioPvp.Text = Precio
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TEan_KeyDown(sender As Object, e As KeyEventArgs) Handles TEan.KeyDown
        Try
            If e.KeyCode <> Keys.Enter Then Return
            If TEan.Text = "" Then Return
            ' Only full 13-character codes open the data group; Enter on shorter or longer input
            ' does nothing.
            If TEan.Text.Length <> 13 Then Return
            GrDatos.Visible = True
            GrCodigo.Enabled = False
            TNombre.Text = ""
            TFamilia.Text = ""
            TPrecioPvp.Text = ""
            TEanFabricante.Text = ""
            TEanImporte.Text = ""
            CoIva.Text = "07"
            BCancelar1.Visible = False
            ' A code starting with "2" keeps only its first seven characters as a price-label
            ' prefix, so "2123456012345" gives "2123456". Any other code is stored whole as the
            ' manufacturer EAN.
            Select Case TEan.Text.Substring(0, 1)
                Case "2"
                    TEanImporte.Text = TEan.Text.Substring(0, 7)
                Case Else
                    TEanFabricante.Text = TEan.Text
            End Select
            ' Marks the Enter key as handled so it is not processed further.
            e.Handled = True
            TNombre.Text = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TEan_TextChanged(sender As Object, e As EventArgs) Handles TEan.TextChanged
    End Sub
    Private Sub BCancelar1_Click(sender As Object, e As EventArgs) Handles BCancelar1.Click
        Me.Close()
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Permitir(True)
    End Sub
    ''' <summary>
    ''' With True, it hides the data group and re-enables barcode entry. It returns True unless an
    ''' exception is shown.
    ''' </summary>
    Private Function Permitir(ByVal Valor As Boolean) As Boolean
        Try
            If Valor Then
                GrDatos.Visible = False
                BCancelar1.Visible = True
                GrCodigo.Enabled = True
                TEan.Text = ""
                TEan.Focus()
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        Try
            If TNombre.Text = "" Then
                LInfo.Text = "Indique el nombre"
                TNombre.Focus()
                Return
            End If

            If TPrecioPvp.Text = "" Then
                LInfo.Text = "Indique el PVP"
                TPrecioPvp.Focus()
                Return
            End If
            ' At least one of the two EAN fields must be filled; TEan_KeyDown normally fills
            ' exactly one.
            If TEanFabricante.Text = "" And TEanImporte.Text = "" Then
                LInfo.Text = "Indique el ean"
                TEanFabricante.Focus()
                Return
            End If
            If TFamilia.Text = "" Then
                LInfo.Text = "Indique la familia"
                TFamilia.Focus()
                Return
            End If
            If CoIva.Text = "" Then
                MsgBox("Codigo de IVA incorrecto")
                CoIva.Focus()
                Return
            End If
            Dim Sql As String
            Dim CodArticulo = ""
            ' The LIKE pattern matches "T" followed by exactly six characters, and the descending
            ' order puts the highest such code first. Apostrophes are doubled so the type stays
            ' inside the SQL literal.
            Sql = "SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_ARTICULO LIKE 'T______' AND TIPO_TERCERO='" & Replace(TTipoTercero.Text, "'", "''") & "' ORDER BY COD_ARTICULO DESC"
            CodArticulo = _Sesion.Db.DimeValorCampo(Sql)
            ' With no existing code, numbering starts from "T000000", and the increment that
            ' follows produces the first candidate.
            If CodArticulo = "" Then CodArticulo = "T000000"
            CodArticulo = CodArticulo.STR_IncrementaCodigo

            Dim I As Integer
            ' Makes up to 1000 further attempts while the candidate already exists as an article.
            For I = 1 To 1000
                If ModGlobal._ST.Core.Empresa.Articulos.Existe(CodArticulo) Then
                    CodArticulo = CodArticulo.STR_IncrementaCodigo
                Else
                    Exit For
                End If
            Next

            ' The INSERT starts with empty column and value lists, and each ColocarCampoINSERT
            ' call adds one column and its value.
            Sql = "INSERT INTO ARTICULOS () VALUES ()"
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArticulo)
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NOMBRE", TNombre.Text)
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FAMILIA", TFamilia.Text)
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_TERCERO", TTipoTercero.Text)
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_EAN", TEanFabricante.Text)
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ETI_EAN_PRE_IMPORTE", TEanImporte.Text)
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_PVP", _Sesion.Db.SQL.A_Numero(TPrecioPvp.Text.A_Double), False)
            Dim CodigoIva = CoIva.Text
            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoIvaVenta", VCad(CodigoIva))
            LInfo.Text = "GRABANDO..."
            LInfo.Refresh()
            If _Sesion.Db.EjecutarSql(Sql) Then
                LInfo.Text = "GRABADO " & CodArticulo
                ' Resetting after a successful save leaves LInfo showing the saved code while the
                ' form waits for the next barcode.
                Permitir(True)
                TEan.Text = ""
            Else
                MsgBox("ERROR GRABANDO ARTICULO")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub FTpvArticuloNuevo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If _TipoTercero = "" Then _TipoTercero = "ML"
            TTipoTercero.Text = _TipoTercero
            LFamilia.Text = ""
            ' Fills the VAT combo; TEan_KeyDown later preselects "07" in it.
            _ST.Core.Sistema.TiposIva.WinRellenaCombo(CoIva, False)

            ' Registers the form-wide key handlers from _Eventos once, at load time.
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.KeyPress_CorrigeComa(Me, True)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub TPrecioPvp_Enter(sender As Object, e As EventArgs) Handles TPrecioPvp.Enter
        Try
            ' When the family is still empty on reaching the price, the family selector opens
            ' first.
            If TFamilia.Text = "" Then BFamilia_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPrecioPvp_TextChanged(sender As Object, e As EventArgs) Handles TPrecioPvp.TextChanged
    End Sub

    Private Sub TEanFabricante_Enter(sender As Object, e As EventArgs) Handles TEanFabricante.Enter
        Try
            ' When the price is still empty on reaching the manufacturer EAN, the price prompt
            ' opens first.
            If TPrecioPvp.Text = "" Then BPrecioPVP_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TEanFabricante_TextChanged(sender As Object, e As EventArgs) Handles TEanFabricante.TextChanged
    End Sub
End Class
End Namespace

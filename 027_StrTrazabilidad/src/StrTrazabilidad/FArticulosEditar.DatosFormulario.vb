' Drives the article edit form. On load it restores the window position, wires the F12 lookups and
' fills the combos from master tables and configuration. RellenarDatos then loads the existing
' ARTICULOS row into the shared _FormDatos binder, or prepares an empty binder when CodArticulo is
' empty. Saving is reached through the accept button or F3, both of which call PulsarAceptar; it
' uses GrabarDatos to build parallel column and value arrays and then insert a new article or
' update the current one. CodArticulo is the key every step depends on: it decides insert versus
' update and selects the photo, the substitutes list and the statistical codes.
Imports System.IO
Imports SW
Imports StrExtensiones
Imports StrTrazabilidad

Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form


#Region "Formularios"

    ''' <summary>
    ''' Saves the window position first. When FinalizarAlCerrar is set, End terminates the whole
    ''' application instead of only closing this form.
    ''' </summary>
    Private Sub FArticulosEditar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SW.Form.Posicion.Guardar(Me)
            If FinalizarAlCerrar Then End
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FArticulosEditar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F3 works as the accept key; any exception raised here is swallowed without a message.
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FArticulosEditar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim RutaImagen As String
            ' Restores the position that the FormClosing handler saved.
            SW.Form.Posicion.Recuperar(Me)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TEnvase)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoCaja)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TAlbCFichaCalidad)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoMP)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TUdFact)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TUdExpedicion)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TClasePeso)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoClasifMatanza)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TRango)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTerceroInterno)

            SW.Form.__Eventos.__KeyPress_CorrigeComa(Me, True)

            ' The two equivalent-article editors get the F12 display functions from the editor
            ' library.
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(Me.TArtEqFresco)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(Me.TArtEqCong)

            ' Each lookup combo is filled from its master table with the {OmitirAnulados} filter
            ' and {CampoNombre} as the shown field.
            _ST.Core.Empresa.Produccion.Lotes.CriteriosCambioLote.WinRellenaCombo(SL_CYE_CriterioCambioLote, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Empresa.Familias.WinRellenaCombo(SL_Familia, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Sistema.TiposIva.WinRellenaCombo(SL_TipoIvaCompras, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Sistema.TiposIva.WinRellenaCombo(SL_TipoIvaVentas, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Empresa.ArticulosTipos.WinRellenaCombo(SL_TipoArticulo, "{OmitirAnulados}", "{CampoNombre}")
            _Sesion.TiposAuxiliar.WinRellenaCombo(SL_TipoAux, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Empresa.ArticulosClases.WinRellenaCombo(SL_ClaseArticulo, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Empresa.Produccion.SeriesProd.WinRellenaCombo(SL_SerieProduccion, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Empresa.ProduccionLineas.WinRellenaCombo(SL_LineaPr, "{OmitirAnulados}", "{CampoNombre}")
            _ST.Core.Empresa.Produccion.TiposAnimal.WinRellenaCombo(SL_TipoAnimal, "{OmitirAnulados}", "{CampoNombre}")
            ' The escandallo type combos add a Tipo filter, so each list also includes rows with
            ' no Tipo. The pallet article combo only offers rows with CH_PRODUCTO_TERMINADO=1.
            _ST.Core.Empresa.ArticulosTiposEscandallo.WinRellenaCombo(SL_TipoEscMP, "{OmitirAnulados} AND (Tipo='MP' OR Tipo IS NULL)", "{CampoNombre}")
            _ST.Core.Empresa.ArticulosTiposEscandallo.WinRellenaCombo(SL_TipoEscPT, "{OmitirAnulados} AND (Tipo='PT' OR Tipo IS NULL)", "{CampoNombre}")
            _ST.Core.Empresa.Articulos.WinRellenaCombo(SL_CodArticuloPalet, "{OmitirAnulados} AND (CH_PRODUCTO_TERMINADO=1)", "{CampoNombre}")

            StrT.Datos.Terceros.ColocarTextoTerceroInterno(GrTerceroInterno, LTerceroInterno, ToolTip1, TTerceroInterno)

            ' Attaches the links panel to this article's M_Articulos record using the current
            ' CodArticulo, which is still empty for a new article.
            _Vinculos = New DorraLor.__Vinculos(_Sesion.Db, BVinculos, "M_Articulos", CodArticulo, True, True, "UT_Vinculos", "{RutaVinculos}")

            If _ST.Core.ParametroConfiguracion("ET_ControlPosibleMP").A_Boolean Then
                GrControlEntrTransf.Visible = True
            Else
                GrControlEntrTransf.Visible = False
            End If

            ' Article parameters are read from configuration only while
            ' ParametrosArticulosCargados is false, and are then reused on later loads. An empty
            ' photo folder falls back to the application's startup folder, which guarantees the
            ' Substring call further down never sees an empty path.
            If Not ParametrosArticulosCargados Then
                AlbVSoloArticVentas = _ST.Core.ParametroConfiguracion("AlbVSoloArticVentas").A_Integer <> 0
                UsarDiaConsumoPref = _ST.Core.ParametroConfiguracion("UsarDiaConsumoPref").A_Integer <> 0
                DepositoActivar = _ST.Core.ParametroConfiguracion("DepositoActivar").A_Integer <> 0
                ArticulosFotosRuta = _ST.Core.ParametroConfiguracion("ArticulosFotosRuta")
                If ArticulosFotosRuta = "" Then ArticulosFotosRuta = Application.StartupPath
                ArticulosFotosExt = _ST.Core.ParametroConfiguracion("ArticulosFotosExt")
                ParametrosArticulosCargados = True
            End If

            If AlbVSoloArticVentas Then
            Else
            End If

            ' The item order matters: RellenarDatos maps stored codes to indexes 1 and 2, and
            ' GrabarDatos saves the first letter of the selected text. These items must therefore
            ' exist before RellenarDatos runs.
            CoEstado.Items.Add("")
            CoEstado.Items.Add("Fresco")
            CoEstado.Items.Add("Congelado")
            CoEstado.SelectedIndex = 0

            CoTipoUd.Items.Add("")
            CoTipoUd.Items.Add("C  -  Doble UD sin conversión")
            CoTipoUd.Items.Add("S  -  Unidad única")
            CoTipoUd.SelectedIndex = 0

            ' The preferred consumption days field is only made visible here, when the parameter
            ' is on.
            If UsarDiaConsumoPref Then
                LDiasPref.Visible = True
                TDiasPref.Visible = True
            End If

            ' Runs before RellenarDatos, so for a new article the substitutes query uses an empty
            ' code.
            RellenaLV()

            If CodArticulo <> "" Then
                ' Trims one trailing backslash so the path has a single separator. For example,
                ' folder "D:\Fotos\", code "A1" and extension "jpg" give "D:\Fotos\A1.jpg". When
                ' no file exists, the picture is left unchanged.
                If ArticulosFotosRuta.Substring(ArticulosFotosRuta.Length - 1) = "\" Then ArticulosFotosRuta = ArticulosFotosRuta.Substring(0, ArticulosFotosRuta.Length - 1)
                RutaImagen = ArticulosFotosRuta & "\" & CodArticulo & "." & ArticulosFotosExt
                ' Image.FromFile keeps the file locked for as long as the image is in use, so a
                ' copy is shown and the file image is disposed straight away.
                If IO.File.Exists(RutaImagen) Then
                    Using ImgFichero As Image = Image.FromFile(RutaImagen)
                        ImageArticulo.Image = New Bitmap(ImgFichero)
                    End Using
                End If
            End If

            ' For a new article with a template, the template goes into TCodigo and
            ' BuscarNuevoCodigoArticulo replaces it with the next code that follows the highest
            ' match.
            If CodArticulo = "" Then
                If PlantillaNuevoArticulo <> "" Then
                    TCodigo.Text = PlantillaNuevoArticulo
                    BuscarNuevoCodigoArticulo()
                End If
            End If

            ' Filled before RellenarDatos, which uses TIPO_PRECIO directly as the index: 0 shows
            ' KG and 1 shows UD.
            CoUd.Items.Add("KG")
            CoUd.Items.Add("UD")

            ChPesajeDeposito.Visible = DepositoActivar
            ' The deposit check box and tab only appear when DepositoActivar is on.
            SSTabDeposito.Visible = DepositoActivar
            RellenarDatos()

            ' Runs the purchase VAT change handler once, after the loaded values are in place;
            ' sender and e are both Nothing.
            SL_TipoIvaCompras_EditValueChanged(Nothing, Nothing)

            ' The production orders group is shown only for the company codes listed.
            Select Case _ST.Core.Sistema.Empresa.Codigo
                Case "SUME", "MTLL", "STR", "ECM", "ECM2"
                    GrOrdenesProduccion.Visible = True
                Case Else
                    GrOrdenesProduccion.Visible = False
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        ' Closes without saving and reports Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        PulsarAceptar()
    End Sub

    ''' <summary>
    ''' Sets OK and closes only when GrabarDatos reports success. Otherwise the form stays open with
    ''' the user's edits.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If GrabarDatos() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns True after a successful insert, after an update reported as successful, or when an
    ''' existing article has nothing to write. It returns False on a duplicate code, on a failed
    ''' insert, or after showing an exception. CpVal and VlVal are parallel arrays of column names
    ''' and values, grown with __CV_Incrementar.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Try
            Dim CpVal() As String = Nothing
            Dim VlVal() As Object = Nothing
            If CodArticulo = "" Then
                ' A non-empty name for the typed code means the article already exists, so the
                ' insert is refused before anything is written.
                If _ST.Core.Empresa.Articulos.DimeNombre(TCodigo.Text) <> "" Then
                    MsgBox("YA EXISTE EL ARTICULO: " & TCodigo.Text)
                    Return False
                End If
                SL.__DB.__CV_Incrementar(CpVal, VlVal, "COD_ARTICULO", TCodigo.Text)
            End If

            ' Adds the fields managed by the form binder to the same arrays.
            _FormDatos.AsignarValores(Me, "ARTICULOS", _Sesion.Db, CpVal, VlVal)

            ' The three plain combos are written only when their text is red. RellenarDatos resets
            ' them to black after loading, so an untouched combo is left out. No selection (-1) is
            ' stored as 0, the KG position.
            If CoUd.ForeColor = Color.Red Then
                Dim TipoPrecio As Integer = CoUd.SelectedIndex
                If TipoPrecio <= 0 Then TipoPrecio = 0
                SL.__DB.__CV_Incrementar(CpVal, VlVal, "TIPO_PRECIO", TipoPrecio)
            End If

            If CoTipoUd.ForeColor = Color.Red Then
                Dim TipoUd As String = CoTipoUd.Text
                ' Only the leading code letter is stored: "S  -  Unidad única" saves "S", and the
                ' blank item saves an empty string.
                If TipoUd <> "" Then TipoUd = TipoUd.Substring(0, 1)
                SL.__DB.__CV_Incrementar(CpVal, VlVal, "TIPO_UD", TipoUd)
            End If

            If CoEstado.ForeColor = Color.Red Then
                Dim Estado As String
                ' The blank item is stored as the text "NULL". "Fresco" saves "F" and "Congelado"
                ' saves "C".
                If CoEstado.SelectedIndex = 0 Then
                    Estado = "NULL"
                Else
                    Estado = CoEstado.Text.Substring(0, 1)
                End If
                SL.__DB.__CV_Incrementar(CpVal, VlVal, "ESTADO", Estado)
            End If
            If CodArticulo = "" Then
                ' If Nuevo returns Nothing, the method falls through and reports failure.
                If _ST.Core.Empresa.Articulos.Nuevo(CpVal, VlVal) IsNot Nothing Then
                    ' Stamps the current date and user on the row inserted above when it still
                    ' has no entry date.
                    _Sesion.Db.EjecutarSql("UPDATE ARTICULOS SET FECHA_ALTA=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha) & ",USUARIO_ALTA=" & _ST.Usuario.SQL_EntreComillas & " WHERE FECHA_ALTA IS NULL AND COD_ARTICULO=" & TCodigo.Text.SQL_EntreComillas)
                    ' From here on CodArticulo is set and TCodigo is locked, so a second save
                    ' updates this row instead of inserting it again.
                    CodArticulo = TCodigo.Text
                    TCodigo.Enabled = False
                    Return True
                End If
            Else
                ' An edit with nothing collected counts as success and does not touch the
                ' database.
                If CpVal Is Nothing Then Return True
                Return _ST.Core.Empresa.Articulos.Actualizar(CodArticulo, CpVal, VlVal)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Prepares _FormDatos, which GrabarDatos later uses. A new article gets a binder with no row
    ''' and the code search button is shown. An existing one has its row loaded, its code locked and
    ''' the three plain combos set from the stored codes.
    ''' </summary>
    Private Function RellenarDatos() As Boolean
        Try
            Dim Tb As DataTable
            Dim SqlArticulos As String
            Dim Ro As DataRow
            Dim TipoUd As String
            Dim EstadoArt As String

            If CodArticulo = "" Then
                BCodigoArticulo.Visible = True
                _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "", Nothing, LCampo, False)

            Else
                BCodigoArticulo.Visible = False
                TCodigo.Text = CodArticulo
                TCodigo.Enabled = False
                SqlArticulos = "SELECT * FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                Tb = _Sesion.Db.DataTable(SqlArticulos)
                ' When the query gives no table, the user is told and the form closes at once.
                If Tb Is Nothing Then
                    MsgBox(CodArticulo & " NO ENCONTRADO")
                    Close()
                    Exit Function
                End If
                Ro = Tb.Rows(0)
                _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "", Ro, LCampo, False)

                CoUd.SelectedIndex = StrExtensiones.Extensiones.A_Integer_O(Ro.Item("TIPO_PRECIO"))

                ' The stored code is upper-cased, so lowercase codes map too. Anything other than
                ' F or C, including null, shows the blank item.
                EstadoArt = UCase(Ro.Item("ESTADO").ToString)
                Select Case EstadoArt
                    Case "F"
                        CoEstado.SelectedIndex = 1
                    Case "C"
                        CoEstado.SelectedIndex = 2
                    Case Else
                        CoEstado.SelectedIndex = 0
                End Select

                TipoUd = UCase(Ro.Item("TIPO_UD").ToString)
                Select Case TipoUd
                    Case "C"
                        CoTipoUd.SelectedIndex = 1
                    Case "S"
                        CoTipoUd.SelectedIndex = 2
                    Case Else
                        CoTipoUd.SelectedIndex = 0
                End Select

                ' CoTipoUd visibility follows ArtMostrarTipoUd only when an existing article is
                ' opened.
                If _ST.Core.ParametroConfiguracion("ArtMostrarTipoUd").A_Boolean Then
                    CoTipoUd.Visible = True
                Else
                    CoTipoUd.Visible = False
                End If

                ' Black marks the combos as unchanged for GrabarDatos. Setting SelectedIndex above
                ' comes first, so these colours are applied last.
                CoTipoUd.ForeColor = Color.Black
                CoEstado.ForeColor = Color.Black
                CoUd.ForeColor = Color.Black
            End If
            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Lists this article's substitutes with their names. The inner join on ARTICULOS hides any
    ''' substitute code that has no article row. Results are ordered by substitute code.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            Dim Sql As String

            Sql = "SELECT S.COD_SUSTITUTIVO,A.NOMBRE "
            Sql = Sql & " FROM TB_ART_SUSTITUTIVOS S,ARTICULOS A "
            Sql = Sql & " WHERE S.COD_SUSTITUTIVO=A.COD_ARTICULO "
            Sql = Sql & " AND S.COD_ARTICULO=" & CodArticulo.SQL_EntreComillas
            Sql = Sql & " ORDER BY S.COD_SUSTITUTIVO"

            _Sesion.Db.LV_Rellenar(LV_Sust, Sql)

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRehacerLista.Click
        RellenaLV()
    End Sub

    Private Sub BSustBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSustBorrar.Click
        Try
            Dim CodSustitutivo As String
            Dim Sql As String

            ' SeleccionId yields an empty string when nothing is selected, and then nothing is
            ' deleted.
            CodSustitutivo = SW.Form.Control.LV.SeleccionId(LV_Sust)

            If CodSustitutivo <> "" Then

                ' Deletes only the one pair made of this article and the selected substitute, then
                ' reloads the list.
                Sql = "DELETE FROM TB_ART_SUSTITUTIVOS WHERE COD_ARTICULO=" & CodArticulo.SQL_EntreComillas & " AND COD_SUSTITUTIVO=" & CodSustitutivo.SQL_EntreComillas
                _Sesion.Db.EjecutarSql(Sql)
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BSustEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSustEditar.Click
        Try
            Dim CodSustitutivo As String
            CodSustitutivo = SW.Form.Control.LV.SeleccionId(LV_Sust)
            If CodSustitutivo <> "" Then
                ' Opens the record editor on the single row keyed by article and substitute. The
                ' list is reloaded only when the editor returns OK.
                If DorraLor.ClXtraEditors.PantallaEditarRegistro(_Sesion.Db, "Artículo sustitutivo", "StrT_Art_Sustitutivos", "*", "TB_ART_SUSTITUTIVOS", "COD_ARTICULO=" & CodArticulo.SQL_EntreComillas & " AND COD_SUSTITUTIVO=" & CodSustitutivo.SQL_EntreComillas, True, True, True, Nothing) = Windows.Forms.DialogResult.OK Then
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BSustNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSustNuevo.Click
        Try
            Dim Sql As String
            Sql = "SELECT * FROM TB_ART_SUSTITUTIVOS"
            Dim ed As New SW.FEdRegistro
            ' Presets the new row's COD_ARTICULO to this article. The list is reloaded whatever
            ' the editor's outcome.
            ed.AsignaValorPorDefecto("COD_ARTICULO", CodArticulo)
            ed.NuevoRegistro(_Sesion.Db, Sql)
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BUdFact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUdFact.Click
        SeleccionarUd(TUdFact)
    End Sub

    Private Sub BTipoCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoCaja.Click
        ' The lookup writes the chosen box type code into TTipoCaja and leaves out cancelled
        ' entries.
        _ST.Core.Empresa.ProduccionTiposCaja.WinPantallaSeleccionar(TTipoCaja, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub BEnvases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEnvase.Click
        ' Lookup over TB_ENVASES that returns COD_ENVASE into TEnvase.
        _ST.Core.Utilidades.Seleccionar(TEnvase, "COD_ENVASE,DESCRIPCION", "TB_ENVASES", "", "", "COD_ENVASE", "Envase", False, Nothing, "")
    End Sub

    Private Sub BCodEstadEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCodEstadEstado.Click

        Try
            Dim Sql As String

            ' Shows in a grid every TB_ART_CODESTAD row belonging to this article.
            Sql = "SELECT * FROM TB_ART_CODESTAD WHERE COD_ARTICULO=" & CodArticulo.SQL_EntreComillas

            Dim gd As New FGrDatos

            gd.MostrarLista(_Sesion.Db, Sql, "Códigos estadísticos asociados al estado")

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BTipoMp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoMp.Click

        Try
            ' Lookup over all TB_TIPO_MP columns that returns TIPO_MP into TTipoMP.
            _ST.Core.Utilidades.Seleccionar(TTipoMP, "*", "TB_TIPO_MP", "", "", "TIPO_MP", "TIPO DE MATERIA PRIMA", False, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BTipoTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoTercero.Click
        _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoTercero, False, "C", Nothing)
    End Sub

#End Region

#Region "Datos"

    ''' <summary>
    ''' Puts the entered combo's Tag into LCampo as the name of the field being edited, or leaves
    ''' LCampo empty when there is no Tag.
    ''' </summary>
    Private Sub Combo_Enter(ByVal Sender As Object, ByVal e As System.EventArgs)
        LCampo.Text = "TIPO_PRECIO"
        Try
            LCampo.Text = ""
            Dim Tx As ComboBox = CType(Sender, ComboBox)
            If Tx.Tag IsNot Nothing Then LCampo.Text = Tx.Tag.ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TDato_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter in TPvpFijo moves focus as Tab would; Handled stops the key's default processing.
    ''' </summary>
    Private Sub TDato_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TPvpFijo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                SW.Form.__Eventos.KeyDown_TabConEnter(e)
                e.Handled = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TDato_Enter(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            LCampo.Text = ""
            Dim Tx As TextBox = CType(Sender, TextBox)
            ' Selecting all of the text lets typing replace the old value. The Tag then names the
            ' field in LCampo.
            Tx.SelectAll()

            If Tx.Tag IsNot Nothing Then LCampo.Text = Tx.Tag.ToString

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ChPesoFijo2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChPesoFijo2.CheckedChanged
        ' The two fixed-weight check boxes mirror each other. CheckedChanged only fires on a real
        ' change, so the pair settles after one round trip instead of looping. Setting ChPesoFijo1
        ' here also runs its handler, which updates TPesoFijo visibility.
        ChPesoFijo1.Checked = ChPesoFijo2.Checked
    End Sub

    Private Sub ChPesoFijo1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChPesoFijo1.CheckedChanged
        ChPesoFijo2.Checked = ChPesoFijo1.Checked
        TPesoFijo.Visible = ChPesoFijo2.Checked
    End Sub

    Private Sub ChPvpFijo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChPvpFijo.CheckedChanged
        ' The fixed price box is only visible while its check box is ticked.
        TPvpFijo.Visible = ChPvpFijo.Checked
    End Sub

    Private Sub BCodigoArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCodigoArticulo.Click
        BuscarNuevoCodigoArticulo()
    End Sub

    ''' <summary>
    ''' Turns the user's ? and * wildcards into the LIKE wildcards _ and %. Text with no wildcard
    ''' gets a trailing %, so "AB" searches "AB%" and "A?1*" becomes "A_1%". The first code of the
    ''' descending query, which is the highest match, goes to DimeSiguienteCodigo. TCodigo is
    ''' replaced only when a non-empty code comes back; with no match the text stays as typed.
    ''' </summary>
    Private Function BuscarNuevoCodigoArticulo() As Boolean
        Try
            Dim ValorBus As String
            Dim Codigo As String

            ValorBus = TCodigo.Text

            ValorBus = ValorBus.Replace("?", "_")
            ValorBus = ValorBus.Replace("*", "%")

            If InStr(ValorBus, "_") = 0 And InStr(ValorBus, "%") = 0 Then
                ValorBus = ValorBus & "%"
            End If

            Codigo = _Sesion.Db.DimeValorCampo("SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_ARTICULO LIKE " & ValorBus.SQL_EntreComillas & " ORDER BY COD_ARTICULO DESC")

            If Codigo = "" Then
            Else
                Codigo = DimeSiguienteCodigo(Codigo)
                If Codigo <> "" Then TCodigo.Text = Codigo
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BALBCFichaCalidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAlbCFichaCalidad.Click
        ' Lets the user pick a quality sheet into TAlbCFichaCalidad.
        StrT.Datos.FichasCalidad.Seleccionar(TAlbCFichaCalidad)
    End Sub

#End Region

End Class
End Namespace

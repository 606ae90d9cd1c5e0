' Splits a stored production element into two, either as a general split or as a quartering job
' (cuarteo), and can group the resulting elements so they can be printed and delivered together.
' The form loads an element by ID into the labels and the weight viewer, and the operator sets the
' origin article, the destination article, the location and the weight. The save button passes all
' of this to ProduccionElementos.Dividir, then tags the new ID with the reason, grouping,
' transport customer and location, and prints its label. The number shown in LAgrupacion is shared
' by saving, reading IDs in bulk and printing, and the print step can create one delivery note per
' customer for the grouped elements. Configuration parameters read on Load decide which prompts
' and panels appear.
Imports StrGeneradorArchivos
Imports StrTrazabilidad.StrT
Imports CalriRia

Namespace StrTrazabilidad
Public Class FOpDividirElemento

    ''' <summary>
    ''' When True, article selection is limited to articles flagged EntradaCuarteo (origin) or
    ''' SalidaCuarteo (destination).
    ''' </summary>
    Private _esCuarteo As Boolean
    ''' <summary>
    ''' ID to load straight away on Load; an empty value leaves the form waiting for the operator to
    ''' type or scan one.
    ''' </summary>
    Private _idInicial As String
    Public Sub New(esCuarteo_ As Boolean, Optional Id As String = "")
        InitializeComponent()
        _esCuarteo = esCuarteo_
        _idInicial = Id
    End Sub

    ''' <summary>
    ''' Reads every configuration switch before loading any ID, because CargarId at the end relies
    ''' on the checkboxes, the location combo, the label control and the viewer already being set
    ''' up.
    ''' </summary>
    Private Sub FOpDividirElemento_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TClienteTte)
            LClienteTte.Text = ""
            LFamilia.Text = ""
            LInfo.Text = ""

            _ST.Core.Empresa.Ubicaciones.WinRellenaCombo(CoUbicacion, True, "{OmitirAnulados}", "{CampoNombre}", False)

            ChPreguntarTara.Checked = _ST.Core.ParametroConfiguracion("CuarteoPregTara").A_Boolean
            ChPreguntarUbicacion.Checked = _ST.Core.ParametroConfiguracion("CuarteoPregUbicacion").A_Boolean
            ChPreguntarArticuloFinal.Checked = _ST.Core.ParametroConfiguracion("CuarteoPregArtFinal").A_Boolean
            ChFijarArticuloInicial.Checked = _ST.Core.ParametroConfiguracion("CuarteoFijarArtIni").A_Boolean
            ChRepetirEtiquetaOriginal.Checked = _ST.Core.ParametroConfiguracion("DividirRepEtiOrigen").A_Boolean()
            ' The transport article family must be read before the GrTransporte check below, and
            ' it also decides later whether Registrar assigns transport customers and whether
            ' BImprimir offers delivery notes.
            _familiaArticulosTte = _ST.Core.ParametroConfiguracion("FamiliaArticulosTte")
            ChMantenerSSCC.Checked = _ST.Core.ParametroConfiguracion("DividirMantenerSSCC").A_Boolean

            ' The grouping panel is shown or hidden only from the OpDividirAgrupar parameter; the
            ' grouping number itself begins at zero until the operator starts it from LAgrupacion.
            If _ST.Core.ParametroConfiguracion("OpDividirAgrupar").A_Boolean Then GrAgrupacion.Visible = True Else GrAgrupacion.Visible = False
            If _familiaArticulosTte <> "" Then GrTransporte.Visible = True

            ' The default raw-material location is written into the combo text, so ComprobarDatos
            ' passes even if the operator never opens the location picker.
            CoUbicacion.Text = _ST.Core.ParametroConfiguracion("UbicacionMP")
            StrEtiquetado1.Iniciar(_ST.Core, __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Recepcion)
            Visor1.IniciarVisor(_ST.Core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.__)
            ' The return-reason combo is filled only with reasons marked for purchases; when the
            ' parameter is off it is hidden, and BGrabar then records reason 0.
            If _ST.Core.ParametroConfiguracion("OpDividirVerMotivos").A_Boolean Then
                Dim condMot = "COMPRAS=1 AND {OmitirAnulados}"
                _ST.Core.Empresa.MotivosDevolucion.WinRellenaCombo(SL_MotivoDevolucion, condMot, "{CampoNombre}",)
            Else
                SL_MotivoDevolucion.Visible = False
            End If
            ' An ID passed to the constructor is loaded at once, with the same prompts that
            ' pressing Enter in TId would trigger.
            If _idInicial <> "" Then
                TId.Text = _idInicial
                CargarId()
            Else
                TId.Focus()
                TId.SelectAll()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the touch screen; F7 has no action, and any exception raised here is
    ''' silently discarded.
    ''' </summary>
    Private Sub FOpDividirElemento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Dim Sigue As Boolean = False
            Select Case e.KeyCode
                Case Keys.F1
                    TId.Focus()
                Case Keys.F7

                Case Keys.F8
                    ' With a scale selected the weight is read from it; with none, focus moves to
                    ' the manual gross-weight box.
                    If _ST.Core.Utilidades.Basculas.NumBasculaActual > 0 Then
                        Visor1.LeerPeso(False)
                    Else
                        Visor1.Focus_txtPesoBrutoVisor()
                    End If

                ' F9 goes through PerformClick, so every check in BGrabar_Click still runs.
                Case Keys.F9
                    BGrabar.PerformClick()
                Case Keys.F10
                    StrEtiquetado1.MostrarPanel()
                Case Keys.F11
                    Me.Close()

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the data common to saving and to bulk ID reading, and returns the grouping number and
    ''' location through the ByRef arguments. The grouping is set before the location check, so the
    ''' caller gets it even when validation fails. The location EXP cannot be used until grouping
    ''' has started, for example with LAgrupacion at 0 it shows a message and returns False.
    ''' </summary>
    Private Function ComprobarDatos(ByRef RespAgrupacion As Integer, ByRef RespUbicacion As String) As Boolean
        RespAgrupacion = LAgrupacion.Text.A_Integer
        If CoUbicacion.Text = "" Then
            LInfo.Text = "Falta UBICACION!!!"
            CoUbicacion.Focus()
            Return False
        End If
        RespUbicacion = CoUbicacion.Text
        ' The comparison with EXP below is made on the value returned by SL.Datos.VCad, not on the
        ' raw combo text.
        RespUbicacion = SL.Datos.VCad(RespUbicacion)
        If RespUbicacion = "EXP" Then
            If RespAgrupacion = 0 Then
                MsgBox("DEBE INICIAR LAS AGRUPACIONES!!!")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Writes the grouping number into IdContainer for every element matching the given SQL
    ''' condition. A grouping of 0 converts to False, so nothing is written and the function returns
    ''' its default value, False.
    ''' </summary>
    Private Function AsignarAgrupacion(Agrupacion As Integer, Condicion As String) As Boolean
        If Agrupacion Then
            _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.ProduccionElementos.Tabla & " SET IdContainer=" & Agrupacion.ToString & " WHERE " & Condicion)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Bulk version of Registrar: it loads the IDs of every element matching the condition (by ID,
    ''' box or pallet) and applies grouping, transport customer and location to each one in turn. It
    ''' returns True only when at least one row matched; no rows or an error return False, and
    ''' errors are also shown.
    ''' </summary>
    Private Function RegistrarCondi(Condicion As String, Agrupacion As Integer, Ubicacion As String) As Boolean
        Try
            Dim dt = _Sesion.Db.DataTable("SELECT ID FROM " & _ST.Core.Empresa.ProduccionElementos.Tabla & " WHERE " & Condicion)
            If dt IsNot Nothing AndAlso dt.Rows.Count Then
                For Each dr As DataRow In dt.Rows
                    Dim Id As String = dr(0).ToString
                    Registrar(Id, Agrupacion, Ubicacion)
                Next
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Tags one element after a split or a bulk read: grouping first, then transport customer (only
    ''' when a transport family is configured), then location. It always returns True; any exception
    ''' goes to the caller.
    ''' </summary>
    Private Function Registrar(Id As String, Agrupacion As Integer, Ubicacion As String) As Boolean
        AsignarAgrupacion(Agrupacion, "ID=" & _Sesion.Db.SQL.PonComillas(Id))
        If _familiaArticulosTte <> "" Then
            Dim Tercero = ""
            ' With no transport customer typed, the customer is taken from the element's source
            ' lot by joining MatvID to MV_Partidas.
            If TClienteTte.Text = "" Then
                Tercero = _Sesion.Db.DimeValorCampo("SELECT C.CODTERCERO FROM MV_Partidas C JOIN " & _ST.Core.Empresa.ProduccionElementos.Tabla & " P ON P.MatvID=C.ID WHERE P.ID=" & _Sesion.Db.SQL.PonComillas(Id))
            Else
                ' A typed code whose name label is still empty was not confirmed as an existing
                ' customer by TClienteTte_Leave, so the operator is asked for the code instead.
                ' Tercero is still empty here, so the prompt opens blank.
                If LClienteTte.Text = "" Then Tercero = InputBox("Código del cliente del transporte:", , Tercero) Else Tercero = TClienteTte.Text
            End If
            If Tercero <> "" Then
                _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.ProduccionElementos.Tabla & " SET COD_CLIENTE=" & _Sesion.Db.SQL.PonComillas(Tercero) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id))
            End If
        End If
        ' An empty location leaves the element where it is; otherwise the move is made through
        ' ProduccionElementos.CambiarUbicacion.
        If Ubicacion <> "" Then
            _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Id, Ubicacion, False)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves one split. The order matters: validation, the actual Dividir call, tagging of the new
    ''' ID, labels, and then a reset so the next element can be scanned.
    ''' </summary>
    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        Try
            Dim Ubicacion As String = ""
            Dim Agrupacion As Integer = 0
            If ComprobarDatos(Agrupacion, Ubicacion) Then
                ' The name label holds " ......" while the operator is still typing a code, and
                ' removing dots and trimming turns that into empty. For example, a typed code with
                ' an unconfirmed label gives "" and the save is refused; a confirmed label lets
                ' the combo's code be used. With the combo empty, the cleaned label text is what
                ' gets passed to Dividir.
                Dim ArticuloOrigen As String = LArtOrigen.Text.Replace(".", "").Trim
                If CoArtOrigen.Text <> "" Then
                    If ArticuloOrigen = "" Then
                        MsgBox("Artículo origen incorrecto")
                        Exit Sub
                    Else
                        ArticuloOrigen = CoArtOrigen.Text
                    End If
                End If

                Dim ArticuloDestino As String = LArtDestino.Text.Replace(".", "").Trim
                If CoArtDestino.Text <> "" Then
                    If ArticuloDestino = "" Then
                        MsgBox("Artículo destino incorrecto")
                        Exit Sub
                    Else
                        ArticuloDestino = CoArtDestino.Text
                    End If
                End If

                ' LCodArticulo is filled only by a successful RellenaDatos, so an empty value
                ' means the typed ID was never found.
                If TId.Text = "" Or LCodArticulo.Text = "" Then
                    LInfo.Text = "Falta ID o ID incorrecto"
                    TId.Focus()
                    Exit Sub
                End If
                ' Articles whose TIPO_PRECIO is 0 need a positive net weight in the viewer; any
                ' other price type can be split with zero weight.
                Dim tipoPrecio = _Sesion.Db.A_Integer(Datos.Articulos.DimeValorCampo(LCodArticulo.Text, "TIPO_PRECIO"))

                If tipoPrecio = 0 AndAlso Visor1.PesoNeto <= 0 Then
                    LInfo.Text = "PESO incorrecto!!"
                    SW.Util.DarMensaje(LInfo.Text)
                    Exit Sub
                End If

                Dim iMotivo As Integer
                If SL_MotivoDevolucion.Visible Then
                    iMotivo = SL_MotivoDevolucion.ValorId
                    If iMotivo = 0 AndAlso _ST.Core.ParametroConfiguracion("OpDividirMotivoOblig").A_Boolean() Then
                        _ST.Core.Utilidades.W_Ko("Indique el MOTIVO")
                        Exit Sub
                    End If
                Else
                    iMotivo = 0
                End If
                Dim Viejoid = TId.Text
                ' Dividir receives the viewer's logistics object (weights and units for the new
                ' part) and returns the new element's ID. An empty result means no split was made,
                ' and the form is left as it is.
                Dim nuevoId = _ST.Core.Empresa.ProduccionElementos.Dividir(Viejoid, Visor1.Logistica, ArticuloOrigen, ArticuloDestino, ChMantenerSSCC.Checked)
                If nuevoId <> "" Then
                    ' Remembered as the default answer for the repeat-label and undo-split
                    ' prompts.
                    _ultimoId = nuevoId
                    ' A reason of 0 converts to False, so IdMotivo is written only when a reason
                    ' was actually chosen.
                    If iMotivo Then
                        _ST.Core.Empresa.ProduccionElementos.Actualizar(nuevoId, New String() {"IdMotivo"}, New Object() {iMotivo})
                    End If

                    Registrar(nuevoId, Agrupacion, Ubicacion)
                    Dim etiquetadora = StrEtiquetado1.CodigoEtiqueta
                    If etiquetadora <> "" Then
                        ' Prints the new element's label on the selected label printer; the
                        ' checkbox chooses whether the original element's label format is used.
                        If Elemento.SH_RepetirEtiqueta(nuevoId, etiquetadora, ChFormatoEtiOri.Checked) Then SW.Util.DarMensaje("Eti OK")
                    End If
                    ' When Dividir returns a different ID, the original element's label is printed
                    ' again, because its remaining weight has changed.
                    If ChRepetirEtiquetaOriginal.Checked AndAlso nuevoId <> Viejoid Then
                        Elemento.SH_RepetirEtiqueta(Viejoid, etiquetadora, True)
                    End If

                    ' Clears the viewer and the ID, then calls RellenaDatos with an empty ID,
                    ' which empties the article labels and the gross weight, leaving the form
                    ' ready for the next scan.
                    Visor1.Logistica.PesoBrutoVisor = 0
                    Visor1.Logistica.NumBultos = 0
                    TId.Text = ""
                    RellenaDatos()
                    TId.Focus()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the element typed in TId into the information labels and gives the viewer a fresh
    ''' logistics object for it. Returns True only when the element's row is found; an empty ID, an
    ''' unknown short code, a missing row or an error return False.
    ''' </summary>
    Private Function RellenaDatos() As Boolean
        Try
            Dim Id As String = TId.Text
            LFamilia.Text = ""
            LCodArticulo.Text = ""
            LNombreArticulo.Text = ""
            Visor1.PesoBrutoVisor = 0
            If Id <> "" Then
                'Si el ID tiene 4 digitos
                If Id.Length = 4 Then
                    ' A 4-character entry is treated as a short code and replaced with the full
                    ' ID, which is also written back into TId.
                    Id = Elemento.DimeIdDadoCodCorto(Id)
                    If Id = "" Then Return False
                    TId.Text = Id
                End If
                ' Column order matters for the indexes below: 0 article, 1 net weight (gross minus
                ' tare), 2 units, 3 gross, 4 tare. For example, gross 12.5 and tare 0.5 give a
                ' starting net weight of 12.0.
                Dim Condicion As String = "SELECT COD_ARTICULO,PESO_BRUTO-TARA,NUM_BULTOS,PESO_BRUTO,TARA FROM " & _ST.Core.Empresa.ProduccionElementos.Tabla & " WHERE ID=" & Id.SQL_EntreComillas()
                Dim ValorCampos = _Sesion.Db.DimeValorCampos(Condicion)
                If ValorCampos Is Nothing Then
                    MsgBox("DATOS DEL ID" & Id & " NO RECUPERADOS")
                Else
                    LCodArticulo.Text = ValorCampos(0).ToString
                    LNombreArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(ValorCampos(0).ToString)
                    ' The family is looked up only when the article has a name; CondicionFamilia
                    ' uses it to limit the article pickers.
                    If LNombreArticulo.Text <> "" Then LFamilia.Text = Datos.Articulos.DimeValorCampos(LCodArticulo.Text, "Familia")(0).ToString
                    LPesoNetoInicial.Text = Format(_Sesion.Db.A_Double(ValorCampos(1)), _ST.Core.FormatoPeso)
                    LUdsIni.Text = Format(_Sesion.Db.A_Double(ValorCampos(2)), "")
                    LTaraIni.Text = Format(_Sesion.Db.A_Double(ValorCampos(4)), _ST.Core.FormatoPeso)
                    LBrutoIni.Text = Format(_Sesion.Db.A_Double(ValorCampos(3)), _ST.Core.FormatoPeso)
                    ' A logistics object built from the element's ID replaces the viewer's, and
                    ' the weight is read again so the viewer shows the current scale reading
                    ' rather than the element's stored weight.
                    Visor1.Logistica = __Logistica.__NuevaLogistica(_ST.Core, Id)
                    Visor1.LeerPeso(False)
                    Return True
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Runs after an ID is entered: it loads the element, then opens whichever prompts the
    ''' checkboxes ask for, in this order: tare screen, scale reading, fixed origin article,
    ''' location, destination article. Exceptions are discarded, and the function returns its
    ''' default False because no True is ever returned.
    ''' </summary>
    Private Function CargarId() As Boolean
        Try

            If RellenaDatos() Then
                If ChPreguntarTara.Checked Then
                    _ST.Core.Utilidades.Basculas.BasculaActual.MostrarPantallaTarasTactil()
                End If

                _ST.Core.Utilidades.Basculas.BasculaActual.LeerPeso()
                ' In quartering mode, with the option set, the origin article is fixed to the
                ' first article by code allowed as quartering input and, when keep-family is on,
                ' limited to the loaded family.
                If ChFijarArticuloInicial.Checked Then
                    Dim condi = CondicionFamilia()
                    If _esCuarteo Then
                        If condi <> "" Then condi &= " AND "
                        condi &= "EntradaCuarteo=1"

                        Dim sql = "SELECT TOP 1 COD_ARTICULO FROM ARTICULOS WHERE " & condi & " ORDER BY COD_ARTICULO"
                        Dim dr = _Sesion.Db.DimeDataRow(sql)
                        If dr IsNot Nothing Then
                            CoArtOrigen.Text = dr(0).ToString
                            ColocaNombreArtOrigen()
                        End If
                    End If
                End If

                If ChPreguntarUbicacion.Checked Then
                    PreguntarUbicacion()
                End If

                If ChPreguntarArticuloFinal.Checked Then
                    PreguntarArticuloDestino()
                End If

                ' Focus goes to the location when none has been chosen; otherwise it goes to the
                ' weight, the next value the operator needs.
                If CoUbicacion.Text = "" Then CoUbicacion.Focus() Else Visor1.Focus_txtPesoBrutoVisor()
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Last ID created by BGrabar_Click; it is empty until the first split in this form.
    ''' </summary>
    Private _ultimoId As String
    ''' <summary>
    ''' Enter loads the ID, and marking the key handled stops it from being processed any further.
    ''' </summary>
    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If CargarId() Then

                End If
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on both click and focus entry, selecting all the text so that a new scan replaces the
    ''' previous ID.
    ''' </summary>
    Private Sub TId_Click(sender As Object, e As EventArgs) Handles TId.Click, TId.Enter
        Try
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Touch picker limited to locations marked for reception or product. Focus goes back to TId,
    ''' so the next element can be scanned straight after choosing.
    ''' </summary>
    Private Function PreguntarUbicacion() As Boolean
        Try
            Dim condi As String = "(CH_RECEPCION=1 OR CH_PRODUCTO=1) AND {OmitirAnulados}"
            _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionarTactil(CoUbicacion, condi)
            TId.Focus()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Private Sub BUbicacion_Click(sender As Object, e As EventArgs) Handles BUbicacion.Click
        PreguntarUbicacion()
    End Sub

    Private Sub CoUbicacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoUbicacion.SelectedIndexChanged
        Try
            TId.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the location combo moves on to the weight.
    ''' </summary>
    Private Sub CoUbicacion_KeyDown(sender As Object, e As KeyEventArgs) Handles CoUbicacion.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then Visor1.Focus_txtPesoBrutoVisor()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Article family for transport services; an empty value turns off transport customers and
    ''' delivery notes.
    ''' </summary>
    Private _familiaArticulosTte As String
    ''' <summary>
    ''' Returns a Familia= SQL filter when keep-family is checked and a family is known, and
    ''' otherwise returns an empty string. Callers add AND only when this is not empty, so ""
    ''' followed by the quartering flag gives just "EntradaCuarteo=1".
    ''' </summary>
    Private Function CondicionFamilia() As String
        Dim Condicion As String = ""
        If ChMantenerFamilia.Checked Then
            If LFamilia.Text <> "" Then Condicion = "Familia=" & _Sesion.Db.SQL.PonComillas(LFamilia.Text)
        End If
        Return Condicion
    End Function

    ''' <summary>
    ''' Origin article picker; in quartering mode only articles allowed as quartering input are
    ''' listed.
    ''' </summary>
    Private Sub BArtOrigen_Click(sender As Object, e As EventArgs) Handles BArtOrigen.Click
        Try
            Dim condi As String = CondicionFamilia()
            If _esCuarteo Then
                If condi <> "" Then condi &= " AND "
                condi &= "EntradaCuarteo=1"

            End If
            Datos.Articulos.SeleccionarTactil(CoArtOrigen, condi, , , "COD_ARTICULO,NOMBRE", "COD_ARTICULO")

            ColocaNombreArtOrigen()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Destination article picker; in quartering mode only articles allowed as quartering output
    ''' are listed.
    ''' </summary>
    Private Function PreguntarArticuloDestino() As Boolean
        Try
            Dim condi As String = CondicionFamilia()
            If _esCuarteo Then
                If condi <> "" Then condi &= " AND "
                condi &= "SalidaCuarteo=1"
            End If
            Datos.Articulos.SeleccionarTactil(CoArtDestino, condi, , , "COD_ARTICULO,NOMBRE", "COD_ARTICULO")
            ColocaNombreArtDestino()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Private Sub BArtDestino_Click(sender As Object, e As EventArgs) Handles BArtDestino.Click
        PreguntarArticuloDestino()
    End Sub

    ''' <summary>
    ''' Shows the name of the origin article code. An empty code clears the label and returns False,
    ''' which is the state BGrabar_Click reads as "no origin article".
    ''' </summary>
    Private Function ColocaNombreArtOrigen() As Boolean
        Try
            Dim artId As String = CoArtOrigen.Text
            If artId = "" Then
                LArtOrigen.Text = ""
                Exit Function
            End If
            LArtOrigen.Text = _ST.Core.Empresa.Articulos.DimeNombre(artId)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Same as ColocaNombreArtOrigen, for the destination article.
    ''' </summary>
    Private Function ColocaNombreArtDestino() As Boolean
        Try
            Dim artId As String = CoArtDestino.Text
            If artId = "" Then
                LArtDestino.Text = ""
                Exit Function
            End If
            LArtDestino.Text = _ST.Core.Empresa.Articulos.DimeNombre(artId)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Any key other than Enter puts the placeholder in the label, marking the code as unconfirmed
    ''' until Enter or Leave looks up its name; BGrabar_Click refuses to save with the placeholder.
    ''' </summary>
    Private Sub CoArtOrigen_KeyDown(sender As Object, e As KeyEventArgs) Handles CoArtOrigen.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Visor1.Focus_txtPesoBrutoVisor()
                ColocaNombreArtOrigen()
            Else
                LArtOrigen.Text = " ......"
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoArtDestino_KeyDown(sender As Object, e As KeyEventArgs) Handles CoArtDestino.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Visor1.Focus_txtPesoBrutoVisor()
                ColocaNombreArtDestino()
            Else
                LArtDestino.Text = " ......"
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the field confirms the code, which also replaces the placeholder left by typing.
    ''' </summary>
    Private Sub CoArtOrigen_Leave(sender As Object, e As EventArgs) Handles CoArtOrigen.Leave
        ColocaNombreArtOrigen()
    End Sub

    Private Sub CoArtDestino_Leave(sender As Object, e As EventArgs) Handles CoArtDestino.Leave
        ColocaNombreArtDestino()
    End Sub

    ''' <summary>
    ''' Reprints the label of any element; it suggests the last ID created, and a cancelled or empty
    ''' prompt does nothing.
    ''' </summary>
    Private Sub BRepetirEti_Click(sender As Object, e As EventArgs) Handles BRepetirEti.Click
        Try
            Dim Id As String = _ultimoId
            Id = InputBox("ID:", , Id)
            If Id <> "" Then
                If Elemento.SH_RepetirEtiqueta(Id) Then

                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes a split for the ID entered (the last ID created by default). On success the operator
    ''' is told to destroy that label, because the element it identifies no longer stands on its
    ''' own.
    ''' </summary>
    Private Sub BDeshacerDivision_Click(sender As Object, e As EventArgs) Handles BDeshacerDivision.Click
        Try
            Dim Id As String = _ultimoId
            Id = InputBox("ID que deseamos deshacer:", , Id)
            If Id <> "" Then
                If Elemento.SH_DividirDeshacer(Id) Then
                    SW.Util.DarMensaje("OK")
                    MsgBox("*** DESTRUYA LA ETIQUETA CON EL ID: " & Id)
                Else
                    MsgBox("HUBO ERRORES DESHACIENDO LA DIVISION DEL ID " & Id)
                End If
            Else
                SW.Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Next free grouping number: the highest IdContainer above zero plus one. For example, if the
    ''' largest existing value is 7 it returns 8. On error it shows the message and returns 0.
    ''' </summary>
    Private Function nuevaAgrupacion() As Integer
        Try
            Return _Sesion.Db.A_Integer(_Sesion.Db.DimeValorCampo("SELECT TOP 1 IdContainer FROM " & _ST.Core.Empresa.ProduccionElementos.Tabla & " WHERE IdContainer>0 ORDER BY IdContainer DESC")) + 1
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Clicking the grouping label either starts grouping at the next free number (when it is 0) or
    ''' lets the operator type a different number.
    ''' </summary>
    Private Sub LAgrupacion_Click(sender As Object, e As EventArgs) Handles LAgrupacion.Click
        Try
            Dim Nro = LAgrupacion.Text.A_Integer
            If Nro = 0 Then
                If MsgBox("¿Desea iniciar las agrupaciones?", MsgBoxStyle.YesNo) = vbYes Then LAgrupacion.Text = nuevaAgrupacion.ToString
            Else
                If MsgBox("¿Desea modificar el nº de agrupación?", MsgBoxStyle.YesNo) = vbYes Then
                    Dim nuevoNro As String = LAgrupacion.Text
                    If SW.Util.StrInputBox("Nº", nuevoNro) Then
                        LAgrupacion.Text = nuevoNro
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The print button is shown only while a non-zero grouping is active.
    ''' </summary>
    Private Sub LAgrupacion_TextChanged(sender As Object, e As EventArgs) Handles LAgrupacion.TextChanged
        Try
            Dim Nro = LAgrupacion.Text.A_Integer
            If Nro = 0 Then
                BImprimir.Visible = False
            Else
                BImprimir.Visible = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the current grouping. Optionally it creates transport delivery notes per customer and
    ''' marks their elements as shipped, then prints the grouping report and offers to move on to
    ''' the next number.
    ''' </summary>
    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        Try
            Dim vehiculo = ""
            Dim Nro = LAgrupacion.Text.A_Integer
            If Nro Then
                If _familiaArticulosTte <> "" Then
                    Dim serieTte = _ST.Core.ParametroConfiguracion("AlbVSerieTte")
                    If MsgBox("¿Desea generar los albaranes de transporte?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        vehiculo = InputBox("Matrícula del vehículo", , "")
                        Dim condi = "Familia=" & _Sesion.Db.SQL.PonComillas(_familiaArticulosTte)
                        Dim transporte = StrT.Datos.Articulos.Seleccionar(, False, condi,, , "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE")
                        If transporte = "" Then
                            MsgBox("No se generarán los albaranes")
                        Else
                            Dim o As New SW.FListaMensajes
                            Dim hoy As Date = Now
                            ' Units and net weight are summed per customer within the grouping, so
                            ' each customer receives one delivery note with one line for the
                            ' chosen transport article. For example, two elements of one customer
                            ' weighing 10 and 15 net give a single line with 2 units and 25.
                            Dim sql As String = "SELECT COD_CLIENTE,SUM(NUM_BULTOS) UD, SUM(PESO_BRUTO-TARA) NETO FROM " & _ST.Core.Empresa.ProduccionElementos.Tabla & " WHERE IdContainer=" & Nro & " GROUP BY COD_CLIENTE"
                            For Each dr As DataRow In _Sesion.Db.DataTable(sql).Rows
                                Dim codCliente As String = dr(0).ToString
                                If codCliente <> "" Then
                                    Dim tercero As String = StrT.Datos.Terceros.DimeTipoTercero(False, codCliente)

                                    Dim cabId = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", codCliente, , hoy, hoy, tercero)
                                    If cabId <> "" Then
                                        ' The new header is updated to use the transport series
                                        ' and the vehicle registration entered above.
                                        _Sesion.Db.EjecutarSql("update tb_pedidos set siges_cdserie=" & _Sesion.Db.SQL.PonComillas(serieTte) & ",vehiculo=" & _Sesion.Db.SQL.PonComillas(vehiculo) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cabId))
                                        Dim ud = _Sesion.Db.A_Decimal(dr(1))
                                        Dim neto = _Sesion.Db.A_Double(dr(2))

                                        _ST.Core.Empresa.Docs.AlbV.GrabarLinea(cabId, hoy, transporte, codCliente, , tercero, , ud, neto, 0, ud, neto)
                                        sql = "UPDATE " & _ST.Core.Empresa.ProduccionElementos.Tabla & " SET Destino='Expedicion',FechaDestino=getdate(),LIN_PEDIDO=1,FECHAVENTA=GETDATE(),COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(cabId) & " WHERE COD_CLIENTE=" & _Sesion.Db.SQL.PonComillas(codCliente) & " AND IdContainer=" & Nro.ToString
                                        _Sesion.Db.EjecutarSql(sql)
                                        If _ST.Core.ParametroConfiguracion("AlbVTteCerrar").A_Boolean Then
                                            _ST.Core.Empresa.Docs.AlbV.Cerrar(cabId)
                                        End If
                                        o.NuevaLinea("·Generado albarán cliente tte " & codCliente)
                                    End If
                                Else
                                    ' Rows with no customer code get no delivery note and are only
                                    ' reported in the message list.
                                    o.NuevaLinea("** HAY LINEAS SIN CLIENTE")
                                End If
                            Next
                            o.ShowDialog()
                        End If
                    End If
                End If
                ' Printing happens whether or not delivery notes were created. The report format
                ' defaults to CUARTEO and is filtered by the grouping through the E alias.
                Dim fmtImpr = _ST.Core.ParametroConfiguracion("CuarteoFmtImpresion")
                If fmtImpr = "" Then fmtImpr = ("CUARTEO")
                Dim cond = "E.IdContainer=" & Nro.ToString
                If _ST.Core.Herramientas.StrInformes.ImprimirInforme(fmtImpr, cond) Then
                    SW.Util.DarMensaje("Impresión OK")
                    If MsgBox("¿Desea pasar a la siguiente agrupación?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The next number is simply the current one plus one, and is not checked
                        ' against groupings already in use.
                        LAgrupacion.Text = Format(Nro + 1)
                    End If
                End If
            Else
                SW.Util.DarMensaje("¿Nº AGRUPACION?")
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TId_TextChanged(sender As Object, e As EventArgs) Handles TId.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the customer picker with both the code box and the name label, then returns focus to
    ''' the ID field for scanning.
    ''' </summary>
    Private Sub BClienteTte_Click(sender As Object, e As EventArgs) Handles BClienteTte.Click
        Try
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TClienteTte, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", LClienteTte)
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The name label is filled only for a customer that exists, and Registrar reads an empty label
    ''' as an unconfirmed code.
    ''' </summary>
    Private Sub TClienteTte_Leave(sender As Object, e As EventArgs) Handles TClienteTte.Leave
        LClienteTte.Text = ""
        If TClienteTte.Text <> "" Then
            If StrT.Datos.Terceros.Existe(TClienteTte.Text) Then LClienteTte.Text = _ST.Core.Empresa.Terceros.DimeNombre(TClienteTte.Text)
        End If
    End Sub

    ''' <summary>
    ''' Any edit makes the code unconfirmed again until the field is left.
    ''' </summary>
    Private Sub TClienteTte_TextChanged(sender As Object, e As EventArgs) Handles TClienteTte.TextChanged
        LClienteTte.Text = ""
    End Sub

    ''' <summary>
    ''' Adds elements to the current grouping and moves them without splitting, repeating until an
    ''' empty entry is given. Each entry can be a 4-character short code, a 13-character ID, or a
    ''' box or pallet code.
    ''' </summary>
    Private Sub BLeerIds_Click(sender As Object, e As EventArgs) Handles BLeerIds.Click
        Try
            MsgBox("Esta opción permite asignar IDs a la agrupación actual y cambiarles la ubicación sin dividir el elemento")
            Dim Ubicacion As String = ""
            Dim Agrupacion As Integer = 0
            If ComprobarDatos(Agrupacion, Ubicacion) Then
                Do
                    Dim Dato As String = InputBox("ELEMENTO: id/caja/palet")
                    If Dato <> "" Then
                        ' The move is requested with the text exactly as entered, before any short
                        ' code is resolved; RegistrarCondi then moves each matching element again.
                        _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Dato, Ubicacion, False)
                        If Dato.Trim.Length = 4 Then Dato = Elemento.DimeIdDadoCodCorto(Dato)
                        Dim condi = ""
                        Dim condiID = _Sesion.Db.SQL.PonComillas(Dato)
                        ' Entry length chooses the match: 13 characters match the ID column, and
                        ' any other length matches the pallet or the box code. A blank result, for
                        ' example an entry of spaces or a short code that cannot be resolved, ends
                        ' the loop.
                        Select Case Len(Dato.Trim)
                            Case 0
                                Exit Sub
                            Case 13
                                condi = "ID=" & condiID
                            Case Else
                                condi = "(COD_PALET=" & condiID & " OR CODCAJA=" & condiID & ")"
                        End Select
                        If RegistrarCondi(condi, Agrupacion, Ubicacion) Then SW.Util.DarMensaje("OK")
                    Else
                        TId.Focus()
                        Exit Sub
                    End If
                Loop
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the viewer's logistics with one rebuilt from the loaded element, so the whole
    ''' weighing of the original is carried into the new part.
    ''' </summary>
    Private Sub LPesoNetoInicial_Click(sender As Object, e As EventArgs) Handles LPesoNetoInicial.Click
        Try
            If MsgBox("Paso la pesada completa?", MsgBoxStyle.YesNo) = vbYes Then
                Dim logis = DimeLogisticadId()
                If logis IsNot Nothing Then
                    Visor1.Logistica = logis
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a logistics object for the ID currently in TId; on error it shows the message and
    ''' returns Nothing, which the caller ignores.
    ''' </summary>
    Private Function DimeLogisticadId() As __Logistica
        Try
            Dim id = TId.Text
            Dim logis = __Logistica.__NuevaLogistica(_ST.Core, id)
            Return logis
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The option to use the original label format is shown only while a label printer is selected.
    ''' </summary>
    Private Sub StrEtiquetado1_EtiquetaCambiada() Handles StrEtiquetado1.EtiquetaCambiada
        Try
            If StrEtiquetado1.CodigoEtiqueta = "" Then
                ChFormatoEtiOri.Visible = False
            Else
                ChFormatoEtiOri.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on both gross-weight and tare changes; updating this label triggers the
    ''' remaining-weight calculation below.
    ''' </summary>
    Private Sub Visor1_PesoBrutoVisor_changed() Handles Visor1.PesoBrutoVisor_changed, Visor1.Tara_Changed
        Try
            LPesoNetoNuevoReg.Text = Format(Visor1.PesoNeto, Visor1.Logistica.FormatoPeso)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Remaining net weight of the original element is its starting net minus the new part's net.
    ''' For example, 20 minus 7.5 leaves 12.5 in green; a new part of 25 gives -5 and both labels
    ''' turn red; a new part of 0 leaves the original green and the new part red.
    ''' </summary>
    Private Sub LPesoNetoInicial_TextChanged(sender As Object, e As EventArgs) Handles LPesoNetoInicial.TextChanged, LPesoNetoNuevoReg.TextChanged
        Try
            Dim inicial As Decimal = LPesoNetoInicial.Text.A_Decimal
            Dim nuevo As Decimal = LPesoNetoNuevoReg.Text.A_Decimal
            Dim restar As Decimal = inicial - nuevo

            If restar >= 0 Then
                LPesoNetoRegOrigen.ForeColor = Color.DarkGreen
                If nuevo > 0 Then
                    LPesoNetoNuevoReg.ForeColor = Color.DarkGreen
                Else
                    LPesoNetoNuevoReg.ForeColor = Color.Red
                End If
            Else
                LPesoNetoRegOrigen.ForeColor = Color.Red
                LPesoNetoNuevoReg.ForeColor = Color.Red
            End If
            LPesoNetoRegOrigen.Text = Format(restar, Visor1.Logistica.FormatoPeso)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Visor1_Load(sender As Object, e As EventArgs) Handles Visor1.Load

    End Sub
End Class
End Namespace

' Holds the startup and input-handling part of a scale display control that weighs goods and keeps
' a logistics object in step with the screen. Startup goes through the IniciarVisor overload
' taking a core: it loads the scales, picks a record type, builds a __Logistica with one pallet,
' box or piece, then hands it to the overload taking a __Logistica. That overload reads the retry
' settings and stores the object in _Logistica. Until that happens, the change handlers return
' early. Once it is stored, each label, combo or prompt edit writes its value into _Logistica and
' usually calls RellenaLogistica. LeerPeso reads the weight with retries, or asks for it when the
' weight is entered manually.
Imports StrLib
Imports StrExtensiones
Imports StrAuth
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports SW.Util
Imports CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros

Partial Public Class StrVisor
    Inherits System.Windows.Forms.UserControl

#Region "Iniciar"

    ''' <summary>
    ''' Resets every label and the gross weight box, then refills the count combos. The pallet combo
    ''' offers 0 to 2 and preselects 1. Returns False only if something throws, after showing the
    ''' error.
    ''' </summary>
    Private Function BorrarValores() As Boolean
        Try
            LTaraPalet.Text = ""
            LNombrePalet.Text = ""
            LTaraCaja.Text = ""
            LNombreCaja.Text = ""
            LTaraTapa.Text = ""
            LNumeroFlejes.Text = ""
            LTaraDefecto.Text = ""
            LCodArticulo.Text = ""
            LNombreArticulo.Text = ""
            LParte.Text = ""
            LLineaParte.Text = ""
            LPesoMinimo.Text = ""
            LPesoMaximo.Text = ""
            TPesoBrutoVisor.Text = ""
            LPesoNeto.Text = ""
            LTara.Text = ""
            LInfoCom.Text = ""

            MostrarBrutoTeorico()


            ' Pallet counts are limited to these three choices. Box and piece counts get the
            ' longer list built below.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoNPalets, {"0", "1", "2"}, False, "1")

            ' Builds 50 entries: a leading blank and then "0" to "48". Entry t holds t-1, so t=1
            ' gives "0" and t=49 gives "48". The blank entry is the preselected value, so no count
            ' shows until one is chosen.
            Dim lista(49) As String
            lista(0) = ""
            For t = 1 To 49
                lista(t) = Format(t - 1)
            Next
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoNCajas, lista, False, "")
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoNPiezas, lista, False, "")

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finishes startup for an existing logistics object. It sets the retry fields, fills in a
    ''' missing default record type, and only then stores the object and loads the scales.
    ''' </summary>
    Public Function IniciarVisor(logistica_ As __Logistica) As Boolean
        Try
            ' These settings are read through the given logistics object, since the field is
            ' only assigned below.
            Dim numIntentos_s = logistica_.Core.ParametroConfiguracion("BasculaNumIntentos")
            Dim numIntentos = numIntentos_s.A_Integer
            ' A missing, zero or negative setting falls back to 3 attempts. For example, "0" or ""
            ' gives 3.
            If numIntentos <= 0 Then numIntentos = 3
            TReintentos.Text = numIntentos.ToString()

            Dim numMilisegundosReintento_s = logistica_.Core.ParametroConfiguracion("BasculaReintento_ms")
            Dim numMilisegundosReintento = 300
            ' The delay is parsed only when the setting is numeric, so an empty or text value
            ' keeps the 300 ms default.
            If IsNumeric(numMilisegundosReintento_s) Then numMilisegundosReintento = numMilisegundosReintento_s.A_Integer
            TMilisegundosReintento.Text = numMilisegundosReintento.ToString()

            ' An explicit default record type passed by the other overload is kept. Only an unset
            ' one (tiposRegistro.__) is taken from the logistics object.
            If _tipoRegistroDefecto = tiposRegistro.__ Then _tipoRegistroDefecto = logistica_.TipoRegistro

            _Logistica = logistica_

            Me.IniciarBasculas(_Logistica.Core)

            RellenaLogistica()

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds the current scale to the weight controls and the refresh timer. Its result tells
    ''' whether a scale is loaded.
    ''' </summary>
    Private Function IniciarBasculas(core As __Core) As Boolean
        Try
            ' Once a scale has loaded, later calls do nothing. A failed load leaves _basculasCargadas
            ' False, so the next call tries again.
            If _basculasCargadas Then Return True
            _basculasCargadas = core.Utilidades.Basculas.CargarBasculaActual(CoBasculas, LTara, TPesoBrutoVisor, Nothing, Nothing, _TimerPeso, BPeso, LPesoRecibido, Nothing)
            Dim intervaloMs = core.ParametroConfiguracion("IntervaloVisor_ms").A_Integer
            ' The timer starts only when at least one scale exists and IntervaloVisor_ms is
            ' positive. A zero or non-numeric setting leaves periodic reading off, although a
            ' scale may still load.
            If (core.Utilidades.Basculas.NumeroBasculas > 0) And (intervaloMs > 0) Then
                _TimerPeso.Interval = intervaloMs
                _TimerPeso.Start()
            End If

            Return _basculasCargadas
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a fresh __Logistica from configuration defaults and the chosen record type, then
    ''' finishes through the other overload.
    ''' </summary>
    Public Function IniciarVisor(core_ As __Core,
                                 tipoRegistroDefecto_ As tiposRegistro,
                                 Optional destararUnidades As Boolean = False) As Boolean
        Try
            _tipoRegistroDefecto = tipoRegistroDefecto_
            ' Scales must be loaded before DimeTipoDeRegistroInicial, because that method reads
            ' the record type from the current scale. The second call made by the other overload
            ' then returns at once.
            Call Me.IniciarBasculas(core_)
            Dim tipoCaja_defecto As String
            tipoCaja_defecto = core_.ParametroConfiguracion("TipoCajaDefecto")
            Dim tipoPalet_defecto As String
            tipoPalet_defecto = core_.ParametroConfiguracion("TipoPaletDefecto")

            ' The ForzarDestararUnidades setting can only switch unit taring on; it never turns
            ' off a True passed by the caller.
            Dim bForzarDestararUnidades = core_.ParametroConfiguracion("ForzarDestararUnidades").A_Boolean
            If bForzarDestararUnidades = True Then destararUnidades = True

            Dim palets = 0
            Dim cajas = 0
            Dim piezas = 0

            ' Seeds one unit for the record type. CJ starts with 1 box; CR, CT and PL with 1
            ' pallet; PZ and BQ with 1 piece. Any other type, including __, starts with all counts
            ' at zero.
            Dim tipoRegistro = Me.DimeTipoDeRegistroInicial(core_)
            Select Case tipoRegistro
                Case tiposRegistro.CJ
                    cajas = 1
                Case tiposRegistro.CR
                    palets = 1
                Case tiposRegistro.CT
                    palets = 1
                Case tiposRegistro.PL
                    palets = 1
                Case tiposRegistro.PZ, tiposRegistro.BQ
                    piezas = 1
            End Select


            _Logistica = New __Logistica(core_, tipoRegistro,
                                         0,
                                         tipoPalet_defecto,
                                         palets,
                                         tipoCaja_defecto,
                                         cajas,
                                         0, 0, destararUnidades,
                                         piezas, 0, 0,
                                         "")

            Return Me.IniciarVisor(_Logistica)
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Picks the starting record type in order: the current scale's type, then
    ''' _tipoRegistroDefecto, then the user's touch-screen choice. Returns __ if an error occurs.
    ''' </summary>
    Private Function DimeTipoDeRegistroInicial(core_ As __Core) As tiposRegistro
        Try
            Dim tipoRegistro As tiposRegistro
            ' A missing core, a missing current scale or a scale with no name means no scale type
            ' is usable, so the stored default applies.
            If core_ Is Nothing OrElse core_.Utilidades.Basculas.BasculaActual Is Nothing OrElse core_.Utilidades.Basculas.BasculaActual.DatosBascula.NombreBascula Is Nothing Then
                tipoRegistro = Me._tipoRegistroDefecto
            Else
                tipoRegistro = core_.Utilidades.Basculas.BasculaActual.DatosBascula.TipoRegistro
            End If

            If tipoRegistro = tiposRegistro.__ Then tipoRegistro = Me._tipoRegistroDefecto
            ' Only when both the scale and the default give __ is the user asked. The choice is
            ' written into LTipoRegistro, and its text is mapped back to a record type.
            If tipoRegistro = tiposRegistro.__ Then
                Call core_.Empresa.Produccion.TiposRegistros.WinPantallaSeleccionarTactil(LTipoRegistro, , , "{CampoCodigo}")
                tipoRegistro = core_.Empresa.Produccion.TiposRegistros.DimeTipoRegistro(Me.LTipoRegistro.Text)

            End If

            Return tipoRegistro
        Catch ex As Exception
            MostrarError(ex)
            Return tiposRegistro.__
        End Try
    End Function

    ''' <summary>
    ''' Returns the gross weight, either entered by hand or read from the current scale with
    ''' retries. When omitirSiEsPesoManual is True, an already entered manual weight is not asked
    ''' for again.
    ''' </summary>
    Public Function LeerPeso(Optional omitirSiEsPesoManual As Boolean = False) As Decimal
        Try
            Dim ok_ As Boolean = False
            ' The box is cleared first, so a failed read does not leave an old weight on screen.
            Me.TPesoBrutoVisor.Text = ""

            Select Case Me._Logistica.TipoRegistro
                Case tiposRegistro.CR, tiposRegistro.CJ
                    ' For cart and box records, the box type must be settled before weighing. The
                    ' prompt reopens for as long as the button still shows the "{Preguntar}"
                    ' placeholder.
                    Do While BTipoCaja.Text = "{Preguntar}"
                        _Logistica.WinPantallaPreguntarTipoCaja()
                    Loop

            End Select
            If PesoManual Then
                If omitirSiEsPesoManual Then
                    'no hacemos nada: ya está leido
                Else
                    _Logistica.WinPantallaPreguntaPesoBruto()
                End If
                Return _Logistica.PesoBrutoVisor
            End If
            ' The retry count comes from the text box filled at startup. An empty or non-positive
            ' value still allows one attempt.
            Dim reintentos_ = Me.TReintentos.Text.A_Integer
            If reintentos_ <= 0 Then reintentos_ = 1

            Dim peso_ As Decimal
            ' For example, with 3 attempts and 300 ms, up to three reads are made with a 300 ms
            ' pause after each failed one. The loop stops once ok_ comes back True. If every
            ' attempt fails, the last value read is returned.
            For intento = 1 To reintentos_
                peso_ = Me._Logistica.Core.Utilidades.Basculas.BasculaActual.LeerPeso(Me.TPesoBrutoVisor, Me.LPesoRecibido, False, Me.LInfoCom, Nothing, ok_)
                If ok_ Then Exit For

                Dim milisegReintento_ = Me.TMilisegundosReintento.Text.A_Integer
                If milisegReintento_ > 0 Then Call SL.Sistema.Pausa(milisegReintento_)
            Next
            Return peso_
        Catch ex As Exception
            MostrarError(ex)
            ' For a Decimal result, Nothing comes back as 0.
            Return Nothing
        End Try
    End Function
    Private Sub ChSeleccionarBascula_CheckedChanged(sender As Object, e As EventArgs) Handles ChSeleccionarBascula.CheckedChanged
        Try
            ' The scale list can only be changed while the selection box is ticked.
            CoBasculas.Enabled = ChSeleccionarBascula.Checked
        Catch
        End Try
    End Sub

    Private Sub BTipoCaja_Click(sender As Object, e As EventArgs) Handles BTipoCaja.Click
        Try
            Me._Logistica.WinPantallaPreguntarTipoCaja()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub LLTipoCaja_Click(sender As Object, e As EventArgs) Handles LLTipoCaja.Click
        Try
            Me._Logistica.WinPantallaPreguntarTipoCaja()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


#End Region

#Region " numero palets"

    Private Sub CoNPalets_TextChanged(sender As Object, e As EventArgs) Handles CoNPalets.TextChanged
        Try
            ' TextChanged also fires while BorrarValores fills the combos, before any logistics
            ' object exists. The guard ignores those changes.
            If _Logistica Is Nothing Then Exit Sub
            _Logistica.NumeroPalets = CoNPalets.Text.A_Integer
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "tara palet"

    Private Sub LTaraPalet_TextChanged(sender As Object, e As EventArgs) Handles LTaraPalet.TextChanged
        Try
            If _Logistica Is Nothing Then Exit Sub
            ' The label text has the form "12.5 kg", so the unit suffix is removed before parsing
            ' the tare.
            _Logistica.TaraPalet = LTaraPalet.Text.Replace(" kg", "").A_Decimal()

            RellenaLogistica()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Showing or hiding the pallet panel calls RellenaLogistica again, so its contents match what
    ''' is visible.
    ''' </summary>
    Private Sub PanelTipoPalet_VisibleChanged(sender As Object, e As EventArgs) Handles PanelPalets.VisibleChanged
        Try
            RellenaLogistica()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region " numero cajas"


    Private Sub CoNCajas_TextChanged(sender As Object, e As EventArgs) Handles CoNCajas.TextChanged
        Try
            ' As with pallets, changes made before _Logistica is set are ignored.
            If _Logistica Is Nothing Then Exit Sub
            _Logistica.NumeroCajas = CoNCajas.Text.A_Integer
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "tara caja"
    Private Sub LTaraCaja_TextChanged(sender As Object, e As EventArgs) Handles LTaraCaja.TextChanged
        Try
            If _Logistica Is Nothing Then Exit Sub
            ' Same " kg" stripping as the pallet tare, and the same refresh afterwards.
            _Logistica.TaraCaja = LTaraCaja.Text.Replace(" kg", "").A_Decimal()

            RellenaLogistica()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub PanelTipoCaja_VisibleChanged(sender As Object, e As EventArgs) Handles PanelCajas.VisibleChanged
        Try
            RellenaLogistica()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region " numero de piezas"

    ''' <summary>
    ''' Programmatic changes are skipped while _RellenandoLogistica is set. Only a change typed or
    ''' picked while the combo has focus counts as user input. That input fixes the unit count
    ''' (ChFijarUds) and stores it.
    ''' </summary>
    Private Sub CoNPiezas_TextChanged(sender As Object, e As EventArgs) Handles CoNPiezas.TextChanged
        Try
            If _RellenandoLogistica Then Exit Sub
            If _Logistica IsNot Nothing Then
                If CoNPiezas.ContainsFocus Then
                    ChFijarUds.Checked = True
                    _Logistica.NumeroUnidadesDato = CoNPiezas.Text.A_Integer
                End If
                RellenaLogistica()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub PanelPiezas_TextChanged(sender As Object, e As EventArgs) Handles PanelPiezas.VisibleChanged
        Try
            RellenaLogistica()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "TIPOS"

    Private Sub BTipoCaja_TextChanged(sender As Object, e As EventArgs) Handles BTipoCaja.TextChanged
        Try
            If _Logistica Is Nothing Then Exit Sub
            _Logistica.TipoCaja = BTipoCaja.Text
            If _Logistica.TipoCaja = "{Preguntar}" Then
                ' The "{Preguntar}" placeholder is not a real box type, so no name is looked up
                ' and a "." is shown instead.
                LNombreCaja.Text = "."
            Else
                LNombreCaja.Text = _Logistica.Core.Empresa.ProduccionTiposCaja.DimeNombre(_Logistica.TipoCaja)
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" when there is no logistics object or the record has no pallets. This keeps
    ''' callers from reading a stale label.
    ''' </summary>
    Public ReadOnly Property NombreTipoPalet() As String
        Get
            If Me._Logistica Is Nothing Then Return ""
            If Not Me._Logistica.HayPalets Then Return ""

            Return Me.LNombrePalet.Text
        End Get
    End Property
    ''' <summary>
    ''' Same rule as NombreTipoPalet, applied to boxes.
    ''' </summary>
    Public ReadOnly Property NombreTipoCaja() As String
        Get
            If Me._Logistica Is Nothing Then Return ""
            If Not Me._Logistica.HayCajas Then Return ""
            Return Me.LNombreCaja.Text
        End Get
    End Property
    Private Sub BTipoPalet_TextChanged(sender As Object, e As EventArgs) Handles BTipoPalet.TextChanged
        Try
            If _Logistica Is Nothing Then Exit Sub
            _Logistica.TipoPalet = BTipoPalet.Text
            ' The pallet name is looked up each time the code changes, so the label follows the
            ' button.
            LNombrePalet.Text = _Logistica.Core.Empresa.ProduccionTiposPalet.DimeNombre(_Logistica.TipoPalet)


        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BTipoRegistro_Click(sender As Object, e As EventArgs) Handles BTipoRegistro.Click, LTipoRegistro.Click
        Try

            ' Only writes the chosen code into LTipoRegistro. LTipoRegistro_TextChanged then
            ' applies the change to the logistics object.
            _Logistica.Core.Empresa.Produccion.TiposRegistros.WinPantallaSeleccionarTactil(LTipoRegistro, , , "{CampoCodigo}")

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


#End Region

#Region "Colocar tipo de registro"


    ''' <summary>
    ''' Matches the panels and captions to the current record type. With no logistics object, all
    ''' three panels are hidden and the result is False.
    ''' </summary>
    Private Function ColocaNombreTipoRegistro() As Boolean
        If _Logistica Is Nothing Then
            Me.PanelPalets.Visible = False
            Me.PanelCajas.Visible = False
            Me.PanelPiezas.Visible = False
            Return False
        End If
        Me.PanelPalets.Visible = _Logistica.HayPalets
        Me.PanelCajas.Visible = _Logistica.HayCajas
        Me.PanelPiezas.Visible = True

        ' The code is the enum name, for example "PL" or "CR". An unset type gives "__", which
        ' still goes through the name lookup.
        Dim codigo_ = _Logistica.TipoRegistro.ToString()

        Dim nombre_ As String
        If codigo_ = "" Then
            nombre_ = ""
        Else
            nombre_ = _Logistica.Core.Empresa.Produccion.TiposRegistros.DimeNombre(codigo_)
        End If

        ' Captions change only when the type has a name. Otherwise the button is blanked and the
        ' earlier captions stay.
        If nombre_ <> "" Then
            Select Case codigo_
                Case "PL"         'paletgen
                    LLTipoPalet.Text = "Tipo PALET"
                    LLNPalets.Text = "Nº PALETS"
                    LLUnidadesCaja.Visible = True
                    LUnidadesCaja.Visible = True
                    ChFijarUds.Visible = True
                Case "CJ"
                    LLUnidadesCaja.Visible = True
                    LUnidadesCaja.Visible = True
                    ChFijarUds.Visible = True

                ' Carts and hanging goods reuse the pallet panel under other captions. They have
                ' no units per box, so those controls are hidden.
                Case "CR"         'CARROGEN
                    LLTipoPalet.Text = "Carro/box"
                    LLNPalets.Text = "Nº carros/box"
                    LLUnidadesCaja.Visible = False
                    LUnidadesCaja.Visible = False
                    ChFijarUds.Visible = False

                Case "CT"         'Colgantes
                    LLTipoPalet.Text = "Tipo GANCHO"
                    LLNPalets.Text = "Nº ganchos"
                    LLUnidadesCaja.Visible = False
                    LUnidadesCaja.Visible = False
                    ChFijarUds.Visible = False

                Case "PZ", "BQ"
                    LLUnidadesCaja.Visible = False
                    LUnidadesCaja.Visible = False
                    ChFijarUds.Visible = False
                ' A named type not listed above is weighed per unit. Unit taring is switched on
                ' and the unit count is set to 1.
                Case Else
                    _Logistica.DestararUnidades = True
                    _Logistica.NumeroUnidadesDato = 1
            End Select
            BTipoRegistro.Text = nombre_
        Else
            BTipoRegistro.Text = ""
        End If

        Me.RellenaLogistica()
        Return True
    End Function
#End Region

#Region "tara palet"

    Private Sub LTaraPalet_Click(sender As Object, e As EventArgs) Handles LTaraPalet.Click
        Try
            ' The current tare is offered for editing; both "kg" and " kg" forms give a bare
            ' number.
            Dim resultado = LTaraPalet.Text.Replace("kg", "").Trim()
            If SW.Util.StrInputBox("Tara de palets", resultado, True, False, , False, False, True) Then
                _Logistica.TaraPalet = resultado.A_Decimal
                RellenaLogistica()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "numero cajas"

    ''' <summary>
    ''' Opens the box-count prompt through the public method, so the weight is refreshed first.
    ''' </summary>
    Private Sub BNCajas_Click(sender As Object, e As EventArgs) Handles BNCajas.Click
        Me.WinPantallaPreguntaNumeroCajas()
    End Sub
    Public Function WinPantallaPreguntaNumeroCajas() As Boolean
        Try
            If Me._Logistica Is Nothing Then
                DarMensaje("Logistica no definida")
                Return False
            End If
            ' Refreshes the weight before the prompt. Passing True keeps an already entered manual
            ' weight from being asked for again.
            Me.LeerPeso(True)
            Return Me._Logistica.WinPantallaPreguntaNumeroCajas()
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

#End Region

#Region "tara caja"

    Private Sub LTaraCaja_Click(sender As Object, e As EventArgs) Handles LTaraCaja.Click
        Try
            Dim resultado = LTaraCaja.Text.Replace("kg", "").Trim()
            If SW.Util.StrInputBox("Tara de la caja", resultado, True, , , , , True) Then
                ' A hand-typed tare no longer matches a catalogue box type, so the box type is
                ' cleared before the tare is stored.
                _Logistica.TipoCaja = ""
                _Logistica.TaraCaja = resultado.A_Decimal
                RellenaLogistica()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "numero PALET"
    Private Sub BNPalets_Click(sender As Object, e As EventArgs) Handles BNPalets.Click
        Try
            Dim resultado = ""
            ' The prompt starts empty, and its title is the current caption, such as pallets,
            ' carts/box or hooks. The count changes only when the prompt is accepted.
            If StrInputBox(LLNPalets.Text, resultado, True, , , , , True) Then
                _Logistica.NumeroPalets = resultado.A_Integer
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same order as the box-count prompt: read the weight first, then ask for the pallet count.
    ''' </summary>
    Public Function WinPantallaPreguntarNumeroPalets() As Boolean
        Try
            If Me._Logistica Is Nothing Then
                DarMensaje("Logistica no definida")
                Return False
            End If
            Me.LeerPeso(True)
            Return Me._Logistica.WinPantallaPreguntaNumeroPalets()
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
#End Region

#Region "numero piezas"
    Private Sub LTaraPieza_Click(sender As Object, e As EventArgs) Handles LTaraPieza.Click, LLTaraPieza.Click
        Try
            ' Unit tare is stored in kilograms but edited in grams. For example, 0.025 kg shows as
            ' 25, and entering 40 stores 0.04.
            Dim resultado_g = (_Logistica.TaraUnidad * 1000).ToString()
            If SW.Util.StrInputBox("Tara de cada pieza (Gramos)", resultado_g, True, , , , , True) Then
                _Logistica.TaraUnidad = (resultado_g.A_Decimal / 1000)
                RellenaLogistica()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "TIPO PALET"
    ''' <summary>
    ''' Opens the pallet catalogue, filtered by what the record type can carry: pallets, carts or
    ''' boxes, or hooks.
    ''' </summary>
    Private Sub BTipoPalet_Click(sender As Object, e As EventArgs) Handles BTipoPalet.Click, LLTipoPalet.Click
        Try
            Dim f As String
            Select Case Me._Logistica.TipoRegistro
                Case tiposRegistro.PL
                    f = "Palet=1"
                Case tiposRegistro.CR
                    f = "(Carro=1 OR Box=1)"
                Case tiposRegistro.CT
                    f = "Gancho=1"
                ' Other record types get a message naming the type and an empty filter, so the
                ' whole catalogue is offered.
                Case Else
                    DarMensaje("Tipo reg." + _Logistica.TipoRegistro.ToString)
                    f = ""
            End Select
            _Logistica.Core.Empresa.ProduccionTiposPalet.WinPantallaSeleccionarTactil(BTipoPalet, f, , "{CampoCodigo}")
        Catch ex As Exception
            ' Errors here show the full exception text through DarMensaje instead of MostrarError.
            DarMensaje(ex.ToString())
        End Try
    End Sub

#End Region

#Region "UNIDADES POR CAJA"

    Private Sub LUnidadesCaja_TextChanged(sender As Object, e As EventArgs) Handles LUnidadesCaja.TextChanged
        Try
            If _Logistica Is Nothing Then Exit Sub

            ' A non-numeric label text is passed on through A_Integer like any other value.
            _Logistica.UnidadesCaja = LUnidadesCaja.Text.A_Integer
            RellenaLogistica()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    Private Sub LUnidadesCaja_Click(sender As Object, e As EventArgs) Handles LUnidadesCaja.Click
        Try
            Dim resultado As String = LUnidadesCaja.Text
            ' Typing units per box unticks ChFijarUds, so the hand-set count per box is not held
            ' against this edit.
            If StrInputBox("Piezas/Caja", resultado, True, , , , , True) Then
                _Logistica.UnidadesCaja = resultado.A_Integer
                ChFijarUds.Checked = False
                RellenaLogistica()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "TIMER"
    ''' <summary>
    ''' Changes the periodic weight reading interval, in milliseconds.
    ''' </summary>
    Private Sub BTimer_Click(sender As Object, e As EventArgs) Handles BTimer.Click
        'Pondremos el time
        Try
            ' The timer is stopped before the prompt. It restarts only when a positive interval is
            ' accepted, so cancelling or entering 0 leaves reading off.
            _TimerPeso.Stop()
            Dim resultado As String = _TimerPeso.Interval.ToString()
            If StrInputBox("Recoger el peso cada X milisegundos. X=", resultado, True, , , , , True) Then
                Dim intervaloMs = Math.Max(resultado.A_Integer, 0)
                If intervaloMs > 0 Then
                    _TimerPeso.Interval = intervaloMs
                    _TimerPeso.Start()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Applies a record-type code written into LTipoRegistro, for example by the touch selector.
    ''' Errors are swallowed here without a message.
    ''' </summary>
    Private Sub LTipoRegistro_TextChanged(sender As Object, e As EventArgs) Handles LTipoRegistro.TextChanged
        Try
            Dim tipoRegistro_s = LTipoRegistro.Text
            If _Logistica IsNot Nothing Then
                ' Work is done only when the code differs from the current type. Rewriting the
                ' same code does not reset the panels or the unit settings.
                If _Logistica.TipoRegistro.ToString() <> tipoRegistro_s Then
                    _Logistica.TipoRegistro = _Logistica.Core.Empresa.Produccion.TiposRegistros.DimeTipoRegistro(tipoRegistro_s)
                    ColocaNombreTipoRegistro()
                    RellenaLogistica()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class

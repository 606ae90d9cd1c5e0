' A dialog that gathers the fields of one new tariff line and saves it through Tarifas.NuevaLinea.
' The constructor takes the tariff and contract, and the caller may set the public z_ fields
' before showing the form; Load copies all of them into the controls and shows or hides optional
' inputs from configuration parameters. Accepting (toolbar or F3) validates in order and closes
' with DialogResult.OK only when the insert returns a positive value, while cancelling (toolbar or
' Escape) closes with Cancel. The tariff and article name labels are filled by TextChanged lookups
' and also serve as validation flags.
Imports System.Windows.Forms
Imports SW.Util
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Public Class FTarifasNuevaLinea
    Private _tarifa As String
    Private _contrato As String

    ''' <summary>
    ''' Load reads these fields, so they must be set before the form is shown; z_Divisa is also
    ''' appended to the price label and passed to the insert, and z_EsOferta is written back from
    ''' the checkbox on accept.
    ''' </summary>
    Public z_Articulo As String,
           z_FechaAlta As String,
           z_Divisa As String,
           z_EsOferta As Boolean
    ''' <summary>
    ''' Tariff and contract are only kept here; they reach their text boxes in Load.
    ''' </summary>
    Sub New(tarifa_ As String, contrato_ As String)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        _tarifa = tarifa_
        _contrato = contrato_
    End Sub


    Private _Eventos As New SW.Form.[__Eventos]

    ''' <summary>
    ''' F3 and Escape run the same routines as the toolbar buttons; any exception in this handler is
    ''' swallowed with no message.
    ''' </summary>
    Private Sub FTarifasNuevaLinea_KeyDown(sender As Object,
                                     e As KeyEventArgs) _
    Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
                Case Keys.Escape : PulsarCancelar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FTarifasNuevaLinea_Load(sender As Object,
                                  e As EventArgs) _
    Handles MyBase.Load
        Try
            _Eventos.KeyDown_TabConEnter(Me)

            ' Each of these boxes gets the shared F12 selection events, and the article box also
            ' gets its context menu.
            SW.Form.[__Eventos].ColocarEventosSeleccionarF12(TTarifa)
            SW.Form.[__Eventos].ColocarEventosSeleccionarF12(TArticulo)
            StrTrazabilidad.StrT.Datos.Articulos.menuContextual(TArticulo)
            SW.Form.[__Eventos].ColocarEventosSeleccionarF12(TPesoMayorA)
            SW.Form.[__Eventos].ColocarEventosSeleccionarF12(TUdsMayorA)
            SW.Form.[__Eventos].ColocarEventosSeleccionarF12(TPrecio)
            SW.Form.[__Eventos].ColocarEventosSeleccionarF12(TMarca)

            TTarifa.Text = _tarifa
            TContrato.Text = _contrato
            ' Any value IsDate rejects, including an empty or unset field, falls back to the
            ' current date from _ST.Core.Fecha in short date format.
            If IsDate(z_FechaAlta) Then
                TFechaAlta.Text = z_FechaAlta
            Else
                TFechaAlta.Text = Format(_ST.Core.Fecha, "d")
            End If
            ' The blank entry comes first and is selected, so the state is empty unless the user
            ' picks F or C; the combo text is what goes to the insert.
            CoEstado.Items.Add("")
            CoEstado.Items.Add("F")
            CoEstado.Items.Add("C")
            CoEstado.SelectedIndex = 0

            ' For example, a z_Divisa of "EUR" appends "(EUR)" to the existing price label; an
            ' empty currency leaves it unchanged.
            If z_Divisa <> "" Then LPrecio.Text &= "(" & z_Divisa & ")"

            LInfo.Text = ""

            ' Parámetros de visualizacion
            Dim VerEstados = _ST.Core.ParametroConfiguracion("TarifaConEstados").A_Integer <> 0
            Dim VerMarca = _ST.Core.ParametroConfiguracion("TarifaConMarca").A_Integer <> 0
            Dim VerEscalaPeso = _ST.Core.ParametroConfiguracion("EscalaPreciosPorPeso").A_Integer <> 0
            Dim VerEscalaUds = _ST.Core.ParametroConfiguracion("EscalaPreciosPorUds").A_Integer <> 0

            LEstado.Visible = VerEstados
            CoEstado.Visible = VerEstados

            LMarca.Visible = VerMarca
            TMarca.Visible = VerMarca
            BMarca.Visible = VerMarca

            LPeso.Visible = VerEscalaPeso
            TPesoMayorA.Visible = VerEscalaPeso
            BPesoMayorA.Visible = VerEscalaPeso

            LUds.Visible = VerEscalaUds
            TUdsMayorA.Visible = VerEscalaUds
            BUdsMayorA.Visible = VerEscalaUds


            ' Setting TArticulo.Text raises TextChanged, which fills LArticulo with the article
            ' name.
            ChOferta.Checked = z_EsOferta
            TArticulo.Text = z_Articulo


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BTarifa_Click(sender As Object,
                         e As EventArgs) _
    Handles BTarifa.Click
        StrTrazabilidad.StrT.Datos.Tarifas.Seleccionar(TTarifa, False, "", "Seleccione tarifa", "")
    End Sub

    Private Sub TTarifa_TextChanged(sender As Object,
                    e As EventArgs) _
Handles TTarifa.TextChanged
        ' PulsarAceptar treats an empty name here as an invalid tariff, so this lookup is also the
        ' tariff validation.
        LTarifa.Text = _ST.Core.Empresa.Tarifas.DimeNombreTarifa(TTarifa.Text)
    End Sub

    Private Sub BArticulo_Click(sender As Object,
                         e As EventArgs) _
    Handles BArticulo.Click

        StrTrazabilidad.StrT.Datos.Articulos.Seleccionar(TArticulo, False, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub TArticulo_TextChanged(sender As Object,
                                      e As EventArgs) _
Handles TArticulo.TextChanged
        ' An empty name here makes PulsarAceptar reject the article.
        LArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(TArticulo.Text)
    End Sub

    Private Sub BPesoMayorA_Click(sender As Object,
                         e As EventArgs) _
             Handles BPesoMayorA.Click
        Dim valor = ""
        ' The box changes only when StrInputBox returns True, so a cancelled prompt keeps the
        ' previous value.
        If StrInputBox("Peso hasta:", valor, True, False, "", False, False, True, False) Then TPesoMayorA.Text = valor
    End Sub

    Private Sub BUdsMayorA_Click(sender As Object,
                         e As EventArgs) _
             Handles BUdsMayorA.Click
        Dim valor = ""
        If StrInputBox("Uds hasta:", valor, True, False, "", False, False, True, False) Then TUdsMayorA.Text = valor
    End Sub

    ''' <summary>
    ''' DialogResult is set before Close so the caller sees Cancel; on an exception no value is
    ''' returned.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            DialogResult = DialogResult.Cancel
            Close()
            Return True
        Catch ex As Exception

            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Cancelar_Click(sender As Object,
                                   e As EventArgs) _
    Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try

            ' The checks run in order and the first failure is shown in LInfo; Exit Function
            ' leaves the form open with nothing saved.
            If LTarifa.Text = "" Then
                LInfo.Text = "Tarifa incorrecta"
                Exit Function
            End If
            If LArticulo.Text = "" Then
                LInfo.Text = "Artículo incorrecto"
                Exit Function
            End If
            If Not IsDate(TFechaAlta.Text) Then
                LInfo.Text = "Fecha de alta incorrecta"
                Exit Function
            End If
            ' An end date is required only for offers; otherwise TFechaBaja is passed as typed,
            ' possibly empty.
            If ChOferta.Checked AndAlso Not IsDate(TFechaBaja.Text) Then
                LInfo.Text = "Fecha de baja incorrecta (obligatoria en ofertas)"
                Exit Function
            End If

            ' This is written before the insert, so the field matches the checkbox even when the
            ' insert fails.
            z_EsOferta = ChOferta.Checked

            ' Numeric boxes go through A_Double, and fixed zeros and an empty string fill the
            ' remaining positional arguments. Only a result above zero closes the form with OK;
            ' otherwise it stays open.
            If StrTrazabilidad.StrT.Datos.Tarifas.NuevaLinea(TTarifa.Text,
                                                             TArticulo.Text,
                                                             TPrecio.Text.A_Double,
                                                             z_Divisa,
                                                             TFechaAlta.Text,
                                                             CoEstado.Text,
                                                             TMarca.Text,
                                                             TPesoMayorA.Text.A_Double,
                                                             TUdsMayorA.Text.A_Double,
                                                             ChOferta.Checked,
                                                             0,
                                                             "",
                                                             TContrato.Text,
                                                             TObservacion.Text,
                                                             TFechaBaja.Text,
                                                             0,
                                                             0
                                                             ) > 0 Then
                DialogResult = DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_Aceptar_Click(sender As Object,
                                        e As EventArgs) _
            Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub BPrecio_Click(sender As Object,
                         e As EventArgs) _
    Handles BPrecio.Click
        Dim valor = ""
        If StrInputBox("Precio:", valor, True, False, "", False, False, True, False) Then TPrecio.Text = valor
    End Sub

    Private Sub BFechaAlta_Click(sender As Object,
                         e As EventArgs) _
    Handles BFechaAlta.Click
        MostrarCalendario(TFechaAlta, "")
    End Sub

    Private Sub BFechaBaja_Click(sender As Object,
                       e As EventArgs) _
  Handles BFechaBaja.Click
        MostrarCalendario(TFechaBaja, "")
    End Sub


    Private Sub TPrecio_KeyPress(sender As Object,
                                 e As KeyPressEventArgs) _
    Handles TPrecio.KeyPress, TUdsMayorA.KeyPress, TPesoMayorA.KeyPress
        ' One handler serves the price and both threshold boxes, so all three get the same key
        ' correction.
        SW.Form.[__Eventos].KeyPress_CorrigeComa(e)
    End Sub

    Private Sub BMarca_Click(sender As Object, e As EventArgs) Handles BMarca.Click
        ' The selected brand code is written into TMarca.
        _ST.Core.Empresa.Marcas.WinPantallaSeleccionar(TMarca, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
End Class
End Namespace

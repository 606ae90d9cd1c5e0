' A dialog for editing lot-selection filters: lot, second lot, origin country, operator, series,
' brand and client. The caller fills the public z_ fields before showing it. Load copies them into
' the text boxes, and Accept copies them back and closes with OK, while Cancel leaves them
' untouched. LCliente acts as the client-validity flag: any edit to TCliente clears it, and a
' successful name lookup on Leave fills it. Function keys mirror the buttons.
Imports NorsaNia
Imports StrExtensiones

Public Class FrmSeleccionarLote
    Private _core As __Core
    ''' <summary>
    ''' Filled from TLote in Accept through the A_Integer extension.
    ''' </summary>
    Public z_Lote As Long
    Public z_Lote2 As String
    Public z_PaisOrigen As String
    Public z_Operario As String
    Public z_Serie As String
    Public z_Cliente As String
    Public z_VerOrigen As Boolean
    Public z_VerOperario As Boolean
    Public z_Marca As String
    Private _Eventos As New SW.Form.__Eventos


    Public Sub New(ByVal core_ As __Core)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_

    End Sub

    ''' <summary>
    ''' F3 runs the client lookup before accepting so a code typed without leaving the box still
    ''' passes validation. F8 and F9 only act when their group is shown, matching the visibility set
    ''' in Load. Any exception here is swallowed.
    ''' </summary>
    Private Sub FrmSeleccionarLote_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    If TCliente.Text <> "" Then TCliente_Leave(Nothing, Nothing)
                    BAceptar_Click(Nothing, Nothing)
                Case Keys.Escape : BCancelar_Click(Nothing, Nothing)
                Case Keys.F5 : BLote_Click(Nothing, Nothing)
                Case Keys.F6 : BLote2_Click(Nothing, Nothing)
                Case Keys.F7 : BSerie_Click(Nothing, Nothing)
                Case Keys.F8 : If GrSalida.Visible Then BOrigen_Click(Nothing, Nothing)
                Case Keys.F9 : If GrEntrada.Visible Then BOperario_Click(Nothing, Nothing)
                Case Keys.F10 : BCliente_Click(Nothing, Nothing)
                Case Keys.F4 :

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmSeleccionarLote_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
            LCliente.Text = ""
            ' Setting each text box here happens before the user interacts, so these are the
            ' initial values the caller supplied.
            TLote.Text = z_Lote.ToString
            TLote2.Text = z_Lote2
            TOrigen.Text = z_PaisOrigen
            TSerie.Text = z_Serie
            TMarca.Text = z_Marca
            TCliente.Text = z_Cliente
            ' Assigning TCliente.Text fires TextChanged, which clears LCliente, so the lookup must
            ' run after that assignment to show the name and mark the client valid.
            If TCliente.Text <> "" Then TCliente_Leave(Nothing, Nothing)
            ' A blank operator is replaced by the configured default, and the field itself is
            ' overwritten, so the caller sees the default even if the dialog is cancelled.
            If z_Operario = "" Then z_Operario = _core.ParametroConfiguracion("ET_OperarioDefecto")
            TOperario.Text = z_Operario
            GrEntrada.Visible = z_VerOperario
            GrSalida.Visible = z_VerOrigen
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BLote_Click(sender As Object, e As EventArgs) Handles BLote.Click, LLote.Click
        Try
            Dim myLote As String

            myLote = TLote.Text
            ' The box is pre-filled with the current text, and TLote only changes when the input
            ' box returns True.
            If SW.Util.StrInputBox("Lote:", myLote, True, False, "", False, False, True, False) Then
                TLote.Text = myLote
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BLote2_Click(sender As Object, e As EventArgs) Handles BLote2.Click, LLote2.Click
        Try
            Dim myLote2 As String

            myLote2 = TLote2.Text
            If SW.Util.StrInputBox("Lote2:", myLote2, False, False, "", False, False, True, False) Then
                TLote2.Text = myLote2
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BOrigen_Click(sender As Object, e As EventArgs) Handles BOrigen.Click, LOrigen.Click
        Dim pais As String = _core.Empresa.Paises.Seleccionar("PAIS_ORIGEN", False, True)
        ' An empty result means nothing was chosen, so the current origin is kept.
        If pais <> "" Then TOrigen.Text = pais
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            z_Lote = TLote.Text.A_Integer
            z_Lote2 = TLote2.Text
            z_PaisOrigen = TOrigen.Text
            z_Operario = TOperario.Text
            z_Serie = TSerie.Text
            z_Marca = TMarca.Text

            ' LCliente is non-empty only if the last lookup after the last edit returned a name.
            ' Otherwise z_Cliente keeps its previous value. The warning is shown, but the dialog
            ' still closes with OK.
            If LCliente.Text <> "" Then
                z_Cliente = TCliente.Text
            Else
                If TCliente.Text <> "" Then MsgBox("CLIENTE INCORRECTO")

            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BOperario_Click(sender As Object, e As EventArgs) Handles BOperario.Click, LOperario.Click
        Try
            Dim codOperario As String = _core.Empresa.Personal.WinPantallaSeleccionarOperario(Nothing, False)
            If codOperario <> "" Then
                TOperario.Text = codOperario
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BSerie_Click(sender As Object, e As EventArgs) Handles BSerie.Click
        _core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionarTactil(TSerie, "", "", "{CampoCodigo}", "", "")
    End Sub

    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        ' The selector writes the chosen code into TCliente. The lookup then runs at once so
        ' LCliente reflects that code without waiting for focus to leave the box.
        _core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "COD_TIPO_DEFECTO IS NOT NULL", "A", Nothing)
        TCliente_Leave(Nothing, Nothing)
    End Sub


    Private Sub TCliente_Leave(sender As Object, e As EventArgs) Handles TCliente.Leave
        Try
            ' If the lookup throws, the error is ignored and LCliente stays as TextChanged left
            ' it, empty, so Accept treats the client as invalid.
            LCliente.Text = _core.Empresa.Terceros.DimeNombre(TCliente.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TCliente_TextChanged(sender As Object, e As EventArgs) Handles TCliente.TextChanged
        ' Any change invalidates the client until the next lookup, which keeps Accept from storing
        ' a code whose name was never resolved.
        LCliente.Text = ""
    End Sub

    Private Sub BMarca_Click(sender As Object, e As EventArgs) Handles BMarca.Click
        _core.Empresa.Marcas.WinPantallaSeleccionar(TMarca, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
End Class

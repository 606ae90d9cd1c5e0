' Collects an optional tariff and an optional calculation date, then asks the core's tariff price
' component to recalculate prices with them. Each radio group's first option means no specific
' value, and any other option shows a panel for entering one. IdTarifa and FechaCalculo turn these
' choices into values: 0 or Date.MinValue for the first option, and -1 or Date.MaxValue for
' invalid input. Aceptar rejects the invalid values, locks the inputs, runs the recalculation and
' closes with OK.
Imports DevExpress.XtraEditors
Imports DorraLor
Imports SW

Public Class FrmMatVCalcularPrecios

    ''' <summary>
    ''' Set only by the constructor; both Load and Aceptar read it.
    ''' </summary>
    Private _core As __Core

    'Variables/Atributos
    Private _nPreciosActualizados As Integer

    '----------------------------------------------------------
    Public ReadOnly Property NPreciosActualizados As Integer
        Get
            Return _nPreciosActualizados
        End Get
    End Property

    '----------------------------------------------------------
    Public ReadOnly Property IdTarifa As Integer
        Get
            ' The first option returns 0 without reading the tariff selector.
            If RaTarifa.SelectedIndex = 0 Then Return 0

            Dim nIdTarifa = SL_Tarifa.ValorId
            ' With the second option and no usable tariff picked, ValorId is 0 or less, so -1 is
            ' returned and Aceptar shows "Indique tarifa".
            If nIdTarifa <= 0 Then
                Return -1
            Else
                Return nIdTarifa
            End If
        End Get
    End Property

    '----------------------------------------------------------
    Public ReadOnly Property FechaCalculo As Date
        Get
            ' Date.MinValue marks the first option, while Date.MaxValue marks unparseable text
            ' such as "abc", which Aceptar rejects with "Fecha incorrecta".
            If RaFecha.SelectedIndex = 0 Then Return Date.MinValue

            If IsDate(TFecha.Text) Then
                Return CDate(TFecha.Text)
            Else
                Return Date.MaxValue
            End If

        End Get
    End Property

    '----------------------------------------------------------
    Public Sub New(core_ As __Core)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_

    End Sub

    '----------------------------------------------------------
    Private Sub FrmMatVCalcularPrecios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            _core.Empresa.MatV.Tarifas.WinRellenaCombo(SL_Tarifa, "{OmitirAnulados}", "{CampoNombre}", False, "", "", False)
            ' Gives the date field a valid default, so choosing the date option without typing
            ' still passes validation.
            TFecha.Text = Now().ToShortDateString()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    '----------------------------------------------------------
    Private Sub RaTarifa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RaTarifa.SelectedIndexChanged

        Try

            ' Any exception here is swallowed silently.
            GrTarifa.Visible = (RaTarifa.SelectedIndex <> 0)

        Catch ex As Exception
        End Try

    End Sub

    '----------------------------------------------------------
    Private Sub RaFecha_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RaFecha.SelectedIndexChanged
        GrFecha.Visible = (RaFecha.SelectedIndex <> 0)
    End Sub

    '----------------------------------------------------------
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Aceptar()
    End Sub

    '----------------------------------------------------------
    Private Function Aceptar() As Boolean

        Try

            If IdTarifa < 0 Then
                Util.DarMensaje("Indique tarifa")
                Return False
            End If

            If FechaCalculo = Date.MaxValue Then
                Util.DarMensaje("Fecha incorrecta")
                Return False
            End If

            ' The inputs are disabled and repainted before the blocking recalculation, so they
            ' can't be changed while it runs.
            BAceptar.Enabled = False
            RaFecha.Enabled = False
            RaTarifa.Enabled = False
            GrFecha.Enabled = False
            GrTarifa.Enabled = False
            Refresh()

            _core.Empresa.MatV.Tarifas.Precios.RecalcularPreciosConParametros(FechaCalculo, IdTarifa, _nPreciosActualizados, PBC)

            ' Setting DialogResult closes a modally shown form, letting the caller read
            ' NPreciosActualizados.
            Me.DialogResult = DialogResult.OK
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            ' Re-enabling the inputs after a failure lets the user correct them and try again.
            BAceptar.Enabled = True
            RaFecha.Enabled = True
            RaTarifa.Enabled = True
            GrFecha.Enabled = True
            GrTarifa.Enabled = True
            Return False
        End Try

    End Function

    '----------------------------------------------------------
    Private Function Cancelar() As Boolean

        Try

            ' DialogResult is set before Close, so the caller sees Cancel.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    '----------------------------------------------------------
    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Cancelar()
    End Sub

    '----------------------------------------------------------
    Private Sub FrmMatVCalcularPrecios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            Select Case e.KeyCode

                Case Keys.F3
                    ' F3 runs the same validation and recalculation as the Accept button, and
                    ' errors inside Aceptar are already shown there.
                    Aceptar()

            End Select
        Catch ex As Exception
        End Try

    End Sub

End Class

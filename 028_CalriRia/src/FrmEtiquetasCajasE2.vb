''' <summary>
''' Prints the labels of E2 crates: the label of type CajaE2 chosen (its default first), as many
''' times as asked.
''' </summary>
Public Class FrmEtiquetasCajasE2
    ''' <summary>
    ''' Set once by the constructor; every label call below goes through it.
    ''' </summary>
    Private _core As __Core
    ''' <summary>
    ''' _codEtiqueta and _formato are set together, and only when a label selection succeeds. While
    ''' _formato is empty, printing is refused.
    ''' </summary>
    Private _codEtiqueta As String = ""
    Private _formato As String = ""

    Public Sub New(core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub

    Private Sub FrmEtiquetasCajasE2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CancelButton = BCerrar
            LInfo.Text = ""
            ' An empty code means no default label exists for CajaE2, and the user must then
            ' choose one with BEtiqueta.
            Dim cod As String = _core.Utilidades.Etiquetado.EtiquetaPorDefecto(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.CajaE2)
            If cod <> "" Then ElegirEtiqueta(cod)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function ElegirEtiqueta(cod As String) As Boolean
        Dim formato As String = ""
        ' A failed or cancelled selection returns before the fields are assigned, so the previous
        ' choice stays in place.
        If Not _core.Utilidades.Etiquetado.SeleccionaEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.CajaE2, cod, formato) Then Return False
        _codEtiqueta = cod
        _formato = formato
        BEtiqueta.Text = cod
        Return True
    End Function

    Private Sub BEtiqueta_Click(sender As Object, e As EventArgs) Handles BEtiqueta.Click
        Try
            ' Passing an empty code opens the selection with nothing preset.
            ElegirEtiqueta("")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        Try
            If _formato = "" Then
                MsgBox("Seleccione la etiqueta")
                Exit Sub
            End If
            ' CInt rounds the NumericUpDown's Decimal value to the nearest whole number, with
            ' halves going to even.
            Dim n As Integer = CInt(NNumero.Value)
            If _core.Utilidades.Etiquetado.ImprimeEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.CajaE2, _formato, n) Then
                ' The label's last use is recorded only when printing succeeded.
                _core.Empresa.Etiquetas.RegistrarUltimoUsoEtiqueta(_codEtiqueta)
                LInfo.Text = n & " etiquetas enviadas"
            Else
                LInfo.Text = "Error al imprimir"
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrmEtiquetasCajasE2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 takes the same path as the Print button, including its checks.
        If e.KeyCode = Keys.F3 Then BImprimir_Click(BImprimir, EventArgs.Empty)
    End Sub
End Class

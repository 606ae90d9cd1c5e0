''' <summary>
''' The row of a form definition (FORM_Formularios): code, name, type, action, condition, order
''' and remarks. With z_Form it edits that form; without, Aceptar creates a new one and leaves it
''' in z_Form.
''' </summary>
Public Class FFormulario

    Public z_DB As SW.__DB
    Public z_Form As StrForm

    Private Const Campos As String = "Codigo,Nombre,Tipo,Accion,Condicion,Orden,Observacion"

    Private Sub FFormulario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CoTipo.Items.AddRange([Enum].GetNames(GetType(StrForm.Tipos)))
            CoTipo.SelectedIndex = 0
            If z_Form Is Nothing Then
                Me.Text = "Nuevo formulario"
            Else
                Dim Valores() As Object = z_Form.DimeValorCampos(Campos)
                TCodigo.Text = Valores(0).ToString
                TNombre.Text = Valores(1).ToString
                CoTipo.SelectedItem = StrForm.DimeTipo(Valores(2).ToString).ToString
                TAccion.Text = Valores(3).ToString
                TCondicion.Text = Valores(4).ToString
                TOrden.Text = Valores(5).ToString
                TObservacion.Text = Valores(6).ToString
                Me.Text = "Formulario " & TCodigo.Text
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            If TCodigo.Text.Trim = "" Then
                MsgBox("Indique el código del formulario")
                Exit Sub
            End If
            Dim Orden As Integer = SL.__DB.__A_Integer(TOrden.Text)
            If z_Form Is Nothing Then
                Dim Nuevo As New StrForm(z_DB, TCodigo.Text.Trim, TNombre.Text, CoTipo.Text, TAccion.Text, TCondicion.Text, Orden, TObservacion.Text)
                ' The constructor leaves Controles empty when the row could not be inserted.
                If Nuevo.Controles Is Nothing Then Exit Sub
                z_Form = Nuevo
            Else
                Dim Valores() As Object = {TCodigo.Text.Trim, TNombre.Text, CoTipo.Text, TAccion.Text, TCondicion.Text, Orden, TObservacion.Text}
                If Not z_Form.Actualizar(Campos.Split(","c), Valores) Then Exit Sub
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class

''' <summary>
''' Picks a property (or, with z_MostrarEventos, an event) of the control type z_Tipo: the public
''' writable properties, or the events it can join, of the class that StrForm builds for that type. The
''' filter box narrows the list; the name chosen is left in z_Propiedad.
''' </summary>
Public Class FListaPropiedades

    Public z_Tipo As String
    Public z_MostrarEventos As Boolean
    Public z_Propiedad As String = ""

    Private _Nombres As New List(Of String)

    Private Sub FListaPropiedades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Ctl As Object = StrForm.CrearToolStripItem(z_Tipo)
            If Ctl Is Nothing Then Ctl = StrForm.CrearControl(z_Tipo)
            If Ctl Is Nothing Then Throw New Exception("Tipo de control incorrecto: " & z_Tipo)
            If z_MostrarEventos Then
                Me.Text = "Eventos de " & z_Tipo
                ' Only the events that StrForm has a Control_<event> handler for can be joined.
                Dim Manejadores = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                _Nombres = Ctl.GetType.GetEvents.Select(Function(E1) E1.Name).Distinct.Where(Function(N) GetType(StrForm).GetMethod("Control_" & N, Manejadores) IsNot Nothing).ToList
            Else
                Me.Text = "Propiedades de " & z_Tipo
                _Nombres = Ctl.GetType.GetProperties.Where(Function(P) P.CanWrite AndAlso P.GetIndexParameters.Length = 0).Select(Function(P) P.Name).Distinct.ToList
            End If
            If TypeOf Ctl Is IDisposable Then CType(Ctl, IDisposable).Dispose()
            Rellenar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub Rellenar()
        Dim Filtro As String = TFiltro.Text.Trim.ToUpper
        LbLista.BeginUpdate()
        LbLista.Items.Clear()
        For Each Nombre In _Nombres
            If Filtro = "" OrElse Nombre.ToUpper.Contains(Filtro) Then LbLista.Items.Add(Nombre)
        Next
        LbLista.EndUpdate()
        If LbLista.Items.Count > 0 Then LbLista.SelectedIndex = 0
    End Sub

    Private Sub TFiltro_TextChanged(sender As Object, e As EventArgs) Handles TFiltro.TextChanged
        Rellenar()
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        If LbLista.SelectedItem Is Nothing Then
            Me.DialogResult = DialogResult.None
        Else
            z_Propiedad = LbLista.SelectedItem.ToString
        End If
    End Sub

    Private Sub LbLista_DoubleClick(sender As Object, e As EventArgs) Handles LbLista.DoubleClick
        If LbLista.SelectedItem Is Nothing Then Exit Sub
        z_Propiedad = LbLista.SelectedItem.ToString
        Me.DialogResult = DialogResult.OK
    End Sub

End Class

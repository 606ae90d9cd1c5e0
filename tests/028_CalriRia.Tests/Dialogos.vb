''' <summary>
''' While it lives, closes every modal window: message boxes with the given answer, any other
''' window with Cancel. The titles and texts it closed are kept in Vistos.
''' </summary>
Public Class CerradorDialogos
    Implements IDisposable
    Private ReadOnly _t As New Timer With {.Interval = 150}
    Public Property Respuesta As DialogResult = DialogResult.OK
    Public ReadOnly Vistos As New List(Of String)
    ' What the user does in a window of the given type name instead of closing it.
    Public ReadOnly Acciones As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly _enCurso As New HashSet(Of Form)

    Public Sub New()
        AddHandler _t.Tick, AddressOf Cerrar
        _t.Start()
        AddHandler Application.ThreadException, AddressOf Excepcion
    End Sub

    Private Sub Excepcion(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Vistos.Add(e.Exception.ToString)
    End Sub

    Private Sub Cerrar(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Modal OrElse Not f.IsHandleCreated OrElse _enCurso.Contains(f) Then Continue For
            Dim accion As Action(Of Form) = Nothing
            If Acciones.TryGetValue(f.GetType.Name, accion) Then
                Acciones.Remove(f.GetType.Name)
                _enCurso.Add(f)
                ' Run after this tick, so that windows it opens are closed by later ticks.
                f.BeginInvoke(Sub()
                                  Try
                                      accion(f)
                                  Catch ex As Exception
                                      Vistos.Add(ex.ToString)
                                  End Try
                                  _enCurso.Remove(f)
                              End Sub)
                Continue For
            End If
            Dim campo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Vistos.Add(f.Text & ": " & If(campo IsNot Nothing, CStr(campo.GetValue(f)), String.Join(" ", Todos(f).Select(Function(c) c.Text))))
            f.DialogResult = If(f.GetType.Name.Contains("MessageBox"), Respuesta, DialogResult.Cancel)
            f.Close()
        Next
    End Sub

    Public Shared Iterator Function Todos(c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n In Todos(h) : Yield n : Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _t.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Excepcion
    End Sub
End Class

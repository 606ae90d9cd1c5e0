Imports WF = System.Windows.Forms

Namespace StrControles

' What 027 calls: whether one column of the grid may be shown (False hides it and
' keeps it hidden), beside the grid-wide PermitirMostrarColumna.
Partial Public Class StrDataGr

    Private ReadOnly _columnasOcultas As New HashSet(Of Integer)

    Public Property PermitirMostrarColumna(columna As Integer) As Boolean
        Get
            Return Not _columnasOcultas.Contains(columna)
        End Get
        Set(value As Boolean)
            If value Then
                _columnasOcultas.Remove(columna)
            Else
                _columnasOcultas.Add(columna)
                If columna >= 0 AndAlso columna < Columns.Count Then Columns(columna).Visible = False
            End If
        End Set
    End Property

    Private Sub StrDataGr_ColumnStateChanged(sender As Object, e As WF.DataGridViewColumnStateChangedEventArgs) Handles Me.ColumnStateChanged
        If e.StateChanged = WF.DataGridViewElementStates.Visible AndAlso e.Column.Visible AndAlso _columnasOcultas.Contains(e.Column.Index) Then e.Column.Visible = False
    End Sub

End Class

End Namespace

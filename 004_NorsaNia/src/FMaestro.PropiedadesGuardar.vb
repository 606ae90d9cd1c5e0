''' <summary>
''' What a list screen derived from FMaestro keeps of itself (024 ValroLio's screens
''' call it): the filter it was opened with, and chosen properties of its own controls, written
''' with the window's place when it closes and read back when it loads.
''' </summary>
Partial Public Class FMaestro

    ''' <summary>The filter the screen was opened with ("" for none).</summary>
    Public ReadOnly Property Z_Filtro As String
        Get
            Return If(_filtro, "")
        End Get
    End Property

    ''' <summary>
    ''' Writes the window's place and, for each control, the current value of the property at the
    ''' same position (SW.Form.Posicion); False when it could not be written.
    ''' </summary>
    Public Function PropiedadesGuardar(controles As Control(), propiedades As String()) As Boolean
        _ControlesGuardar.Clear()
        _ControlesGuardar.AddRange(controles)
        _PropiedadesGuardar.Clear()
        _PropiedadesGuardar.AddRange(propiedades)
        Dim valores(controles.Length - 1) As Object
        For i As Integer = 0 To Math.Min(controles.Length, propiedades.Length) - 1
            valores(i) = CallByName(controles(i), propiedades(i), CallType.Get)
        Next
        Return SW.Form.Posicion.Guardar(Me, "", True, controles, propiedades, valores)
    End Function

    Private Sub PropiedadesRecuperar(sender As Object, e As EventArgs) Handles Me.Load
        SW.Form.Posicion.Recuperar(Me, "", True)
    End Sub

End Class

' Opens the about dialog, passing the core object only when a session exists and Nothing
' otherwise.
Option Strict Off

Namespace StrTrazabilidad.StrT
    Public Class Info
        Public Shared Function PantallaAcercaDe() As Boolean
            Try
                If _Sesion Is Nothing Then
                    Return CalriRia.__Core.__Utilidades.__W_AcercaDe(Nothing)
                Else
                    Return CalriRia.__Core.__Utilidades.__W_AcercaDe(_ST.Core)
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
    End Class
End Namespace

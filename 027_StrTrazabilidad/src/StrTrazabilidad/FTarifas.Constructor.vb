' A partial form whose constructor builds its controls, with nineteen fixed column index fields
' running from 0 to 18. Dispose releases the designer's components before the base form.
Namespace StrTrazabilidad
Partial Public Class FTarifas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private _ColTarifa As Integer = 0
    ''' <summary>
    ''' Positions run consecutively from 0, so reordering means renumbering these fields so that no
    ''' two share an index.
    ''' </summary>
    Private _ColArticulo As Integer = 1
    Private _ColNombre As Integer = 2
    Private _ColPeso As Integer = 3
    Private _ColUds As Integer = 4
    Private _ColEstado As Integer = 5
    Private _ColMarca As Integer = 6
    Private _ColPrecio As Integer = 7
    Private _ColPrecioEd As Integer = 8
    Private _ColDivisa As Integer = 9
    Private _ColFechaAlta As Integer = 10
    Private _ColFechaBaja As Integer = 11
    Private _ColUsuario As Integer = 12
    Private _ColFechaCrea As Integer = 13
    Private _ColOrden As Integer = 14
    Private _ColOrdenImpr As Integer = 15
    Private _ColOperacion As Integer = 16
    Private _ColContrato As Integer = 17
    Private _ColObs As Integer = 18

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True and the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace

Namespace StrTrazabilidad
Partial Class FAlmacen
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private _ColPeso As Integer = 2
    Private _ColCantidad As Integer = 3
    Private _ColImpCompra As Integer = 4
    Private _ColImpVenta As Integer = 6

End Class
End Namespace

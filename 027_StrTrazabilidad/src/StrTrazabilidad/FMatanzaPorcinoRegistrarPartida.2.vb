Namespace StrTrazabilidad
Partial Public Class FMatanzaPorcinoRegistrarPartida
    Inherits System.Windows.Forms.Form

    Private _Eventos As New SW.Form.__Eventos

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on explicit disposal; components stays Nothing when the designer adds no
        ' components.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace

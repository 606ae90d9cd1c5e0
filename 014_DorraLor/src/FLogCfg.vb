''' <summary>
''' Log configuration dialog (__Log.PantallaConfiguracion): days the log keeps and the minimum
''' number of records it keeps whatever their age.
''' </summary>
Public Class FLogCfg

    Public Sub New(dias_ As Integer, numeroMinimoRegistros_ As Integer)
        InitializeComponent()
        TDias.Text = dias_.ToString
        TNumRegistros.Text = numeroMinimoRegistros_.ToString
    End Sub

    Public ReadOnly Property Dias As Integer
        Get
            Return CInt(Val(TDias.Text))
        End Get
    End Property

    Public ReadOnly Property NumeroMinimoRegistros As Integer
        Get
            Return CInt(Val(TNumRegistros.Text))
        End Get
    End Property

End Class

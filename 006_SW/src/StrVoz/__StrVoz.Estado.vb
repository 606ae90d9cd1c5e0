Imports System.Speech.Synthesis

Namespace StrVoz
    ''' <summary>What 027's voice weighing asks of the recogniser: whether it listens, stopping it, and speaking a text.</summary>
    Partial Public Class __StrVoz
        Public Event CambioEstado()
        Private _iniciado As Boolean
        Private _voz As SpeechSynthesizer

        ''' <summary>True from Iniciar until Detener.</summary>
        Public ReadOnly Property Iniciado As Boolean
            Get
                Return _iniciado
            End Get
        End Property

        Private Sub CambiarEstado(iniciado As Boolean)
            _iniciado = iniciado
            RaiseEvent CambioEstado()
        End Sub

        Public Sub Detener()
            If _motor IsNot Nothing Then _motor.RecognizeAsyncCancel()
            CambiarEstado(False)
        End Sub

        ''' <summary>Speaks the text through the default audio device.</summary>
        Public Sub Habla(texto As String)
            If _voz Is Nothing Then
                _voz = New SpeechSynthesizer
                _voz.SetOutputToDefaultAudioDevice()
            End If
            _voz.SpeakAsync(texto)
        End Sub
    End Class
End Namespace

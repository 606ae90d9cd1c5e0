Imports System.Speech.Recognition

Namespace StrVoz
    ''' <summary>
    ''' Voice control: recognises the phrases of the loaded grammars from the default microphone
    ''' (System.Speech) and writes each one into the destination control's text, where the form
    ''' acts on it. Where the system has no speech engine, Iniciar throws.
    ''' </summary>
    Partial Public Class __StrVoz

        Private ReadOnly _destino As System.Windows.Forms.Control
        Private _motor As SpeechRecognitionEngine
        Private _ultima As Date = Date.MinValue

        ''' <summary>Milliseconds after a recognised phrase during which others are ignored.</summary>
        Public Property Pausa_ms As Integer

        Public Sub New(destino As System.Windows.Forms.Control)
            _destino = destino
        End Sub

        ''' <summary>Starts listening in the culture given (the system's with Nothing); unaFrase stops after the first phrase.</summary>
        Public Sub Iniciar(cultura As Globalization.CultureInfo, unaFrase As Boolean)
            If _motor Is Nothing Then
                _motor = If(cultura Is Nothing, New SpeechRecognitionEngine(), New SpeechRecognitionEngine(cultura))
                _motor.SetInputToDefaultAudioDevice()
                AddHandler _motor.SpeechRecognized, AddressOf Reconocido
            End If
            _motor.RecognizeAsync(If(unaFrase, RecognizeMode.Single, RecognizeMode.Multiple))
            CambiarEstado(True)
        End Sub

        Private Sub Reconocido(sender As Object, e As SpeechRecognizedEventArgs)
            If (Now - _ultima).TotalMilliseconds < Pausa_ms Then Exit Sub
            _ultima = Now
            Dim texto As String = e.Result.Text
            _destino.BeginInvoke(Sub() _destino.Text = texto)
        End Sub

        ''' <summary>A grammar of the phrases in texto, one a line.</summary>
        Public Function GeneraGramatica(nombre As String, texto As String) As Grammar
            Return GeneraGramatica(nombre, If(texto, "").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
        End Function

        Public Function GeneraGramatica(nombre As String, frases() As String) As Grammar
            Dim opciones As New Choices(frases.Select(Function(f) f.Trim).Where(Function(f) f <> "").Distinct.ToArray)
            Return New Grammar(New GrammarBuilder(opciones)) With {.Name = nombre}
        End Function

        ''' <summary>Loads the grammar into the running recogniser; descargarOtras unloads the others first.</summary>
        Public Function CargarGramatica(gramatica As Grammar, descargarOtras As Boolean) As Boolean
            If _motor Is Nothing OrElse gramatica Is Nothing Then Return False
            If descargarOtras Then _motor.UnloadAllGrammars()
            _motor.LoadGrammar(gramatica)
            Return True
        End Function
    End Class
End Namespace

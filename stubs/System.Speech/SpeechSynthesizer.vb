' Stand-in for the Windows-only System.Speech assembly, which Mono does not have.
' Module1 only creates a SpeechSynthesizer, so this class holds its constructor and nothing else.
Namespace System.Speech.Synthesis
    Public Class SpeechSynthesizer
        Public Sub New()
        End Sub
    End Class
End Namespace

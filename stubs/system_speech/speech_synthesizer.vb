' Stand-in for System.Speech, Windows' speech engine, which is not part of Mono. It holds what the
' program calls and speaks for real by handing the text to Debian's espeak-ng.
Namespace System.Speech.Synthesis

    Public Class SpeechSynthesizer
        Private speaking As Task = Task.FromResult(0)

        ''' <summary>
        ''' Returns at once; each text waits for the one before it, so they are spoken in turn.
        ''' </summary>
        Public Sub SpeakAsync(ByVal text As String)
            SyncLock Me
                speaking = speaking.ContinueWith(Sub() speak(text))
            End SyncLock
        End Sub

        Private Shared Sub speak(ByVal text As String)
            Dim start As New ProcessStartInfo("espeak-ng", "--stdin") With {.UseShellExecute = False, .RedirectStandardInput = True}
            Using espeak As Process = Process.Start(start)
                espeak.StandardInput.Write(text)
                espeak.StandardInput.Close()
                espeak.WaitForExit()
            End Using
        End Sub
    End Class
End Namespace

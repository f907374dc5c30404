' Stand-in for the framework's System.Speech, which Mono does not have. It holds only what
' ScitPro's alarms use and hands the speaking on to espeak-ng: the installed voices are
' espeak-ng's, and Speak runs espeak-ng with the selected voice, rate and volume.
Imports System.Collections.ObjectModel
Imports System.Diagnostics

Namespace Global.System.Speech.Synthesis

    Public Class VoiceInfo
        Public Property Name As String
        ' The language code that espeak-ng's -v option takes for this voice.
        Friend Property Language As String
    End Class

    Public Class InstalledVoice
        Public Property VoiceInfo As VoiceInfo
    End Class

    Public Class SpeechSynthesizer
        Implements IDisposable
        Private _voice As VoiceInfo

        ' -10 to 10, 0 being the normal speed.
        Public Property Rate As Integer
        ' 0 to 100.
        Public Property Volume As Integer = 100

        ''' <summary>
        ''' The voices that "espeak-ng --voices" lists, in its order.
        ''' </summary>
        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Dim voices As New List(Of InstalledVoice)
            Dim lines() As String = RunEspeak("--voices").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            For Each line As String In lines.Skip(1)
                Dim fields() As String = line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                If fields.Length >= 4 Then voices.Add(New InstalledVoice With {.VoiceInfo = New VoiceInfo With {.Name = fields(3), .Language = fields(1)}})
            Next
            Return voices.AsReadOnly()
        End Function

        Public Sub SelectVoice(name As String)
            _voice = GetInstalledVoices().Select(Function(v) v.VoiceInfo).FirstOrDefault(Function(v) v.Name = name)
            If _voice Is Nothing Then Throw New ArgumentException("No voice named " & name, NameOf(name))
        End Sub

        ''' <summary>
        ''' Speaks the text and returns when it has been played. The rate is mapped onto
        ''' espeak-ng's words per minute (175 being normal) and the volume onto its amplitude.
        ''' </summary>
        Public Sub Speak(textToSpeak As String)
            Dim args As String = String.Format("-s {0} -a {1}", 175 + 15 * Math.Max(-6, Math.Min(10, Rate)), Math.Max(0, Math.Min(100, Volume)))
            If _voice IsNot Nothing Then args &= " -v " & _voice.Language
            RunEspeak(args & " """ & textToSpeak.Replace("""", "\""") & """")
        End Sub

        ' Each Speak's espeak-ng has ended by the time it returns, so nothing is left to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Shared Function RunEspeak(arguments As String) As String
            Dim info As New ProcessStartInfo("espeak-ng", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Process = Process.Start(info)
                Dim output As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return output
            End Using
        End Function
    End Class

End Namespace

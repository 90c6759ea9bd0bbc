' Stands in for the Polly client of the AWS SDK (AWSSDK.Polly: Amazon.Polly.AmazonPollyClient and
' AmazonPollyConfig), which no registry serves. Speech is made on this machine, with no network:
' espeak-ng speaks the text into a WAV (rate and pitch from the SSML <prosody>), and lame turns it
' into MP3 when MP3 is asked for. Tool paths: appSettings "EspeakPath" and "LamePath".
Imports System.Configuration
Imports System.Globalization
Imports Amazon.Polly.Model

Namespace Amazon.Polly

    Public Class AmazonPollyConfig
        Public Property RegionEndpoint As RegionEndpoint
    End Class

    Public Class AmazonPollyClient

        ' The keys and the region are not used: nothing is sent anywhere.
        Public Sub New(awsAccessKeyId As String, awsSecretAccessKey As String, clientConfig As AmazonPollyConfig)
        End Sub

        Public Function SynthesizeSpeech(request As SynthesizeSpeechRequest) As SynthesizeSpeechResponse
            Dim testo As String = If(request.Text, "")
            Dim parole As Integer = 175, tono As Integer = 50
            If request.TextType IsNot Nothing AndAlso request.TextType.Value = TextType.Ssml.Value Then
                parole = Prosodia(testo, "rate", {"x-slow", "slow", "medium", "fast", "x-fast"}, {0.6, 0.8, 1, 1.25, 1.6}, 175, 80, 450)
                tono = Prosodia(testo, "pitch", {"x-low", "low", "medium", "high", "x-high"}, {0.4, 0.7, 1, 1.3, 1.6}, 50, 0, 99)
                testo = Net.WebUtility.HtmlDecode(Regex.Replace(testo, "<[^>]*>", " ")).Trim()
            End If
            Dim base As String = Path.GetTempFileName()
            Try
                File.WriteAllText(base & ".txt", testo, New Text.UTF8Encoding(False))
                Dim voce As String = If(request.LanguageCode Is Nothing, "", "-v " & request.LanguageCode.Value.Split("-"c)(0).ToLowerInvariant() & " ")
                Esegui(Strumento("EspeakPath", "espeak-ng"), voce & "-s " & parole & " -p " & tono & " -b 1 -f """ & base & ".txt"" -w """ & base & ".wav""")
                Dim uscita As String = base & ".wav"
                If request.OutputFormat IsNot Nothing AndAlso request.OutputFormat.Value = OutputFormat.Mp3.Value Then
                    uscita = base & ".mp3"
                    Esegui(Strumento("LamePath", "lame"), "--quiet """ & base & ".wav"" """ & uscita & """")
                End If
                Return New SynthesizeSpeechResponse With {.AudioStream = New MemoryStream(File.ReadAllBytes(uscita))}
            Finally
                For Each f As String In {base, base & ".txt", base & ".wav", base & ".mp3"}
                    If File.Exists(f) Then File.Delete(f)
                Next
            End Try
        End Function

        ' A <prosody> attribute as a word or a percentage ("+10%" relative, "80%" absolute) of normale.
        Private Shared Function Prosodia(ssml As String, attributo As String, nomi As String(), fattori As Double(), normale As Integer, minimo As Integer, massimo As Integer) As Integer
            Dim v As String = Regex.Match(ssml, "<prosody\b[^>]*\b" & attributo & "\s*=\s*[""']([^""']*)[""']", RegexOptions.IgnoreCase).Groups(1).Value.Trim().ToLowerInvariant()
            Dim f As Double = 1, n As Double
            If Array.IndexOf(nomi, v) >= 0 Then
                f = fattori(Array.IndexOf(nomi, v))
            ElseIf v.EndsWith("%") AndAlso Double.TryParse(v.TrimEnd("%"c), NumberStyles.Float, CultureInfo.InvariantCulture, n) Then
                f = If(v.StartsWith("+") OrElse v.StartsWith("-"), 1 + n / 100, n / 100)
            End If
            Return CInt(Math.Max(minimo, Math.Min(massimo, normale * f)))
        End Function

        Private Shared Function Strumento(chiave As String, predefinito As String) As String
            Dim valore As String = ConfigurationManager.AppSettings(chiave)
            Return If(String.IsNullOrEmpty(valore), predefinito, valore)
        End Function

        Private Shared Sub Esegui(programma As String, argomenti As String)
            Dim psi As New ProcessStartInfo(programma, argomenti) With {.UseShellExecute = False, .RedirectStandardError = True, .CreateNoWindow = True}
            Using p As Process = Process.Start(psi)
                Dim errori As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New IOException(programma & " exited with " & p.ExitCode & ": " & errori)
            End Using
        End Sub

    End Class

End Namespace

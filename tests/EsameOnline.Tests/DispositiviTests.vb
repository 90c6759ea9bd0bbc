Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' La configurazione dei dispositivi (frmConfig) con la webcam e il microfono sostitutivi: il microfono sente il
''' WAV dell'impostazione "MicrofonoWav", fatto qui con espeak-ng (parlato) o sox (silenzio di una stanza, -40 dB).
''' </summary>
<Collection("Servizio")>
Public Class DispositiviTests

    ''' <summary>
    ''' Builds a WAV in the temp folder by running the program with the file path in place of {0}.
    ''' It waits for the program to exit, so the file is complete when first used.
    ''' </summary>
    Friend Shared Function Wav(nome As String, programma As String, argomenti As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), nome)
        Process.Start(New ProcessStartInfo(programma, String.Format(argomenti, file)) With {.UseShellExecute = False}).WaitForExit()
        Return file
    End Function

    ''' <summary>
    ''' Shared fields are built once, the first time the class is used; the connection tests call
    ''' Wav for their own files.
    ''' </summary>
    Private Shared ReadOnly Parlato As String = Wav("dispositivi_parlato.wav", "espeak-ng", "-v it -w ""{0}"" ""Buongiorno, sto provando il microfono. Uno, due, tre, quattro.""")
    Private Shared ReadOnly Silenzio As String = Wav("dispositivi_silenzio.wav", "sox", "-n -r 22050 -b 16 -c 1 ""{0}"" synth 4 whitenoise vol 0.012 tremolo 2 100")

    ''' <summary>
    ''' Waits while pumping the message loop, so the form's timers and device events keep running;
    ''' Sleep alone would freeze them.
    ''' </summary>
    Private Shared Sub Attendi(millisecondi As Integer)
        Dim fine As Date = Now.AddMilliseconds(millisecondi)
        Do While Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>CONTINUA, qualche secondo di registrazione, ESEGUI TEST: la form resta sul verdetto.</summary>
    Private Shared Function TestMicrofono(wavMicrofono As String) As frmConfig
        setConfigAttrib("MicrofonoWav", wavMicrofono)
        Dim f As New frmConfig
        f.Show()
        ' Gives the form half a second to start the devices, records for 2.5 seconds after
        ' CONTINUA, then runs the test.
        Attendi(500)
        f.btnStep1.PerformClick()
        Attendi(2500)
        f.btnStep2.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub TestDelMicrofonoConIlParlatoPassaEOkSalvaLeScelte()
        ' Empty device settings leave the choice to the form. Saving must then store the virtual
        ' webcam and the first active capture endpoint.
        setConfigAttrib("WindowsVideoDeviceName", "")
        setConfigAttrib("WindowsAudioDeviceId", "")
        Dim f As frmConfig = TestMicrofono(Parlato)
        Assert.True(f.picMicOK.Visible)
        Assert.True(f.btnPlayRecMic.Visible)
        Assert.False(f.txtFineRegKO.Visible)
        ' The recording also exists as an MP3 with the same name.
        Assert.True(File.Exists(Replace(AudioFile, ".wav", ".mp3")))
        ' The substitute microphone passes the WAV through unchanged, so the recorded file equals
        ' the source exactly.
        Assert.Equal(File.ReadAllBytes(Parlato), File.ReadAllBytes(AudioFile))
        Assert.NotNull(f.VideoSourcePlayer1.GetCurrentVideoFrame())
        f.btnSaveConfig.PerformClick()
        Assert.Equal("Webcam virtuale", getConfigAttrib("WindowsVideoDeviceName", ""))
        Assert.Equal(New CoreAudioApi.MMDeviceEnumerator().EnumerateAudioEndPoints(CoreAudioApi.EDataFlow.eCapture, CoreAudioApi.EDeviceState.DEVICE_STATE_ACTIVE)(0).ID, getConfigAttrib("WindowsAudioDeviceId", ""))
    End Sub

    <Fact>
    Public Sub TestDelMicrofonoColSilenzioNonPassa()
        Using f As frmConfig = TestMicrofono(Silenzio)
            Assert.True(f.picMicKO.Visible)
            Assert.True(f.txtFineRegKO.Visible)
            Assert.False(f.txtFineReg.Visible)
            Assert.False(f.btnPlayRecMic.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub VerificaDellaFormaDOnda()
        ' Dal servizio: un valore ripetuto più di 60 volte dà -2; la seconda metà deve valere almeno il doppio della prima.
        Assert.Equal(-1, VerifyAudioWave(Nothing))
        ' 61 equal values are more than the 60 repeats allowed, giving -2.
        Assert.Equal(-2, VerifyAudioWave(Enumerable.Repeat(0.0F, 61).ToList()))
        ' The values rise only from 0.2001 to 0.21, so the second half is far from double the
        ' first, giving -3.
        Assert.Equal(-3, VerifyAudioWave(Enumerable.Range(1, 100).Select(Function(i) 0.2F + i / 10000.0F).ToList()))
        ' The first 50 values are near 0.1 and the last 50 near 0.4, about four times as large, so
        ' the wave passes with 0.
        Assert.Equal(0, VerifyAudioWave(Enumerable.Range(1, 100).Select(Function(i) If(i > 50, 0.4F, 0.1F) + i / 10000.0F).ToList()))
    End Sub

    <Fact>
    Public Sub RiduzioneDelRumoreConSoxEFormaDOnda()
        Dim immagine As Byte() = Nothing, valori As List(Of Single) = Nothing
        ' Besides the image and 200 sampled values, the noise reduction leaves its sox output as
        ' _tmp1.wav beside the input.
        Assert.True(getAudioWave(Parlato, immagine, valori))
        Assert.True(File.Exists(Parlato & "_tmp1.wav"))
        Assert.Equal(200, valori.Count)
        Assert.NotEmpty(immagine)
    End Sub

    <Fact>
    Public Sub ImmagineUniformeOScuraNonValida()
        Using grigia As New Bitmap(64, 48), scura As New Bitmap(64, 48), varia As New Bitmap(64, 48)
            For x = 0 To 63
                For y = 0 To 47
                    grigia.SetPixel(x, y, Color.Gray)
                    ' A single white pixel at the origin, and every other pixel has channel values
                    ' from 0 to 2, nearly black.
                    scura.SetPixel(x, y, If(x + y = 0, Color.White, Color.FromArgb(x Mod 3, x Mod 3, x Mod 3)))
                    ' Channels vary across the image: red up to 252, green up to 235, blue
                    ' wrapping at 256.
                    varia.SetPixel(x, y, Color.FromArgb(x * 4, y * 5, (x + y) Mod 256))
                Next
            Next
            Assert.True(IsInvalidImage(SaveCompressedImage(grigia)))
            Assert.True(IsInvalidImage(SaveCompressedImage(scura)))
            Assert.False(IsInvalidImage(SaveCompressedImage(varia)))
            ' Bytes that are not an image must not be reported as invalid.
            Assert.False(IsInvalidImage(New Byte() {1, 2, 3}))
        End Using
    End Sub

End Class

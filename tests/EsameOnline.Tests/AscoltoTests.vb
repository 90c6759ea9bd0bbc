Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>L'ascolto dei testi della prova (sintesi vocale e lettore) e l'invio dell'audio del candidato.</summary>
<Collection("Servizio")>
Public Class AscoltoTests
    Implements IDisposable

    Private ReadOnly servizio As ServizioFixture
    ''' <summary>
    ''' Saved when the class is built and put back in Dispose, because creating WinForms controls
    ''' installs their own synchronization context on the test thread.
    ''' </summary>
    Private ReadOnly contesto As SynchronizationContext = SynchronizationContext.Current

    Public Sub New(fixture As ServizioFixture)
        servizio = fixture
        ' Points the audio folders into the fixture's data, so the files made and sent stay inside
        ' the service's folder.
        ModMain.TokenEsame = "ESAME-0002"
        _AudioPath = Path.Combine(servizio.Cartella, "AudioApp")
        _AudioTestiPath = Path.Combine(servizio.Cartella, "AudioTesti")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SynchronizationContext.SetSynchronizationContext(contesto)
    End Sub

    <Fact>
    Public Sub IlPulsanteDellaDomandaNeFaIlFileEAvviaIlLettore()
        Using f = EsameTests.ApriProva()
            f.btnAudioDomanda.PerformClick()
            ' The question's audio is pFilename plus _1_D.mp3, and the player must have been
            ' handed exactly that file.
            Assert.Equal(f.pFilename & "_1_D.mp3", f.ultimoFileRiprodotto)
            Assert.True(New FileInfo(f.ultimoFileRiprodotto).Length > 0)
            Assert.True(f.tlsbStop.Enabled AndAlso Not f.tlsbAcolta.Enabled)
            ' A fine lettura la barra torna ad Ascolta.
            Attendi(Function() f.tlsbAcolta.Enabled, 30)
            Assert.False(f.tlsbStop.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UnaVelocitaNuovaRifaIFileAQuellaVelocita()
        Using f = EsameTests.ApriProva()
            Dim domanda As String = f.pFilename & "_1_D.mp3"
            Dim normale As Long = New FileInfo(domanda).Length
            f.btnAudioDomanda.PerformClick()
            f.MoltoVeloceToolStripMenuItem.PerformClick()
            ' The fastest speed must give a file of at most nine tenths of the normal size. For
            ' example, 10000 bytes normal allows 1 to 9000 bytes; an emptied file fails.
            Assert.InRange(New FileInfo(domanda).Length, 1, normale * 9 \ 10)
            ' The answer file with suffix _1_R4 shows that the speed change rebuilt the answers as
            ' well as the question played.
            Assert.True(File.Exists(f.pFilename & "_1_R4.mp3"))
            ' Anche senza la cartella dei file audio la velocità nuova li rifà.
            Directory.Delete(_AudioTestiPath, True)
            f.LentoToolStripMenuItem.PerformClick()
            Assert.True(File.Exists(domanda))
        End Using
    End Sub

    <Fact>
    Public Sub LaRegistrazioneDelCandidatoArrivaAlServizio()
        Dim ricevuti As String = Path.Combine(servizio.Cartella, "ricevuti")
        Dim prima As String() = {}
        Using f = EsameTests.ApriProva()
            ' Waits for any send started when the form opened, so the files listed as before
            ' include it and only this test's send is new.
            Attendi(Function() Not f.bgwSendAudio.IsBusy, 30)
            If Directory.Exists(ricevuti) Then prima = Directory.GetFiles(ricevuti)
            Thread.Sleep(300)
            ' The timer handler is private, so reflection calls it at once instead of waiting for
            ' its interval.
            GetType(frmDomande).GetMethod("tmrSendAudio_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
            Attendi(Function() Not f.bgwSendAudio.IsBusy, 30)
        End Using
        ' Single fails if the trigger produced no new audio file for this token or more than one.
        Dim audio As Byte() = File.ReadAllBytes(Directory.GetFiles(ricevuti, "audio_ESAME-0002_*.mp3").Except(prima).Single())
        ' An MP3 file begins either with an ID3 tag or with a frame sync byte 0xFF.
        Assert.True(audio(0) = &HFF OrElse Text.Encoding.ASCII.GetString(audio, 0, 3) = "ID3")
        ' After a successful send, the local recording must be gone.
        Assert.False(File.Exists(AudioFile))
    End Sub

    <Fact>
    Public Sub UnInvioRifiutatoRiprovaRimandaLaRegistrazione()
        Dim ricevuti As String = Path.Combine(servizio.Cartella, "ricevuti")
        Dim impostazioni As String = Path.Combine(servizio.Cartella, "impostazioni.txt")
        Dim originali As String() = File.ReadAllLines(impostazioni)
        Dim prima As String() = {}
        ' Al messaggio d'errore il servizio accetta di nuovo, e si sceglie Riprova.
        Dim riprova As New Windows.Forms.Timer With {.Interval = 100}
        ' On the error dialog, the handler puts back the original settings first, so the retry
        ' chosen with OK meets a service that accepts again.
        AddHandler riprova.Tick, Sub()
                                     Dim d = Application.OpenForms.OfType(Of frmMsgDialog)().FirstOrDefault(Function(m) m.Visible)
                                     If d Is Nothing Then Return
                                     riprova.Stop()
                                     File.WriteAllLines(impostazioni, originali)
                                     d.btnOk.PerformClick()
                                 End Sub
        Try
            Using f = EsameTests.ApriProva()
                Attendi(Function() Not f.bgwSendAudio.IsBusy, 30)
                If Directory.Exists(ricevuti) Then prima = Directory.GetFiles(ricevuti)
                ' Il servizio rifiuta l'invio: il suo token è cambiato.
                servizio.Imposta("TOKEN_SERVIZIO", "scaduto")
                riprova.Start()
                Thread.Sleep(300)
                GetType(frmDomande).GetMethod("tmrSendAudio_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
                ' The test passes only when the dialog was handled (the timer stopped) and the
                ' worker finished the retry.
                Assert.True(Attendi(Function() Not riprova.Enabled AndAlso Not f.bgwSendAudio.IsBusy, 30))
            End Using
        Finally
            riprova.Dispose()
            ' Restores the settings even when the dialog never appeared and the handler did not
            ' restore them.
            File.WriteAllLines(impostazioni, originali)
        End Try
        ' Exactly one new file means the refused upload stored nothing and the retry stored the
        ' recording once.
        Assert.Single(Directory.GetFiles(ricevuti, "audio_ESAME-0002_*.mp3").Except(prima))
        Assert.False(File.Exists(AudioFile))
    End Sub

End Class

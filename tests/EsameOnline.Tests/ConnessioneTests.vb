Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Il test di connessione (TestConnection) eseguito dal suo worker contro il servizio sostitutivo, con la webcam e
''' il microfono sostitutivi; i messaggi (frmMsgDialog) sono confermati con OK. Il microfono sente un WAV fatto qui
''' con sox ed espeak-ng: silenzio di una stanza durante le foto, poi il parlato durante il conto alla rovescia.
''' </summary>
<Collection("Servizio")>
Public Class ConnessioneTests

    Private ReadOnly servizio As ServizioFixture

    Private Shared ReadOnly Voce As String = DispositiviTests.Wav("connessione_voce.wav", "espeak-ng", "-v it -w ""{0}"" ""Buongiorno, sto provando il microfono per la prova d'esame. Uno, due, tre, quattro, cinque.""")
    Private Shared ReadOnly Quiete As String = DispositiviTests.Wav("connessione_quiete.wav", "sox", "-n -r 22050 -b 16 -c 1 ""{0}"" synth 10 whitenoise vol 0.01")
    Private Shared ReadOnly QuieteEVoce As String = DispositiviTests.Wav("connessione_prova.wav", "sox", """" & Quiete & """ """ & Voce & """ ""{0}""")
    Private Shared ReadOnly VoceEQuiete As String = DispositiviTests.Wav("connessione_contraria.wav", "sox", """" & Voce & """ """ & Quiete & """ ""{0}""")

    Public Sub New(servizio As ServizioFixture)
        Me.servizio = servizio
        ' La versione del client pubblicata dal servizio è quella del programma che esegue i test.
        servizio.Imposta("HASHDOWNLOADCLIENT", Application.ExecutablePath)
        servizio.Imposta("TEST_DOWNLOAD_KB", "512")
        setConfigAttrib("WindowsVideoDeviceName", "Webcam virtuale")
        setConfigAttrib("WindowsAudioDeviceId", New CoreAudioApi.MMDeviceEnumerator().EnumerateAudioEndPoints(CoreAudioApi.EDataFlow.eCapture, CoreAudioApi.EDeviceState.DEVICE_STATE_ACTIVE)(0).ID)
        setConfigAttrib("WebcamImmagine", "")
        setConfigAttrib("MicrofonoWav", QuieteEVoce)
    End Sub

    ''' <summary>Esegue il test confermando i due messaggi (avvio e verdetto), poi chiude la form.</summary>
    Private Shared Function Esegui() As TestConnection
        Dim f As New TestConnection("RSSMRA80A01H501U", "Password1", "ESAME-0001")
        Dim t As New Timer With {.Interval = 200}
        Dim confermati As Integer = 0
        AddHandler t.Tick, Sub()
                               Dim messaggio = Application.OpenForms.OfType(Of frmMsgDialog)().FirstOrDefault(Function(d) d.Visible)
                               If messaggio IsNot Nothing Then
                                   messaggio.btnOk.PerformClick()
                                   confermati += 1
                               ElseIf confermati = 2 Then
                                   t.Stop()
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        f.ShowDialog()
        Return f
    End Function

    ''' <summary>Le righe (divise su |) dei risultati dell'ultimo test ricevuto dal servizio, e il suo id.</summary>
    Private Function UltimoTest(ByRef id As Integer) As String()()
        id = Directory.GetFiles(Path.Combine(servizio.Cartella, "ricevuti"), "test_*.txt").Length
        Return File.ReadAllLines(Path.Combine(servizio.Cartella, "ricevuti", "test_" & id & ".txt")).Select(Function(r) r.Split("|"c)).ToArray()
    End Function

    <Fact>
    Public Sub TestBuonoIdoneoEIlServizioNeTieneRisultatiEAllegati()
        Using f As TestConnection = Esegui()
            Assert.Equal(DescrEsito(True), f.lblEsito.Text)
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.NotNull(f.pbox9.Image)
        End Using
        Dim id As Integer
        Dim righe = UltimoTest(id)
        ' Risultati|utente|data|MAC|ms download|esito|ms upload|esito|30 tempi|esito; AV|10 tempi foto|esito|ms audio|esito
        Assert.Equal({"Risultati", "RSSMRA80A01H501U"}, righe(0).Take(2).ToArray())
        Assert.Equal({"3", "3", "3"}, {righe(0)(5), righe(0)(7), righe(0)(9)})
        Assert.Equal(30, righe(0)(8).Split(";"c).Length)
        Assert.Equal("AV", righe(1)(0))
        Assert.Equal({"3", "3"}, {righe(1)(2), righe(1)(4)})
        Dim ricevuti = Path.Combine(servizio.Cartella, "ricevuti", "test_" & id & "_")
        Assert.All(Enumerable.Range(1, 10), Sub(n) Assert.True(File.Exists(ricevuti & "1_" & n & ".jpg")))
        Assert.True(File.Exists(ricevuti & "2_0.mp3"))
        Assert.True(File.Exists(ricevuti & "3_0.log"))
    End Sub

    <Fact>
    Public Sub VelocitaFotoEAudioSottoSogliaDannoInsufficiente()
        ' 40 KB: scaricati in meno di un secondo (contato come uno) sono 40 KB/s, sotto i 50 del download e sopra i 30
        ' dell'upload; webcam nera; parlato durante le foto e silenzio dopo.
        servizio.Imposta("TEST_DOWNLOAD_KB", "40")
        Dim nera As String = Path.Combine(Path.GetTempPath(), "connessione_nera.png")
        Using b As New Bitmap(320, 240)
            b.Save(nera, Imaging.ImageFormat.Png)
        End Using
        setConfigAttrib("WebcamImmagine", nera)
        setConfigAttrib("MicrofonoWav", VoceEQuiete)
        Using f As TestConnection = Esegui()
            Assert.Equal(DescrEsito(False), f.lblEsito.Text)
            Assert.True(f.btnRiesegui.Enabled)
        End Using
        Dim id As Integer
        Dim righe = UltimoTest(id)
        Assert.Equal({"1", "2", "3"}, {righe(0)(5), righe(0)(7), righe(0)(9)})
        Assert.Equal("-2", righe(1)(2))
        ' Un esito negativo dell'analisi dell'audio passa com'è, al posto dei millisecondi e come voto.
        Assert.True(CInt(righe(1)(4)) < 0)
        Assert.Equal(righe(1)(3), righe(1)(4))
    End Sub

    <Fact>
    Public Sub UnUploadFallitoDopoIlDownloadEValutatoMancato()
        ' Un altro programma tiene aperto il file scaricato lasciandolo solo scrivere: il download va, la lettura
        ' per l'upload fallisce con un errore comune.
        Using aperto As New FileStream(Path.Combine(Application.StartupPath, "TestDownload.bin"), FileMode.OpenOrCreate, FileAccess.Read, FileShare.Write)
            Using f As TestConnection = Esegui()
                Assert.Equal(DescrEsito(False), f.lblEsito.Text)
            End Using
        End Using
        Dim id As Integer
        Dim righe = UltimoTest(id)
        Assert.Equal({"3", "-1"}, {righe(0)(5), righe(0)(7)})
    End Sub

    <Fact>
    Public Sub ConIlServizioFermoIlVerdettoEInsufficiente()
        Dim indirizzo As String = GetWsAddress(0)
        setConfigAttrib("IndirizzoServizio0", "http://127.0.0.1:9/ProveValutativeWS.asmx")
        Try
            Using f As TestConnection = Esegui()
                Assert.Equal(DescrEsito(False), f.lblEsito.Text)
                Assert.True(f.btnRiesegui.Enabled)
                Assert.Equal(DialogResult.Cancel, f.DialogResult)
            End Using
        Finally
            setConfigAttrib("IndirizzoServizio0", indirizzo)
        End Try
    End Sub

End Class

Imports System.IO

Partial Public Class frmDomande

    ''' <summary>
    ''' La calcolatrice; la lettura dei testi (se il servizio la dà attiva al candidato), con i suoi file in
    ''' AudioTesti, la velocità Normale e le chiavi di Polly; la registrazione della voce del candidato in AudioApp.
    ''' </summary>
    Private Sub InizializzaVoceECalcolatrice()
        calculatorForm = New frmCalcolatrice()
        TmpEnumVelocita = enTipoVelocita.Normale
        If _AudioTestiPath Is Nothing Then _AudioTestiPath = Path.Combine(Application.StartupPath, "AudioTesti")
        If Directory.Exists(_AudioTestiPath) Then Directory.Delete(_AudioTestiPath, True)
        pFilename = Path.Combine(_AudioTestiPath, "Domanda")
        awsAccessKey = getConfigAttrib("PollyAccessKey", "")
        awsAccessSecret = getConfigAttrib("PollySecretKey", "")
        Try
            Dim ws = Servizio()
            ws.GetAttivoSpeech(GetWsToken(), TokenEsame, TestoPronunciatoCheck)
            ChiudiClient(ws)
        Catch ex As Exception
            GestisciErroreWs(ex)
        End Try
        _flagAudioAvailable = TestoPronunciatoCheck
        ImpostaVisibilitaAudio()
        InizializzaPlayer()
        Directory.CreateDirectory(_AudioPath)
        tmrSendAudio_Tick(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>Ascolta il file audio della domanda ("D") o di una risposta ("R1".."R4") mostrata.</summary>
    Private Sub PlayAudioDomanda(tipo As String)
        CaricaProssimoFile(tipo)
    End Sub

    ''' <summary>Chiude la registrazione in corso e la invia (bgwSendAudio), poi ne comincia un'altra.</summary>
    Private Sub tmrSendAudio_Tick(sender As Object, e As EventArgs) Handles tmrSendAudio.Tick
        If bgwSendAudio.IsBusy Then Return
        If IsRecordingAudio Then
            StopAudioRecord()
            bgwSendAudio.RunWorkerAsync(AudioFile)
        End If
        StartAudioRecord()
    End Sub

End Class

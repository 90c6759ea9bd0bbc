Public Module ModMain
    Public UserName As String
    Public TokenEsame As String
    Public encUsername As String
    Public encPassword As String
    Public Password As String
    ''' <summary>
    ''' Captured photo, scan and audio arrays stay Nothing until assigned, so check them before
    ''' reading their length.
    ''' </summary>
    Public AccFotoCandidato() As Byte
    Public TempoEsaurito As Boolean = False
    Public DeviceConnected As Boolean = False
    ''' <summary>
    ''' The server clock offset stays TimeSpan.Zero until it is assigned.
    ''' </summary>
    Public ServerDT_Diff As TimeSpan
    Public TimeoutHeartbeat As Integer = 6
    Public AudioWaveEnabled As Boolean = False
    Public ExternalWebcamEnabled As Boolean = False
    Public IdentificazionePreAccettazione As Boolean = False
    Public DurataEsame As Integer
    Public DurataEsameExtra As Integer
    Public AccFotoDocFronte As Byte()
    Public AccFotoDocRetro As Byte()
    Public AccAudioCandidato As Byte()
    Public AccWaveImage As Byte()
    Public AccettazioneAvviata As Boolean = False
    Public dtSWNonConsentiti As Data.DataTable

    ''' <summary>
    ''' Outcome codes of the microphone test, ranging from -3 to 3.
    ''' </summary>
    Public Enum enDescrTestAudio
        Registrazione_audio_ottima = 3
        Registrazione_audio_buona = 2
        Invio_registrazione_audio_troppo_lenta = 1
        Audio_registrato_correttamente = 0
        Audio_microfono_non_rilevato = -1
        Rilevato_microfono_muto = -2
        Rilevata_voce_troppo_bassa_oppure_parlato_anche_durante_il_test_delle_foto = -3
    End Enum
End Module

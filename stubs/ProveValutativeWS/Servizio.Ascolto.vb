' Sostituto del servizio d'esame ProveValutativeWS: l'ascolto dei testi della prova (se attivo, dall'impostazione
' SPEECH_ATTIVO) e la registrazione della voce del candidato, salvata in dati/ricevuti/.
Partial Public Interface IProveValutativeWS

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetAttivoSpeech", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAttivoSpeech(ByVal wsToken As String, ByVal ClientToken As String, ByRef AttivoSpeech As Boolean) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDomandaSpeech", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDomandaSpeech(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Domanda As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendAudioCandidato", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendAudioCandidato(ByVal request As ServiceReference.SendAudioCandidatoRequest) As ServiceReference.SendAudioCandidatoResponse

End Interface

Partial Public Class ProveValutativeWS

    Public Function GetAttivoSpeech(wsToken As String, ClientToken As String, ByRef AttivoSpeech As Boolean) As Integer Implements IProveValutativeWS.GetAttivoSpeech
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        If Questionario(ClientToken) = 0 Then Return TokenEsameErrato
        AttivoSpeech = CBool(If(Dati.Impostazione("SPEECH_ATTIVO"), "False"))
        Return 0
    End Function

    ''' <summary>I testi da leggere, cifrati: domanda|risposta 1|...|risposta n.</summary>
    Public Function GetDomandaSpeech(wsToken As String, ClientToken As String, NumQuestionario As Integer, NumDomanda As Integer, ByRef Domanda As String) As Integer Implements IProveValutativeWS.GetDomandaSpeech
        Dim esito As Integer = Controlla(wsToken, NumQuestionario, ClientToken)
        Dim d As String() = ProveValutativeWS.Domanda(NumDomanda)
        If esito <> 0 Then Return esito
        If d Is Nothing Then Return DomandaErrata
        Domanda = CommonFunction.Encrypt(String.Join("|", d, 2, d.Length - 3))
        Return 0
    End Function

    ''' <summary>Salva l'audio (mp3) del candidato, e l'immagine della sua onda se c'è, in ricevuti\.</summary>
    Public Function SendAudioCandidato(request As ServiceReference.SendAudioCandidatoRequest) As ServiceReference.SendAudioCandidatoResponse Implements IProveValutativeWS.SendAudioCandidato
        Dim esito As Integer = If(TokenValido(request.wsToken), If(Questionario(request.ClientToken) = 0, TokenEsameErrato, 0), TokenServizioErrato)
        Dim nome As String = "audio_" & request.ClientToken & "_" & Now.ToString("yyyyMMddHHmmssfff")
        If esito = 0 Then Dati.Salva(nome & ".mp3", request.Audio)
        If esito = 0 AndAlso request.bImageWave IsNot Nothing Then Dati.Salva(nome & ".png", request.bImageWave)
        Return New ServiceReference.SendAudioCandidatoResponse(esito)
    End Function

End Class

' Sostituto del servizio d'esame ProveValutativeWS: la prova. Le domande sono quelle di dati/domande.txt
' (un solo questionario); ogni candidato ne ha una copia, numerata come la sua riga di candidati.txt (da 1),
' e le sue risposte sono scritte in dati/risposte.txt (questionario|domanda|risposta|certa).
Partial Public Interface IProveValutativeWS

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetNumeroQuestionario", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetNumeroQuestionario(ByVal wsToken As String, ByVal ClientToken As String, ByRef NumeroQuestionario As Integer) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetNumeroDomande", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetNumeroDomande(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByRef NumDomande As Integer) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDomanda", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDomanda(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Domanda As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetRisposteDomande", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRisposteDomande(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByRef RisposteDomande As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetRisposta", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetRisposta(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByVal Risposta As Integer, ByVal TipoRisposta As Boolean) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetRisposta", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRisposta(ByVal request As ServiceReference.GetRispostaRequest) As ServiceReference.GetRispostaResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetTerminaEsameCandidato", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetTerminaEsameCandidato(ByVal wsToken As String, ByVal ClientToken As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetPunteggioCandidato", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetPunteggioCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByRef Punteggio As Integer, ByRef EsameSuperato As Boolean) As Integer

End Interface

Partial Public Class ProveValutativeWS

    Public Const QuestionarioErrato As Integer = -81
    Public Const DomandaErrata As Integer = -82
    Public Const ProvaTerminata As Integer = -83

    ''' <summary>I token d'esame dei candidati che hanno terminato la prova.</summary>
    Public Shared ReadOnly Terminati As New HashSet(Of String)
    Private Shared ReadOnly RisposteLock As New Object

    ''' <summary>Il numero del questionario del candidato (la sua riga di candidati.txt, da 1), 0 se non c'è.</summary>
    Private Shared Function Questionario(tokenEsame As String) As Integer
        Return Dati.Righe("candidati.txt").FindIndex(Function(r) r(2) = tokenEsame) + 1
    End Function

    ''' <summary>0 se il token del servizio e il questionario (del candidato, se dato il suo token) sono validi.</summary>
    Private Shared Function Controlla(wsToken As String, numQuestionario As Integer, Optional tokenEsame As String = Nothing) As Integer
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        If numQuestionario < 1 OrElse numQuestionario > Dati.Righe("candidati.txt").Count Then Return QuestionarioErrato
        If tokenEsame IsNot Nothing AndAlso Questionario(tokenEsame) <> numQuestionario Then Return TokenEsameErrato
        Return 0
    End Function

    ''' <summary>Le domande: numero|materia|domanda|risposta 1|...|risposta n|numero della risposta giusta.</summary>
    Private Shared Function Domanda(numDomanda As Integer) As String()
        Return Dati.Righe("domande.txt").FirstOrDefault(Function(r) CInt(r(0)) = numDomanda)
    End Function

    ''' <summary>Le risposte date nel questionario, per numero di domanda: questionario|domanda|risposta|certa.</summary>
    Private Shared Function Risposte(numQuestionario As Integer) As Dictionary(Of Integer, String())
        Return Dati.Righe("risposte.txt").Where(Function(r) CInt(r(0)) = numQuestionario).ToDictionary(Function(r) CInt(r(1)))
    End Function

    Public Function GetNumeroQuestionario(wsToken As String, ClientToken As String, ByRef NumeroQuestionario As Integer) As Integer Implements IProveValutativeWS.GetNumeroQuestionario
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        NumeroQuestionario = Questionario(ClientToken)
        Return If(NumeroQuestionario = 0, TokenEsameErrato, 0)
    End Function

    Public Function GetNumeroDomande(wsToken As String, NumQuestionario As Integer, ByRef NumDomande As Integer) As Integer Implements IProveValutativeWS.GetNumeroDomande
        Dim esito As Integer = Controlla(wsToken, NumQuestionario)
        If esito = 0 Then NumDomande = Dati.Righe("domande.txt").Count
        Return esito
    End Function

    ''' <summary>La domanda cifrata: materia|domanda|risposta 1|...|risposta n.</summary>
    Public Function GetDomanda(wsToken As String, ClientToken As String, NumQuestionario As Integer, NumDomanda As Integer, ByRef Domanda As String) As Integer Implements IProveValutativeWS.GetDomanda
        Dim esito As Integer = Controlla(wsToken, NumQuestionario, ClientToken)
        Dim d As String() = ProveValutativeWS.Domanda(NumDomanda)
        If esito <> 0 Then Return esito
        If d Is Nothing Then Return DomandaErrata
        Domanda = CommonFunction.Encrypt(String.Join("|", d, 1, d.Length - 2))
        Return 0
    End Function

    ''' <summary>Cifrato, per ogni domanda: numero|risposta|certa (True o False), risposta e certa vuote se non data.</summary>
    Public Function GetRisposteDomande(wsToken As String, NumQuestionario As Integer, ByRef RisposteDomande As String) As Integer Implements IProveValutativeWS.GetRisposteDomande
        Dim esito As Integer = Controlla(wsToken, NumQuestionario)
        If esito <> 0 Then Return esito
        Dim scelte As Dictionary(Of Integer, String()) = Risposte(NumQuestionario)
        RisposteDomande = CommonFunction.Encrypt(String.Join("|", Dati.Righe("domande.txt").Select(
            Function(d) d(0) & "|" & If(scelte.ContainsKey(CInt(d(0))), scelte(CInt(d(0)))(2) & "|" & scelte(CInt(d(0)))(3), "|"))))
        Return 0
    End Function

    Public Function SetRisposta(wsToken As String, ClientToken As String, NumQuestionario As Integer, NumDomanda As Integer, Risposta As Integer, TipoRisposta As Boolean) As Integer Implements IProveValutativeWS.SetRisposta
        Dim esito As Integer = Controlla(wsToken, NumQuestionario, ClientToken)
        Dim d As String() = Domanda(NumDomanda)
        If esito <> 0 Then Return esito
        If Terminati.Contains(ClientToken) Then Return ProvaTerminata
        If d Is Nothing OrElse Risposta < 1 OrElse Risposta > d.Length - 4 Then Return DomandaErrata
        SyncLock RisposteLock
            Dim righe = Dati.Righe("risposte.txt").Where(Function(r) Not (CInt(r(0)) = NumQuestionario AndAlso CInt(r(1)) = NumDomanda)).Select(Function(r) String.Join("|", r)).ToList()
            righe.Add(String.Join("|", NumQuestionario, NumDomanda, Risposta, TipoRisposta))
            File.WriteAllLines(Path.Combine(Dati.Cartella, "risposte.txt"), righe)
        End SyncLock
        Return 0
    End Function

    Public Function GetRisposta(request As ServiceReference.GetRispostaRequest) As ServiceReference.GetRispostaResponse Implements IProveValutativeWS.GetRisposta
        Dim esito As Integer = Controlla(request.wsToken, request.NumQuestionario)
        Dim data As String() = Nothing
        If esito = 0 AndAlso Not Risposte(request.NumQuestionario).TryGetValue(request.NumDomanda, data) Then Return New ServiceReference.GetRispostaResponse(0, Nothing, Nothing)
        If esito <> 0 Then Return New ServiceReference.GetRispostaResponse(esito, Nothing, Nothing)
        Return New ServiceReference.GetRispostaResponse(0, CInt(data(2)), CBool(data(3)))
    End Function

    Public Function SetTerminaEsameCandidato(wsToken As String, ClientToken As String) As Integer Implements IProveValutativeWS.SetTerminaEsameCandidato
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        If Questionario(ClientToken) = 0 Then Return TokenEsameErrato
        Terminati.Add(ClientToken)
        Return 0
    End Function

    ''' <summary>Il punteggio: le risposte date uguali a quelle giuste; superato da PUNTEGGIO_MINIMO in su.</summary>
    Public Function GetPunteggioCandidato(wsToken As String, ClientToken As String, ByRef Punteggio As Integer, ByRef EsameSuperato As Boolean) As Integer Implements IProveValutativeWS.GetPunteggioCandidato
        Dim numero As Integer = Questionario(ClientToken)
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        If numero = 0 Then Return TokenEsameErrato
        Dim scelte As Dictionary(Of Integer, String()) = Risposte(numero)
        Punteggio = Dati.Righe("domande.txt").Where(Function(d) scelte.ContainsKey(CInt(d(0))) AndAlso scelte(CInt(d(0)))(2) = d(d.Length - 1)).Count()
        EsameSuperato = Punteggio >= CInt(Dati.Impostazione("PUNTEGGIO_MINIMO"))
        Return 0
    End Function

End Class

' Sostituto del servizio d'esame ProveValutativeWS: attesa dell'avvio della prova (tempo mancante dall'ora di
' inizio della sessione), comandi e chat della commissione (dai file che un tester scrive in dati\), elenco dei
' programmi non consentiti, log del client e heartbeat.
Imports System.Data

Partial Public Interface IProveValutativeWS

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/HeartBeat_AttesaInizioProva", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function HeartBeat_AttesaInizioProva(ByVal request As ServiceReference.HeartBeat_AttesaInizioProvaRequest) As ServiceReference.HeartBeat_AttesaInizioProvaResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/HeartBeat", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function HeartBeat(ByVal wsToken As String, ByVal ClientToken As String, ByVal AggTimer As Boolean, ByRef ClientRemainingTime As String, ByRef retCommandID As String, ByRef retCommandName As String, ByRef retObject As Object) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetMessaggioAvvioProvaImminente", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMessaggioAvvioProvaImminente(ByVal wsToken As String, ByVal TipoEsame As String, ByRef TestoHTML As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetCommadDelivered", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetCommadDelivered(ByVal wsToken As String, ByVal ClientToken As String, ByVal CommandID As Integer) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDtSWNonConsentiti", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDtSWNonConsentiti(ByVal request As ServiceReference.GetDtSWNonConsentitiRequest) As ServiceReference.GetDtSWNonConsentitiResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendLogClientCandidato", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendLogClientCandidato(ByVal request As ServiceReference.SendLogClientCandidatoRequest) As ServiceReference.SendLogClientCandidatoResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendChatMsgToCommissione", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendChatMsgToCommissione(ByVal wsToken As String, ByVal ClientToken As String, ByVal Messaggio As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetChatMsgCommissioneNonLetti", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetChatMsgCommissioneNonLetti(ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String) As Integer

End Interface

Partial Public Class ProveValutativeWS

    Private Shared Function ControllaToken(wsToken As String, tokenEsame As String) As Integer
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        Return If(Dati.Candidato(tokenEsame) Is Nothing, TokenEsameErrato, 0)
    End Function

    ''' <summary>Aggiunge una riga a un file di ricevuti\ (quanto il client ha letto, confermato o mandato).</summary>
    Private Shared Sub Annota(nomeFile As String, riga As String)
        Directory.CreateDirectory(Path.Combine(Dati.Cartella, "ricevuti"))
        File.AppendAllText(Path.Combine(Dati.Cartella, "ricevuti", nomeFile), riga & Environment.NewLine)
    End Sub

    ''' <summary>Il primo comando della commissione (comandi.txt: token|id|comando) non ancora confermato dal client: {id, comando}.</summary>
    Private Shared Function Comando(tokenEsame As String) As String()
        Dim confermati = Dati.Righe("ricevuti/comandi_confermati.txt")
        Dim r = Dati.Righe("comandi.txt").FirstOrDefault(Function(c) c(0) = tokenEsame AndAlso Not confermati.Any(Function(x) x(0) = c(0) AndAlso x(1) = c(1)))
        Return If(r Is Nothing, {"", ""}, {r(1), r(2)})
    End Function

    ''' <summary>Il tempo che manca all'ora di inizio della sessione (OraInizioMissione); a zero la prova parte.</summary>
    Public Function HeartBeat_AttesaInizioProva(request As ServiceReference.HeartBeat_AttesaInizioProvaRequest) As ServiceReference.HeartBeat_AttesaInizioProvaResponse Implements IProveValutativeWS.HeartBeat_AttesaInizioProva
        Dim esito As Integer = ControllaToken(request.wsToken, request.ClientToken)
        If esito <> 0 Then Return New ServiceReference.HeartBeat_AttesaInizioProvaResponse(esito, "", False, "", "")
        Dim manca As TimeSpan = CDate(Dati.Impostazione("OraInizioMissione")) - Now
        Dim cmd As String() = Comando(request.ClientToken)
        Dim avvio As Boolean = manca.Ticks <= 0
        Return New ServiceReference.HeartBeat_AttesaInizioProvaResponse(0, If(avvio, "Done", String.Format("{0}min {1:00}s", Math.Floor(manca.TotalMinutes), manca.Seconds)), avvio, cmd(0), cmd(1))
    End Function

    Public Function HeartBeat(wsToken As String, ClientToken As String, AggTimer As Boolean, ByRef ClientRemainingTime As String, ByRef retCommandID As String, ByRef retCommandName As String, ByRef retObject As Object) As Integer Implements IProveValutativeWS.HeartBeat
        Dim esito As Integer = ControllaToken(wsToken, ClientToken)
        If esito <> 0 Then Return esito
        Dim cmd As String() = Comando(ClientToken)
        retCommandID = cmd(0)
        retCommandName = cmd(1)
        Return 0
    End Function

    ''' <summary>Il testo dell'impostazione MessaggioAvvioProvaImminente, vuoto se manca (il client usa il suo).</summary>
    Public Function GetMessaggioAvvioProvaImminente(wsToken As String, TipoEsame As String, ByRef TestoHTML As String) As Integer Implements IProveValutativeWS.GetMessaggioAvvioProvaImminente
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        TestoHTML = If(Dati.Impostazione("MessaggioAvvioProvaImminente"), "")
        Return 0
    End Function

    Public Function SetCommadDelivered(wsToken As String, ClientToken As String, CommandID As Integer) As Integer Implements IProveValutativeWS.SetCommadDelivered
        Dim esito As Integer = ControllaToken(wsToken, ClientToken)
        If esito = 0 Then Annota("comandi_confermati.txt", ClientToken & "|" & CommandID)
        Return esito
    End Function

    ''' <summary>L'elenco software_non_consentiti.txt (NomeClasse|WindowTitle) come XML di una DataTable, schema compreso.</summary>
    Public Function GetDtSWNonConsentiti(request As ServiceReference.GetDtSWNonConsentitiRequest) As ServiceReference.GetDtSWNonConsentitiResponse Implements IProveValutativeWS.GetDtSWNonConsentiti
        If Not TokenValido(request.wsToken) Then Return New ServiceReference.GetDtSWNonConsentitiResponse(TokenServizioErrato, Nothing)
        Dim dt As New DataTable("SWNonConsentiti")
        dt.Columns.Add("NomeClasse")
        dt.Columns.Add("WindowTitle")
        For Each r In Dati.Righe("software_non_consentiti.txt")
            dt.Rows.Add(r(0), r(1))
        Next
        Using ms As New MemoryStream
            dt.WriteXml(ms, XmlWriteMode.WriteSchema)
            Return New ServiceReference.GetDtSWNonConsentitiResponse(0, ms.ToArray())
        End Using
    End Function

    Public Function SendLogClientCandidato(request As ServiceReference.SendLogClientCandidatoRequest) As ServiceReference.SendLogClientCandidatoResponse Implements IProveValutativeWS.SendLogClientCandidato
        Dati.Salva("log_" & Path.GetFileName(request.username) & ".log", request.LogClient)
        Return New ServiceReference.SendLogClientCandidatoResponse(0)
    End Function

    ''' <summary>Il messaggio del candidato alla commissione, in ricevuti\chat_candidato.txt (token|ora|messaggio).</summary>
    Public Function SendChatMsgToCommissione(wsToken As String, ClientToken As String, Messaggio As String) As Integer Implements IProveValutativeWS.SendChatMsgToCommissione
        Dim esito As Integer = ControllaToken(wsToken, ClientToken)
        If esito = 0 Then Annota("chat_candidato.txt", ClientToken & "|" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "|" & Messaggio)
        Return esito
    End Function

    ''' <summary>I messaggi della commissione (chat_commissione.txt: token|messaggio) che il client non ha ancora letto.</summary>
    Public Function GetChatMsgCommissioneNonLetti(wsToken As String, ClientToken As String, ByRef Messaggi() As String) As Integer Implements IProveValutativeWS.GetChatMsgCommissioneNonLetti
        Dim esito As Integer = ControllaToken(wsToken, ClientToken)
        If esito <> 0 Then Return esito
        Dim letti As Integer = Dati.Righe("ricevuti/chat_letti.txt").Where(Function(r) r(0) = ClientToken).Count()
        Messaggi = Dati.Righe("chat_commissione.txt").Where(Function(r) r(0) = ClientToken).Skip(letti).Select(Function(r) r(1)).ToArray()
        For Each m In Messaggi
            Annota("chat_letti.txt", ClientToken & "|" & m)
        Next
        Return 0
    End Function

End Class

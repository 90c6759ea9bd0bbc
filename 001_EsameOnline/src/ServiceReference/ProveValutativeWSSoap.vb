' Declares the SOAP contract through which the exam client calls the remote exam service. Each
' interface method is one request-reply operation, and each is identified on the wire by an
' explicit action string made of the contract namespace followed by the operation name. Two
' calling styles coexist. Some operations list their inputs as plain parameters and return results
' through ByRef parameters plus an Integer, Boolean, String or Object return value; others carry
' everything inside a paired request type and response type. A channel or proxy created for this
' contract turns each call into a blocking exchange serialized with XmlSerializer, and Option
' Strict Off lets callers use the Object-typed results late-bound. Operation names, parameter
' names, namespaces and actions all appear in the XML sent to the server, so any edit here must
' keep them matching what the service expects.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace ServiceReference
    
    ''' <summary>
    ''' The Namespace setting becomes the XML namespace of every message and is the prefix of every
    ''' Action below. ConfigurationName is the exact string a client endpoint's contract setting
    ''' must name; if it differs, WCF cannot find the endpoint configuration for this interface. The
    ''' GeneratedCode attribute only tags the type for tooling and changes nothing at runtime.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.examservice.example/", ConfigurationName:="ServiceReference.ProveValutativeWSSoap")>  _
    Public Interface ProveValutativeWSSoap
        
        ''' <summary>
        ''' For bare-parameter operations like this one, WCF wraps the arguments in an element named
        ''' after the operation and uses each parameter name as a child element name, so renaming
        ''' wsToken or IpClientCommissione changes the XML the server receives. ReplyAction "*"
        ''' makes the client accept the reply whatever action it carries. SupportFaults lets SOAP
        ''' faults be read through the same XmlSerializer, and a fault reaches the caller as an
        ''' exception, never as a return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/resetWebServers", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function resetWebServers(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' The inputs and outputs live in the request and response types rather than in this
        ''' signature, so adding or reading a field means changing those types. The server
        ''' dispatches on the Action string, so that string must match the service's operation
        ''' exactly, whatever the VB method is called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/ImportIdGEAM", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ImportIdGEAM(ByVal request As ImportIdGEAMRequest) As ImportIdGEAMResponse
        
        ''' <summary>
        ''' Has its own Action and its own message types, separate from ImportIdGEAM. Nothing in
        ''' this contract ties the two together or fixes the order in which they are called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetIdGEAM", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetIdGEAM(ByVal request As GetIdGEAMRequest) As GetIdGEAMResponse
        
        ''' <summary>
        ''' The result comes back inside the response type, so how any returned list is shaped on
        ''' the wire is decided by that type's XmlSerializer mapping, not by this declaration.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoIdOAMCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoIdOAMCandidati(ByVal request As GetElencoIdOAMCandidatiRequest) As GetElencoIdOAMCandidatiResponse
        
        ''' <summary>
        ''' Whatever the response type holds must be representable by XmlSerializer. If a member
        ''' type cannot be mapped, the failure appears when the serializer for this operation is
        ''' built, before or during the first call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDtSWNonConsentiti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDtSWNonConsentiti(ByVal request As GetDtSWNonConsentitiRequest) As GetDtSWNonConsentitiResponse
        
        ''' <summary>
        ''' Takes the session number and the session date-time as Strings, so no DateTime conversion
        ''' happens on this side and the server receives exactly the text the caller formats.
        ''' GetSessioniTotale further down takes an Integer session number and a real DateTime
        ''' instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/BackupAzzeraDB", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function BackupAzzeraDB(ByVal wsToken As String, ByVal NSessione As String, ByVal DataOraSess As String) As Integer
        
        ''' <summary>
        ''' Request/response style. Any filtering it supports is expressed through fields of the
        ''' request type, not through parameters here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStoricoSessioni", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStoricoSessioni(ByVal request As GetStoricoSessioniRequest) As GetStoricoSessioniResponse
        
        ''' <summary>
        ''' Same shape as GetStoricoSessioni but with a distinct Action, so the server treats it as
        ''' a separate operation even if the request types carry similar fields.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStoricoCandidatiXSessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStoricoCandidatiXSessione(ByVal request As GetStoricoCandidatiXSessioneRequest) As GetStoricoCandidatiXSessioneResponse
        
        ''' <summary>
        ''' Another per-session query with its own Action. Sending its request type under the
        ''' historic-candidates Action, or the reverse, cannot happen through this interface,
        ''' because each method is bound to one Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetRicercaCandidatiXSessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRicercaCandidatiXSessione(ByVal request As GetRicercaCandidatiXSessioneRequest) As GetRicercaCandidatiXSessioneResponse
        
        ''' <summary>
        ''' Request/response style. The response type fixes how the question-and-answer data for a
        ''' session is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDomandeRispXSessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDomandeRispXSessione(ByVal request As GetDomandeRispXSessioneRequest) As GetDomandeRispXSessioneResponse
        
        ''' <summary>
        ''' Request/response style with its own Action. Its result is read only from the response
        ''' type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoDbAttivi", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoDbAttivi(ByVal request As GetElencoDbAttiviRequest) As GetElencoDbAttiviResponse
        
        ''' <summary>
        ''' Request/response style. Any aggregation happens on the server; this side only sends the
        ''' request and deserializes the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatistiche", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatistiche(ByVal request As GetStatisticheRequest) As GetStatisticheResponse
        
        ''' <summary>
        ''' Mixes both directions. Five ByVal Strings go out. descrizioneTipoEsame is ByRef, so its
        ''' current value is sent and then replaced by the value in the reply. The result is typed
        ''' Object, so its concrete type depends on what XmlSerializer can resolve from the reply,
        ''' and with Option Strict Off the caller may use it late-bound.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InizializzaDB", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InizializzaDB(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal NSessione As String, ByVal DataOraSess As String, ByVal tipoEsame As String, ByRef descrizioneTipoEsame As String) As Object
        
        ''' <summary>
        ''' Validates through a request type. SetValidaTuttiCandidati and CheckValidati below are
        ''' independent operations, and nothing in the contract makes validation precede the check;
        ''' any such order comes from the callers.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetValidazioneCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetValidazioneCandidato(ByVal request As SetValidazioneCandidatoRequest) As SetValidazioneCandidatoResponse
        
        ''' <summary>
        ''' Separate Action from the single-candidate validation, so the server runs a different
        ''' operation rather than looping over SetValidazioneCandidato.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetValidaTuttiCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetValidaTuttiCandidati(ByVal request As SetValidaTuttiCandidatiRequest) As SetValidaTuttiCandidatiResponse
        
        ''' <summary>
        ''' Only reads through its response type. Its answer reflects whatever validation calls the
        ''' server has processed when the request arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/CheckValidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckValidati(ByVal request As CheckValidatiRequest) As CheckValidatiResponse
        
        ''' <summary>
        ''' Reads through a response type. GeneraFullAudioCandidato is a separate operation, and
        ''' this contract does not make one call the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetFullAudioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetFullAudioCandidato(ByVal request As GetFullAudioCandidatoRequest) As GetFullAudioCandidatoResponse
        
        ''' <summary>
        ''' Separate Action from GetFullAudioCandidato. Each call is synchronous, so the caller's
        ''' thread waits until the server replies or the binding's timeout expires.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GeneraFullAudioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GeneraFullAudioCandidato(ByVal request As GeneraFullAudioCandidatoRequest) As GeneraFullAudioCandidatoResponse
        
        ''' <summary>
        ''' If the response carries a byte array, XmlSerializer writes it as base64 text, where
        ''' every 3 bytes become 4 characters. A 3 MB file therefore travels as about 4 MB and must
        ''' fit within the binding's maximum received message size.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/DownloadAudioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DownloadAudioCandidato(ByVal request As DownloadAudioCandidatoRequest) As DownloadAudioCandidatoResponse
        
        ''' <summary>
        ''' Request/response style. The total it reports travels in the response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetTotAudioCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTotAudioCandidati(ByVal request As GetTotAudioCandidatiRequest) As GetTotAudioCandidatiResponse
        
        ''' <summary>
        ''' Request/response style with its own Action. Any file work happens on the server side of
        ''' the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/CompressFilesAudioCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CompressFilesAudioCandidati(ByVal request As CompressFilesAudioCandidatiRequest) As CompressFilesAudioCandidatiResponse
        
        ''' <summary>
        ''' First of three GetDt queries that share one request/response pattern. Each has its own
        ''' message types and Action, so they cannot be swapped.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDtRisultati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDtRisultati(ByVal request As GetDtRisultatiRequest) As GetDtRisultatiResponse
        
        ''' <summary>
        ''' Same pattern as GetDtRisultati, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDtPrenotati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDtPrenotati(ByVal request As GetDtPrenotatiRequest) As GetDtPrenotatiResponse
        
        ''' <summary>
        ''' Same pattern as the other GetDt queries, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDtPartecipanti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDtPartecipanti(ByVal request As GetDtPartecipantiRequest) As GetDtPartecipantiResponse
        
        ''' <summary>
        ''' Request/response style. Whether anything is sent onward is decided by the server; this
        ''' side only reports what the response type carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendPecRisultatoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendPecRisultatoCandidato(ByVal request As SendPecRisultatoCandidatoRequest) As SendPecRisultatoCandidatoResponse
        
        ''' <summary>
        ''' Request/response style. The call blocks until the whole reply has been received and
        ''' deserialized.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TestDownload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestDownload(ByVal request As TestDownloadRequest) As TestDownloadResponse
        
        ''' <summary>
        ''' The upload travels inside the request type. Any byte array in it is base64-encoded on
        ''' the wire, which makes the message about a third larger than the raw data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TestUpload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestUpload(ByVal request As TestUploadRequest) As TestUploadResponse
        
        ''' <summary>
        ''' Returns a Boolean instead of the Integer that most bare-parameter operations use. A
        ''' server fault still arrives as an exception, so a False result and a failed call are
        ''' different outcomes that the caller must handle separately.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TestConnection", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestConnection(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String) As Boolean
        
        ''' <summary>
        ''' Ten ByVal parameters become ten child elements named after the parameters, including the
        ''' accented Affidabilità and Affidabilità_Esito. XML element names are compared literally,
        ''' so these spellings must match the service character for character. DataOraTest is a real
        ''' DateTime and is serialized as an xs:dateTime value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioRisultatiTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioRisultatiTestConnessione(ByVal Username As String, ByVal Password As String, ByVal DataOraTest As System.DateTime, ByVal MAC_Address As String, ByVal Download_MS As Integer, ByVal Download_Esito As Integer, ByVal Upload_MS As Integer, ByVal Upload_Esito As Integer, ByVal Affidabilità As String, ByVal Affidabilità_Esito As Integer) As Integer
        
        ''' <summary>
        ''' Foto_MS is a String while Audio_MS is an Integer, so the two timings travel as different
        ''' XML types and cannot be passed the same way by the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioRisultatiTestConnessioneAV", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioRisultatiTestConnessioneAV(ByVal IdTest As Integer, ByVal Foto_MS As String, ByVal Foto_Esito As Integer, ByVal Audio_MS As Integer, ByVal Audio_Esito As Integer) As Integer
        
        ''' <summary>
        ''' Request/response style. The attachment is carried in the request type and is subject to
        ''' the binding's message size limits.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioAllegatoTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioAllegatoTestConnessione(ByVal request As InvioAllegatoTestConnessioneRequest) As InvioAllegatoTestConnessioneResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/VerificaPrenotazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function VerificaPrenotazione(ByVal request As VerificaPrenotazioneRequest) As VerificaPrenotazioneResponse
        
        ''' <summary>
        ''' Writes through a request type. Reads are available both through GetValoreImpostazione
        ''' (request type) and through GetValoreImpostazioneWS (bare parameters with a ByRef
        ''' result), and these three are independent operations on the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetValoreImpostazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetValoreImpostazione(ByVal request As SetValoreImpostazioneRequest) As SetValoreImpostazioneResponse
        
        ''' <summary>
        ''' SendLogClientCandidato further down has a different Action, so logs sent through one are
        ''' not received by the other operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendLogClient", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendLogClient(ByVal request As SendLogClientRequest) As SendLogClientResponse
        
        ''' <summary>
        ''' Takes three Strings in a row (wsToken, IpClientCommissione, ClientToken). The same shape
        ''' recurs in SendChiusuraForzataClientCandidato and in the Start and Stop operations for
        ''' video and chat, so arguments passed in the wrong order still compile and are only
        ''' rejected, if at all, by the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/AbilitaRiavvioClientCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AbilitaRiavvioClientCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' First of three export operations (questionnaire, log, chat) that each use their own
        ''' request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/EsportaQuestionarioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EsportaQuestionarioCandidato(ByVal request As EsportaQuestionarioCandidatoRequest) As EsportaQuestionarioCandidatoResponse
        
        ''' <summary>
        ''' Same export pattern, with its own message types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/EsportaLogCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EsportaLogCandidato(ByVal request As EsportaLogCandidatoRequest) As EsportaLogCandidatoResponse
        
        ''' <summary>
        ''' Same export pattern, with its own message types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/EsportaChatCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EsportaChatCandidato(ByVal request As EsportaChatCandidatoRequest) As EsportaChatCandidatoResponse
        
        ''' <summary>
        ''' The data comes back through ByRef jsonStringResult. The caller's current string is sent
        ''' in the request as well and is overwritten with the reply's value, so it need not be
        ''' initialized, and parsing it as JSON is left to the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Sessione As String, ByVal TipoEsame As String, ByVal CodiceFiscale As String, ByRef jsonStringResult As String) As Integer
        
        ''' <summary>
        ''' Same ByRef jsonStringResult pattern as GetStatoTestConnessione, but without the
        ''' CodiceFiscale input.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoTestConnessionePerSessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoTestConnessionePerSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Sessione As String, ByVal TipoEsame As String, ByRef jsonStringResult As String) As Integer
        
        ''' <summary>
        ''' WhereString is sent as plain text. This side only XML-encodes it, so its content reaches
        ''' the server exactly as the caller built it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal WhereString As String, ByRef jsonStringResult As String) As Integer
        
        ''' <summary>
        ''' First of four test-connection reads (photo, audio, waveform image, log) that use
        ''' request/response types. Any binary content grows by about a third through base64
        ''' encoding.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetFotoTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetFotoTestConnessione(ByVal request As GetFotoTestConnessioneRequest) As GetFotoTestConnessioneResponse
        
        ''' <summary>
        ''' Same pattern as GetFotoTestConnessione, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetAudioTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAudioTestConnessione(ByVal request As GetAudioTestConnessioneRequest) As GetAudioTestConnessioneResponse
        
        ''' <summary>
        ''' Same pattern, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetImgAudioWaveTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetImgAudioWaveTestConnessione(ByVal request As GetImgAudioWaveTestConnessioneRequest) As GetImgAudioWaveTestConnessioneResponse
        
        ''' <summary>
        ''' Same pattern, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetLogTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetLogTestConnessione(ByVal request As GetLogTestConnessioneRequest) As GetLogTestConnessioneResponse
        
        ''' <summary>
        ''' Request/response style. It reads the state that SendStatoCandidato writes through a
        ''' different operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoCandidato(ByVal request As GetStatoCandidatoRequest) As GetStatoCandidatoResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetTipiEsame", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTipiEsame(ByVal request As GetTipiEsameRequest) As GetTipiEsameResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetMessaggiPredefinitiChat", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMessaggiPredefinitiChat(ByVal request As GetMessaggiPredefinitiChatRequest) As GetMessaggiPredefinitiChatResponse
        
        ''' <summary>
        ''' Has the same parameter list as GetElencoTestConnessionePerSessione. Only the Action and
        ''' the operation name differ, so the compiler cannot catch a call to the wrong one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetReportTestConnessionePerSessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetReportTestConnessionePerSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Sessione As String, ByVal TipoEsame As String, ByRef jsonStringResult As String) As Integer
        
        ''' <summary>
        ''' Same three-String shape as AbilitaRiavvioClientCandidato. The Integer return is the only
        ''' result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendChiusuraForzataClientCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendChiusuraForzataClientCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' Request/response style. The photos of many clients arrive in one reply, so the total
        ''' size must fit the binding's maximum received message size.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetUltimaFotoTuttiCandidatiByteArray", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetUltimaFotoTuttiCandidatiByteArray(ByVal request As GetUltimaFotoTuttiCandidatiByteArrayRequest) As GetUltimaFotoTuttiCandidatiByteArrayResponse
        
        ''' <summary>
        ''' NominativoCandidato is ByRef and comes back in the reply alongside the Integer result.
        ''' The other four Strings are sent only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/VerificaCredenziali", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function VerificaCredenziali(ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal ClientToken As String, ByRef NominativoCandidato As String) As Integer
        
        ''' <summary>
        ''' Separate Action from LoginAccettazione further down, so the two logins reach different
        ''' server operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/LoginAccettazioneExternal", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LoginAccettazioneExternal(ByVal request As LoginAccettazioneExternalRequest) As LoginAccettazioneExternalResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetTimeFotoAccettazioneCandidatoExternal", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTimeFotoAccettazioneCandidatoExternal(ByVal request As GetTimeFotoAccettazioneCandidatoExternalRequest) As GetTimeFotoAccettazioneCandidatoExternalResponse
        
        ''' <summary>
        ''' Request/response style. GetUltimaFotoCandidato further down is a different operation
        ''' with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetUltimaFotoCandidatoExternal", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetUltimaFotoCandidatoExternal(ByVal request As GetUltimaFotoCandidatoExternalRequest) As GetUltimaFotoCandidatoExternalResponse
        
        ''' <summary>
        ''' Unlike the AV variant, MAC_Address, FotoExt_MS and FotoExt_Esito are ByRef Strings. Each
        ''' is sent and then replaced by the reply's value, so callers that reuse these variables
        ''' afterwards see the server's values, not their own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioRisultatiTestConnessioneExternal", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioRisultatiTestConnessioneExternal(ByVal IdTest As Integer, ByRef MAC_Address As String, ByRef FotoExt_MS As String, ByRef FotoExt_Esito As String) As Integer
        
        ''' <summary>
        ''' IdTest goes out as an Integer, and the result returns through ByRef jsonStringResult
        ''' under the same round-trip rules as the other JSON-returning operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetTestConnessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTestConnessione(ByVal wsToken As String, ByVal IdTest As Integer, ByRef jsonStringResult As String) As Integer
        
        ''' <summary>
        ''' Request/response counterpart of GetStatoTestConnessione. The two have different Actions
        ''' and signatures and are not interchangeable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoTestConnessioneExt", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoTestConnessioneExt(ByVal request As GetStatoTestConnessioneExtRequest) As GetStatoTestConnessioneExtResponse
        
        ''' <summary>
        ''' Request/response style. It is separate from GetChatMsgCommissioneNonLetti, which returns
        ''' its messages through a ByRef String array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetChatMsgCommissioneNonLettiConFotoExt", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetChatMsgCommissioneNonLettiConFotoExt(ByVal request As GetChatMsgCommissioneNonLettiConFotoExtRequest) As GetChatMsgCommissioneNonLettiConFotoExtResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetUltimeFotoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetUltimeFotoCandidato(ByVal request As GetUltimeFotoCandidatoRequest) As GetUltimeFotoCandidatoResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoFotoExtCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoFotoExtCandidato(ByVal request As GetElencoFotoExtCandidatoRequest) As GetElencoFotoExtCandidatoResponse
        
        ''' <summary>
        ''' Only the two shared Strings go out, and the Integer return is the only result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/RestartTimerElapsed", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RestartTimerElapsed(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' Takes only wsToken and returns its text in ByRef jsonstring. Its lower-case s differs
        ''' from jsonString and jsonStringResult elsewhere, and because XML is case-sensitive and
        ''' parameter names become element names, each spelling must stay as the server expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetMobileAppText", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMobileAppText(ByVal wsToken As String, ByRef jsonstring As String) As Integer
        
        ''' <summary>
        ''' Returns its data through ByRef jsonString, spelled with an upper-case S as the wire
        ''' element name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoGenerazioneQuestionari", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoGenerazioneQuestionari(ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef jsonString As String) As Integer
        
        ''' <summary>
        ''' Sends through a request type; GetAllegatoAccettazione reads through a separate
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendAllegatoAccettazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendAllegatoAccettazione(ByVal request As SendAllegatoAccettazioneRequest) As SendAllegatoAccettazioneResponse
        
        ''' <summary>
        ''' Request/response style. Any binary attachment in the response grows by about a third
        ''' through base64 encoding.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetAllegatoAccettazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAllegatoAccettazione(ByVal request As GetAllegatoAccettazioneRequest) As GetAllegatoAccettazioneResponse
        
        ''' <summary>
        ''' Distinct from SendLogClient: it has a different Action and different message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendLogClientCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendLogClientCandidato(ByVal request As SendLogClientCandidatoRequest) As SendLogClientCandidatoResponse
        
        ''' <summary>
        ''' Same two-String shape as resetWebServers, with the Integer return as the only result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/resetPathAudioVideo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function resetPathAudioVideo(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' The operation name and Action are literally test in lower case, and they are part of the
        ''' wire contract like any other name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/test", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function test(ByVal request As testRequest) As testResponse
        
        ''' <summary>
        ''' Request/response style. Any time value it returns is read from the response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetServerTime", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetServerTime(ByVal request As GetServerTimeRequest) As GetServerTimeResponse
        
        ''' <summary>
        ''' Synchronous like every operation here, so the calling thread waits until the server
        ''' replies or the binding's send timeout expires. The seconds value is sent as-is, with no
        ''' range check on this side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/Attesa", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Attesa(ByVal seconds As Integer) As Boolean
        
        ''' <summary>
        ''' Separate Action from HeartBeat, with request/response types instead of ByRef outputs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/HeartBeat_AttesaInizioProva", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function HeartBeat_AttesaInizioProva(ByVal request As HeartBeat_AttesaInizioProvaRequest) As HeartBeat_AttesaInizioProvaResponse
        
        ''' <summary>
        ''' ClientRemainingTime, retCommandID, retCommandName and retObject are all ByRef and come
        ''' back with the reply, while AggTimer is a Boolean input. retObject is typed Object, so
        ''' XmlSerializer must recognize the runtime type of any value sent or received.
        ''' retCommandID is a String, but SetCommadDelivered takes an Integer CommandID, so passing
        ''' one to the other relies on late conversion: "42" becomes 42, while non-numeric text
        ''' throws InvalidCastException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/HeartBeat", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function HeartBeat(ByVal wsToken As String, ByVal ClientToken As String, ByVal AggTimer As Boolean, ByRef ClientRemainingTime As String, ByRef retCommandID As String, ByRef retCommandName As String, ByRef retObject As Object) As Integer
        
        ''' <summary>
        ''' Request/response read. GetValoreImpostazioneWS offers the same lookup through bare
        ''' parameters under a different Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetValoreImpostazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetValoreImpostazione(ByVal request As GetValoreImpostazioneRequest) As GetValoreImpostazioneResponse
        
        ''' <summary>
        ''' ValoreChiave is ByRef and is both sent and replaced by the reply. NomeChiave goes out as
        ''' plain text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetValoreImpostazioneWS", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetValoreImpostazioneWS(ByVal wsToken As String, ByVal NomeChiave As String, ByRef ValoreChiave As String) As Integer
        
        ''' <summary>
        ''' The HTML text returns through ByRef TestoHTML. It is ordinary String content,
        ''' XML-escaped on the wire and unescaped on receipt.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetMessaggioAvvioProvaImminente", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMessaggioAvvioProvaImminente(ByVal wsToken As String, ByVal TipoEsame As String, ByRef TestoHTML As String) As Integer
        
        ''' <summary>
        ''' Request/response login, kept separate from LoginAccettazioneExternal by its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/LoginAccettazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LoginAccettazione(ByVal request As LoginAccettazioneRequest) As LoginAccettazioneResponse
        
        ''' <summary>
        ''' Returns its String directly rather than through a ByRef parameter, and unlike most
        ''' operations here it takes no wsToken.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDescrizioneErrore", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDescrizioneErrore(ByVal IdErrore As Integer) As String
        
        ''' <summary>
        ''' NumQuestToGenerate is sent exactly as given; nothing on this side rejects zero or
        ''' negative counts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GeneraQuestionari", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GeneraQuestionari(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal NumQuestToGenerate As Integer) As Integer
        
        ''' <summary>
        ''' GetDomandaSpeech has the identical signature, so only the Action decides which server
        ''' operation answers. The text returns through ByRef Domanda.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDomanda", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDomanda(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Domanda As String) As Integer
        
        ''' <summary>
        ''' Same parameters and ByRef Domanda as GetDomanda, but a different Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDomandaSpeech", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDomandaSpeech(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Domanda As String) As Integer
        
        ''' <summary>
        ''' NumDomande is a ByRef Integer. Its initial value is sent too and is replaced by the
        ''' reply's value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetNumeroDomande", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetNumeroDomande(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByRef NumDomande As Integer) As Integer
        
        ''' <summary>
        ''' Unlike GetDomanda, it takes no ClientToken, and its result returns through ByRef
        ''' RisposteDomande.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetRisposteDomande", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRisposteDomande(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByRef RisposteDomande As String) As Integer
        
        ''' <summary>
        ''' Risposta is an Integer and TipoRisposta a Boolean, both sent as-is. There is no ByRef
        ''' output, so the Integer return is the only result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetRisposta", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetRisposta(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByVal Risposta As Integer, ByVal TipoRisposta As Boolean) As Integer
        
        ''' <summary>
        ''' The read counterpart of SetRisposta uses request/response types instead of bare
        ''' parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetRisposta", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRisposta(ByVal request As GetRispostaRequest) As GetRispostaResponse
        
        ''' <summary>
        ''' Request/response style; the candidate list travels in the response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoCandidati(ByVal request As GetElencoCandidatiRequest) As GetElencoCandidatiResponse
        
        ''' <summary>
        ''' Request/response style. GetUltimaFotoCandidato and GetSingleFotoCandidato are different
        ''' operations with their own Actions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetFotoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetFotoCandidato(ByVal request As GetFotoCandidatoRequest) As GetFotoCandidatoResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetUltimaFotoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetUltimaFotoCandidato(ByVal request As GetUltimaFotoCandidatoRequest) As GetUltimaFotoCandidatoResponse
        
        ''' <summary>
        ''' SetAvvioEsameNew has the identical signature under a different Action, so which one the
        ''' caller picks decides which server operation runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetAvvioEsame", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetAvvioEsame(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' Identical parameters to SetAvvioEsame; only the Action differs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetAvvioEsameNew", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetAvvioEsameNew(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' Takes IpClientCommissione and a Motivo text in addition to the tokens, while
        ''' SetTerminaEsameCandidato takes only the two tokens.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetTerminaEsame", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetTerminaEsame(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Motivo As String) As Integer
        
        ''' <summary>
        ''' Only wsToken and ClientToken go out, and the Integer return is the only result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetTerminaEsameCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetTerminaEsameCandidato(ByVal wsToken As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' Same signature as DistribuisciQuestionariCandidati; only the Action differs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/DistribuisciQuestionariCandidatiNew", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DistribuisciQuestionariCandidatiNew(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' Identical parameters to the New variant above, under its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/DistribuisciQuestionariCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DistribuisciQuestionariCandidati(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' NumeroQuestionario is a ByRef Integer and is replaced by the reply's value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetNumeroQuestionario", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetNumeroQuestionario(ByVal wsToken As String, ByVal ClientToken As String, ByRef NumeroQuestionario As Integer) As Integer
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetNumeroDataSessione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetNumeroDataSessione(ByVal request As GetNumeroDataSessioneRequest) As GetNumeroDataSessioneResponse
        
        ''' <summary>
        ''' NumeroSessione is an Integer and DataOraSessione a real DateTime serialized as
        ''' xs:dateTime. This contrasts with BackupAzzeraDB, which takes both values as Strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetSessioniTotale", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSessioniTotale(ByVal wsToken As String, ByVal NumeroSessione As Integer, ByVal DataOraSessione As System.DateTime) As Integer
        
        ''' <summary>
        ''' Request/response style. GetCandidatoPunteggio and GetPunteggioCandidato are separate
        ''' operations despite their similar names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetPunteggioCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetPunteggioCandidati(ByVal request As GetPunteggioCandidatiRequest) As GetPunteggioCandidatiResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetCandidatoPunteggio", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetCandidatoPunteggio(ByVal request As GetCandidatoPunteggioRequest) As GetCandidatoPunteggioResponse
        
        ''' <summary>
        ''' Has two ByRef outputs, Punteggio (Integer) and EsameSuperato (Boolean), which both come
        ''' back in the reply alongside the Integer return.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetPunteggioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetPunteggioCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByRef Punteggio As Integer, ByRef EsameSuperato As Boolean) As Integer
        
        ''' <summary>
        ''' AttivoSpeech is a ByRef Boolean, sent and then replaced by the reply's value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetAttivoSpeech", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAttivoSpeech(ByVal wsToken As String, ByVal ClientToken As String, ByRef AttivoSpeech As Boolean) As Integer
        
        ''' <summary>
        ''' gruppiRisposte returns as one String. Splitting or parsing it is left to the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetRisposteEsatteCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRisposteEsatteCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByRef gruppiRisposte As String) As Integer
        
        ''' <summary>
        ''' Request/response style. The photo travels in the request type, base64-encoded if it is
        ''' held as bytes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendFotoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendFotoCandidato(ByVal request As SendFotoCandidatoRequest) As SendFotoCandidatoResponse
        
        ''' <summary>
        ''' Separate Action from SendFotoCandidato, so the two photo streams reach different server
        ''' operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendFotoExternalCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendFotoExternalCandidato(ByVal request As SendFotoExternalCandidatoRequest) As SendFotoExternalCandidatoResponse
        
        ''' <summary>
        ''' Same two-String shape as TerminaAccettazione. Only the Action tells them apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/AvviaAccettazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AvviaAccettazione(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' Identical parameters to AvviaAccettazione, under its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TerminaAccettazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TerminaAccettazione(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
        
        ''' <summary>
        ''' Same three-String shape as StopVideoCandidato. GetStatoVideoRec reads the resulting
        ''' state through its own call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/StartVideoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function StartVideoCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' Identical parameters to StartVideoCandidato, under its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/StopVideoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function StopVideoCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' VideoRec is a ByRef Boolean returned with the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoVideoRec", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoVideoRec(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef VideoRec As Boolean) As Integer
        
        ''' <summary>
        ''' The operation name and Action both use the spelling SetCommadDelivered, so that spelling
        ''' must be kept for the server to match it. CommandID is an Integer here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SetCommadDelivered", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetCommadDelivered(ByVal wsToken As String, ByVal ClientToken As String, ByVal CommandID As Integer) As Integer
        
        ''' <summary>
        ''' Request/response style. The audio payload must fit the binding's message size limits
        ''' after base64 growth.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendAudioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendAudioCandidato(ByVal request As SendAudioCandidatoRequest) As SendAudioCandidatoResponse
        
        ''' <summary>
        ''' First of three list reads (audio, photo, log) that each use their own request and
        ''' response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoAudioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoAudioCandidato(ByVal request As GetElencoAudioCandidatoRequest) As GetElencoAudioCandidatoResponse
        
        ''' <summary>
        ''' Same list pattern, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoFotoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoFotoCandidato(ByVal request As GetElencoFotoCandidatoRequest) As GetElencoFotoCandidatoResponse
        
        ''' <summary>
        ''' Same list pattern, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetElencoLogCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetElencoLogCandidato(ByVal request As GetElencoLogCandidatoRequest) As GetElencoLogCandidatoResponse
        
        ''' <summary>
        ''' Request/response style. It reads a single audio item, while GetElencoAudioCandidato
        ''' lists them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetAudioCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAudioCandidato(ByVal request As GetAudioCandidatoRequest) As GetAudioCandidatoResponse
        
        ''' <summary>
        ''' Request/response style with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetSingleFotoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSingleFotoCandidato(ByVal request As GetSingleFotoCandidatoRequest) As GetSingleFotoCandidatoResponse
        
        ''' <summary>
        ''' Request/response style. The list travels in the request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendElencoCandidati", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendElencoCandidati(ByVal request As SendElencoCandidatiRequest) As SendElencoCandidatiResponse
        
        ''' <summary>
        ''' Same three-String shape as StopChatCandidato; GetStatoChat reports the outcome
        ''' separately.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/StartChatCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function StartChatCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' Identical parameters to StartChatCandidato, under its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/StopChatCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function StopChatCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer
        
        ''' <summary>
        ''' Messaggio is plain text, XML-escaped on the wire. This direction takes
        ''' IpClientCommissione, while SendChatMsgToCommissione takes only the tokens.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendChatMsgToCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendChatMsgToCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Messaggio As String) As Integer
        
        ''' <summary>
        ''' Only the tokens and the message go out, and the Integer return is the only result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendChatMsgToCommissione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendChatMsgToCommissione(ByVal wsToken As String, ByVal ClientToken As String, ByVal Messaggio As String) As Integer
        
        ''' <summary>
        ''' Messaggi is a ByRef String array, sent and then replaced by the array in the reply.
        ''' Depending on what the reply contains, it can come back as Nothing as well as empty, so
        ''' callers should handle both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetChatMsgCommissioneNonLetti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetChatMsgCommissioneNonLetti(ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String) As Integer
        
        ''' <summary>
        ''' Same ByRef array pattern as GetChatMsgCommissioneNonLetti, but with a different Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetChatMsgCandidatoNonLetti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetChatMsgCandidatoNonLetti(ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String) As Integer
        
        ''' <summary>
        ''' Request/response style. It returns the full exchange, unlike the two unread-message
        ''' reads above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetChatAllMsgCommissioneCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetChatAllMsgCommissioneCandidato(ByVal request As GetChatAllMsgCommissioneCandidatoRequest) As GetChatAllMsgCommissioneCandidatoResponse
        
        ''' <summary>
        ''' ChatEnabled is a ByRef Boolean returned with the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoChat", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoChat(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef ChatEnabled As Boolean) As Integer
        
        ''' <summary>
        ''' First of three result sends (CPOAM, GEAM, OCF), each with its own Action and message
        ''' types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendResultToCPOAM", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendResultToCPOAM(ByVal request As SendResultToCPOAMRequest) As SendResultToCPOAMResponse
        
        ''' <summary>
        ''' Same result-send pattern, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendResultToGEAM", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendResultToGEAM(ByVal request As SendResultToGEAMRequest) As SendResultToGEAMResponse
        
        ''' <summary>
        ''' Same result-send pattern, with its own types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendResultToOCF", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendResultToOCF(ByVal request As SendResultToOCFRequest) As SendResultToOCFResponse
        
        ''' <summary>
        ''' The three Booleans are sent as separate elements named BloccoWebCam, BloccoMic and
        ''' BloccoSw. GetStatoCandidato reads state back through a different operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/SendStatoCandidato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendStatoCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByVal BloccoWebCam As Boolean, ByVal BloccoMic As Boolean, ByVal BloccoSw As Boolean) As Integer
        
        ''' <summary>
        ''' Request/response style, distinct from BackupAzzeraDB, which takes bare String parameters
        ''' and returns an Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/BackupDeleteDataBase", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function BackupDeleteDataBase(ByVal request As BackupDeleteDataBaseRequest) As BackupDeleteDataBaseResponse
        
    End Interface
    
End Namespace

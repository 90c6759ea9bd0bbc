Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace ServiceReference
    
    ''' <summary>
    ''' Client proxy for the ProveValutativeWSSoap contract, built on ClientBase. Every call is
    ''' synchronous. The calling thread waits for the SOAP reply or for the binding's SendTimeout,
    ''' so a call made on the Windows Forms UI thread freezes the form for that whole time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ProveValutativeWSSoapClient
        Inherits System.ServiceModel.ClientBase(Of EsameOnline.ServiceReference.ProveValutativeWSSoap)
        Implements EsameOnline.ServiceReference.ProveValutativeWSSoap
        
        ''' <summary>
        ''' Uses the single client endpoint configured for this contract in the application
        ''' configuration. WCF throws InvalidOperationException when there is none or more than one;
        ''' in that case a named constructor is needed.
        ''' </summary>
        Public Sub New()
            ' ClientBase only reads configuration and prepares its channel factory here. No
            ' network traffic happens until the first operation, so an unreachable server is
            ' reported by that first call rather than by New.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName must match the name attribute of a client endpoint in the
        ''' configuration. An unknown name throws InvalidOperationException when the instance is
        ''' built, not at the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' Whichever constructor builds the instance, it should end with Close, or with Abort
            ' once the channel is faulted. Close on a faulted client throws
            ' CommunicationObjectFaultedException.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviours come from the named endpoint, and remoteAddress replaces only its
        ''' address. The string must be an absolute URI, otherwise building the EndpointAddress
        ''' fails with UriFormatException.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Two instances built from the same configuration name with different addresses are
            ' independent. Each opens its own channel, so a fault on one leaves the other usable.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but the address is passed already built, so it can carry an
        ''' identity or address headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' EndpointAddress is immutable, so one prepared address can be handed to several
            ' clients. Each client still opens its own channel to it.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' No configuration file is read. Timeouts, message-size quotas and security must all be
        ''' set on the binding passed in here, because nothing else supplies them.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' A BasicHttpBinding left at its defaults caps replies at 65,536 bytes and times out
            ' calls after one minute. Several byte-array operations below can exceed both.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Direct forward with no message wrapper. Both strings travel as plain operation
        ''' parameters and the server's Integer comes back unchanged. A SOAP fault arrives as
        ''' FaultException and a transport failure as CommunicationException or TimeoutException;
        ''' nothing in this class catches either.
        ''' </summary>
        Public Function resetWebServers(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.resetWebServers
            ' MyBase.Channel is the proxy ClientBase created for the contract. On first use of a
            ' never-opened instance, ClientBase opens it automatically, so the first call also
            ' pays the opening cost.
            Return MyBase.Channel.resetWebServers(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense by EditorBrowsable(Advanced) but still public. This overload is
        ''' the interface implementation, and it sends the Request object exactly as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ImportIdGEAM(ByVal request As EsameOnline.ServiceReference.ImportIdGEAMRequest) As EsameOnline.ServiceReference.ImportIdGEAMResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.ImportIdGEAM
            ' Once the channel is in the Faulted state, this line throws
            ' CommunicationObjectFaultedException on every later call through the same instance,
            ' so a new client has to be built.
            Return MyBase.Channel.ImportIdGEAM(request)
        End Function
        
        ''' <summary>
        ''' Input only: no reply field is copied back, and the only thing returned is
        ''' ImportIdGEAMResult. The lines array is serialized as passed.
        ''' </summary>
        Public Function ImportIdGEAM(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal lines() As String) As Integer
            ' A new request object is built on every call, and the class declares no fields of its
            ' own. Nothing from an earlier ImportIdGEAM survives in this instance apart from the
            ' channel.
            Dim inValue As EsameOnline.ServiceReference.ImportIdGEAMRequest = New EsameOnline.ServiceReference.ImportIdGEAMRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The request holds a reference to the caller's array, not a copy. Another thread
            ' changing its elements while this call is in progress changes what gets serialized.
            inValue.lines = lines
            ' Casting Me to the interface reaches the hidden overload that implements it. The
            ' response object is dropped once its result field has been read.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).ImportIdGEAM(inValue).ImportIdGEAMResult
        End Function
        
        ''' <summary>
        ''' Request-object form, reached by the convenience overload below through the interface
        ''' cast. A direct caller gets the whole GetIdGEAMResponse, with jsonStringResult inside it,
        ''' instead of the ByRef copy-back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetIdGEAM(ByVal request As EsameOnline.ServiceReference.GetIdGEAMRequest) As EsameOnline.ServiceReference.GetIdGEAMResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetIdGEAM
            Return MyBase.Channel.GetIdGEAM(request)
        End Function
        
        ''' <summary>
        ''' jsonStringResult goes both ways: the caller's current value is sent in the request, then
        ''' replaced with the server's value.
        ''' </summary>
        Public Function GetIdGEAM(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef jsonStringResult As String) As Integer
            ' The order of these assignments does not affect the message. Element order on the
            ' wire is fixed by the request type, not by the order the fields are set here.
            Dim inValue As EsameOnline.ServiceReference.GetIdGEAMRequest = New EsameOnline.ServiceReference.GetIdGEAMRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' A result string kept from an earlier call is uploaded whole with this request.
            ' Passing Nothing avoids sending it back.
            inValue.jsonStringResult = jsonStringResult
            ' The cast dispatches through the interface to the overload above, which calls
            ' Channel. The reply is kept in retVal so both its fields can be read from the same
            ' response.
            Dim retVal As EsameOnline.ServiceReference.GetIdGEAMResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetIdGEAM(inValue)
            ' Reached only when a reply arrived. If the call throws, jsonStringResult still holds
            ' what the caller passed in.
            jsonStringResult = retVal.jsonStringResult
            ' The Integer returned and the jsonStringResult copied just before come from one
            ' reply, so they always describe the same server answer.
            Return retVal.GetIdGEAMResult
        End Function
        
        ''' <summary>
        ''' Request-object form. It skips the ByRef handling of the overload below and hands back
        ''' the full response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoIdOAMCandidati(ByVal request As EsameOnline.ServiceReference.GetElencoIdOAMCandidatiRequest) As EsameOnline.ServiceReference.GetElencoIdOAMCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoIdOAMCandidati
            Return MyBase.Channel.GetElencoIdOAMCandidati(request)
        End Function
        
        ''' <summary>
        ''' Same in/out handling as GetIdGEAM. jsonStringResult is sent up, and it is overwritten
        ''' only on a reply.
        ''' </summary>
        Public Function GetElencoIdOAMCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef jsonStringResult As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoIdOAMCandidatiRequest = New EsameOnline.ServiceReference.GetElencoIdOAMCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The caller's current string is serialized here, so a variable reused across
            ' refreshes uploads the previous list every time.
            inValue.jsonStringResult = jsonStringResult
            Dim retVal As EsameOnline.ServiceReference.GetElencoIdOAMCandidatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoIdOAMCandidati(inValue)
            ' If the reply carries no value for this element, the caller's variable becomes
            ' Nothing, so test it before parsing the JSON text.
            jsonStringResult = retVal.jsonStringResult
            Return retVal.GetElencoIdOAMCandidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for GetDtSWNonConsentiti. The overload below fills only wsToken,
        ''' Attivo and xmlSW on it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDtSWNonConsentiti(ByVal request As EsameOnline.ServiceReference.GetDtSWNonConsentitiRequest) As EsameOnline.ServiceReference.GetDtSWNonConsentitiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDtSWNonConsentiti
            Return MyBase.Channel.GetDtSWNonConsentiti(request)
        End Function
        
        ''' <summary>
        ''' This call takes neither myHeader nor IpClientCommissione, unlike most calls in this
        ''' class. xmlSW is sent up as well as received, so pass Nothing to keep the request small.
        ''' </summary>
        Public Function GetDtSWNonConsentiti(ByVal wsToken As String, ByVal Attivo As Boolean, ByRef xmlSW() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetDtSWNonConsentitiRequest = New EsameOnline.ServiceReference.GetDtSWNonConsentitiRequest()
            inValue.wsToken = wsToken
            inValue.Attivo = Attivo
            ' With a text-encoded binding a byte array travels as base64, four characters for
            ' every three bytes. An array of 20,000 bytes left from an earlier call adds about
            ' 26,668 characters of upload before the reply even starts.
            inValue.xmlSW = xmlSW
            Dim retVal As EsameOnline.ServiceReference.GetDtSWNonConsentitiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetDtSWNonConsentiti(inValue)
            ' After a normal reply the caller's variable refers to the reply's array, which can be
            ' Nothing. Check for Nothing before reading Length.
            xmlSW = retVal.xmlSW
            Return retVal.GetDtSWNonConsentitiResult
        End Function
        
        ''' <summary>
        ''' BackupDeleteDataBase further down takes the same NSessione and DataOraSess strings plus
        ''' a myHeader. The two are separate operations of the contract.
        ''' </summary>
        Public Function BackupAzzeraDB(ByVal wsToken As String, ByVal NSessione As String, ByVal DataOraSess As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.BackupAzzeraDB
            ' Both session strings are forwarded without parsing. A date in a form the server
            ' rejects is reported only through the server's result or a fault. The calling thread
            ' waits for the whole server-side operation, bounded by SendTimeout.
            Return MyBase.Channel.BackupAzzeraDB(wsToken, NSessione, DataOraSess)
        End Function
        
        ''' <summary>
        ''' Request-object form. The overload below copies the returned history array back into the
        ''' caller's ByRef variable.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetStoricoSessioni(ByVal request As EsameOnline.ServiceReference.GetStoricoSessioniRequest) As EsameOnline.ServiceReference.GetStoricoSessioniResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStoricoSessioni
            Return MyBase.Channel.GetStoricoSessioni(request)
        End Function
        
        ''' <summary>
        ''' xmlStoricoSessioni is in/out like every wrapped ByRef array. It is replaced with the
        ''' reply bytes only when the call returns normally.
        ''' </summary>
        Public Function GetStoricoSessioni(ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlStoricoSessioni() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetStoricoSessioniRequest = New EsameOnline.ServiceReference.GetStoricoSessioniRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' A caller that keeps one variable for repeated refreshes sends the previous history
            ' back on every call. Setting it to Nothing first keeps the request down to the two
            ' strings.
            inValue.xmlStoricoSessioni = xmlStoricoSessioni
            Dim retVal As EsameOnline.ServiceReference.GetStoricoSessioniResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetStoricoSessioni(inValue)
            ' From here the caller's variable refers to the reply's array. The previous array is
            ' no longer reachable through it.
            xmlStoricoSessioni = retVal.xmlStoricoSessioni
            Return retVal.GetStoricoSessioniResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the per-session candidate history. It returns the whole response
        ''' rather than copying back one array.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetStoricoCandidatiXSessione(ByVal request As EsameOnline.ServiceReference.GetStoricoCandidatiXSessioneRequest) As EsameOnline.ServiceReference.GetStoricoCandidatiXSessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStoricoCandidatiXSessione
            ' Straight to the channel. This is the member the interface cast in the overload below
            ' reaches.
            Return MyBase.Channel.GetStoricoCandidatiXSessione(request)
        End Function
        
        ''' <summary>
        ''' Nr_Sessione is an Integer here, while DataOraSessione travels as a String. Its text
        ''' format is whatever the server accepts, and nothing here converts or checks it.
        ''' </summary>
        Public Function GetStoricoCandidatiXSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Nr_Sessione As Integer, ByVal DataOraSessione As String, ByRef xmlCandidatiXSessioni() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetStoricoCandidatiXSessioneRequest = New EsameOnline.ServiceReference.GetStoricoCandidatiXSessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The session number is sent as it is, zero or negative included. No range check
            ' happens on the client.
            inValue.Nr_Sessione = Nr_Sessione
            inValue.DataOraSessione = DataOraSessione
            ' A candidate array still held from an earlier session is uploaded with this request
            ' unless the caller clears it.
            inValue.xmlCandidatiXSessioni = xmlCandidatiXSessioni
            Dim retVal As EsameOnline.ServiceReference.GetStoricoCandidatiXSessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetStoricoCandidatiXSessione(inValue)
            ' Written only after the interface call returns normally. On an exception the caller
            ' keeps whatever array it passed.
            xmlCandidatiXSessioni = retVal.xmlCandidatiXSessioni
            Return retVal.GetStoricoCandidatiXSessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the candidate search. The overload below fills the three search
        ''' strings and the session pair on it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetRicercaCandidatiXSessione(ByVal request As EsameOnline.ServiceReference.GetRicercaCandidatiXSessioneRequest) As EsameOnline.ServiceReference.GetRicercaCandidatiXSessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetRicercaCandidatiXSessione
            Return MyBase.Channel.GetRicercaCandidatiXSessione(request)
        End Function
        
        ''' <summary>
        ''' The three search strings CognomeCa, NomeCa and CodiceFisc are sent as given, Nothing
        ''' included. Only xmlCandidatiXSessioni and the result code come back.
        ''' </summary>
        Public Function GetRicercaCandidatiXSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Nr_Sessione As Integer, ByVal DataOraSessione As String, ByVal CognomeCa As String, ByVal NomeCa As String, ByVal CodiceFisc As String, ByRef xmlCandidatiXSessioni() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetRicercaCandidatiXSessioneRequest = New EsameOnline.ServiceReference.GetRicercaCandidatiXSessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.Nr_Sessione = Nr_Sessione
            inValue.DataOraSessione = DataOraSessione
            ' Nothing and an empty string can serialize differently, as an omitted or nil element
            ' versus an empty one. The server may therefore treat them differently as search
            ' filters.
            inValue.CognomeCa = CognomeCa
            inValue.NomeCa = NomeCa
            inValue.CodiceFisc = CodiceFisc
            ' The result array from a previous search is uploaded again here unless reset to
            ' Nothing, which adds its full base64 size to the request.
            inValue.xmlCandidatiXSessioni = xmlCandidatiXSessioni
            Dim retVal As EsameOnline.ServiceReference.GetRicercaCandidatiXSessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetRicercaCandidatiXSessione(inValue)
            ' A search that matches nobody still replaces the caller's array with whatever the
            ' reply carries, possibly Nothing. Test it before reading it.
            xmlCandidatiXSessioni = retVal.xmlCandidatiXSessioni
            Return retVal.GetRicercaCandidatiXSessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the per-candidate questions and answers.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDomandeRispXSessione(ByVal request As EsameOnline.ServiceReference.GetDomandeRispXSessioneRequest) As EsameOnline.ServiceReference.GetDomandeRispXSessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDomandeRispXSessione
            ' This is the interface implementation the cast below dispatches to.
            Return MyBase.Channel.GetDomandeRispXSessione(request)
        End Function
        
        ''' <summary>
        ''' Keyed by Token_Candidato, not by ClientToken as the monitoring calls are.
        ''' xmlDomRispXCandidati is sent up and then replaced.
        ''' </summary>
        Public Function GetDomandeRispXSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Token_Candidato As String, ByRef xmlDomRispXCandidati() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetDomandeRispXSessioneRequest = New EsameOnline.ServiceReference.GetDomandeRispXSessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' Token_Candidato is copied unchanged and is a separate parameter from the ClientToken
            ' used by the candidate calls further on.
            inValue.Token_Candidato = Token_Candidato
            ' An earlier answers array is uploaded with the request when the same variable is
            ' reused across candidates.
            inValue.xmlDomRispXCandidati = xmlDomRispXCandidati
            Dim retVal As EsameOnline.ServiceReference.GetDomandeRispXSessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetDomandeRispXSessione(inValue)
            ' On a normal reply the caller's variable is replaced even if it held data for a
            ' different candidate, so keep a copy first if it is still needed.
            xmlDomRispXCandidati = retVal.xmlDomRispXCandidati
            Return retVal.GetDomandeRispXSessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the active-database list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoDbAttivi(ByVal request As EsameOnline.ServiceReference.GetElencoDbAttiviRequest) As EsameOnline.ServiceReference.GetElencoDbAttiviResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoDbAttivi
            ' Goes to the channel directly, with no copying of ByRef values.
            Return MyBase.Channel.GetElencoDbAttivi(request)
        End Function
        
        ''' <summary>
        ''' xmlElencoDB is in/out. A stale array left from an earlier call is uploaded again unless
        ''' the caller resets it to Nothing.
        ''' </summary>
        Public Function GetElencoDbAttivi(ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlElencoDB() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoDbAttiviRequest = New EsameOnline.ServiceReference.GetElencoDbAttiviRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' Whatever array the caller holds is serialized here, including one filled by the
            ' previous call.
            inValue.xmlElencoDB = xmlElencoDB
            Dim retVal As EsameOnline.ServiceReference.GetElencoDbAttiviResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoDbAttivi(inValue)
            ' On a normal reply, a Nothing in the reply becomes Nothing in the caller's variable.
            xmlElencoDB = retVal.xmlElencoDB
            Return retVal.GetElencoDbAttiviResult
        End Function
        
        ''' <summary>
        ''' Request-object form. It returns both statistic arrays inside one response object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetStatistiche(ByVal request As EsameOnline.ServiceReference.GetStatisticheRequest) As EsameOnline.ServiceReference.GetStatisticheResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatistiche
            ' Interface implementation used by the cast in the overload below.
            Return MyBase.Channel.GetStatistiche(request)
        End Function
        
        ''' <summary>
        ''' Two arrays travel both ways here. Both xmlCandidatiToStat and xmlQuestToStat are
        ''' serialized into the request and both are replaced from the reply, so passing filled
        ''' arrays doubles the upload.
        ''' </summary>
        Public Function GetStatistiche(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlCandidatiToStat() As Byte, ByRef xmlQuestToStat() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetStatisticheRequest = New EsameOnline.ServiceReference.GetStatisticheRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' If a previous call left 30,000 and 18,000 bytes in the two arrays, a text-encoded
            ' binding sends 48,000 bytes as about 64,000 base64 characters. That is close to a
            ' 65,536-byte receive quota on the server side.
            inValue.xmlCandidatiToStat = xmlCandidatiToStat
            inValue.xmlQuestToStat = xmlQuestToStat
            Dim retVal As EsameOnline.ServiceReference.GetStatisticheResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetStatistiche(inValue)
            ' The two arrays are copied one after the other from the same reply, so together they
            ' always reflect one server answer.
            xmlCandidatiToStat = retVal.xmlCandidatiToStat
            xmlQuestToStat = retVal.xmlQuestToStat
            ' Returned only after both ByRef arrays have been written back.
            Return retVal.GetStatisticheResult
        End Function
        
        ''' <summary>
        ''' The result comes back as Object, so callers need a type check or conversion before using
        ''' it; its runtime type depends on what the reply carries. descrizioneTipoEsame is ByRef on
        ''' the contract itself, so it is sent and can be overwritten.
        ''' </summary>
        Public Function InizializzaDB(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal NSessione As String, ByVal DataOraSess As String, ByVal tipoEsame As String, ByRef descrizioneTipoEsame As String) As Object Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.InizializzaDB
            ' The Object result needs a conversion before use. CInt on it throws
            ' InvalidCastException when the reply holds something that is not a number, so check
            ' the type with TypeOf first.
            Return MyBase.Channel.InizializzaDB(wsToken, IpClientCommissione, NSessione, DataOraSess, tipoEsame, descrizioneTipoEsame)
        End Function
        
        ''' <summary>
        ''' Request-object form for validating one candidate.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetValidazioneCandidato(ByVal request As EsameOnline.ServiceReference.SetValidazioneCandidatoRequest) As EsameOnline.ServiceReference.SetValidazioneCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetValidazioneCandidato
            ' The interface implementation reached by the cast below.
            Return MyBase.Channel.SetValidazioneCandidato(request)
        End Function
        
        ''' <summary>
        ''' Input only. Validazione is passed as a bare Integer with no range check here, and Note
        ''' may be Nothing.
        ''' </summary>
        Public Function SetValidazioneCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Validazione As Integer, ByVal Note As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SetValidazioneCandidatoRequest = New EsameOnline.ServiceReference.SetValidazioneCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' ClientToken picks the candidate. An unknown token reaches the server unchanged and
            ' is reported only through its result or a fault.
            inValue.ClientToken = ClientToken
            ' Values such as 1 and -1 are both sent exactly as given. Which ones the server
            ' accepts is decided on its side.
            inValue.Validazione = Validazione
            inValue.Note = Note
            ' Only SetValidazioneCandidatoResult is read from the response. Any other element it
            ' carries is discarded.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SetValidazioneCandidato(inValue).SetValidazioneCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for validating the whole session at once.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetValidaTuttiCandidati(ByVal request As EsameOnline.ServiceReference.SetValidaTuttiCandidatiRequest) As EsameOnline.ServiceReference.SetValidaTuttiCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetValidaTuttiCandidati
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.SetValidaTuttiCandidati(request)
        End Function
        
        ''' <summary>
        ''' Acts on the whole session through wsToken and IpClientCommissione. No candidate token is
        ''' involved.
        ''' </summary>
        Public Function SetValidaTuttiCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SetValidaTuttiCandidatiRequest = New EsameOnline.ServiceReference.SetValidaTuttiCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The response object is dropped once its Integer result has been read.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SetValidaTuttiCandidati(inValue).SetValidaTuttiCandidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the count of candidates not yet validated.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CheckValidati(ByVal request As EsameOnline.ServiceReference.CheckValidatiRequest) As EsameOnline.ServiceReference.CheckValidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.CheckValidati
            ' Channel call behind the interface cast below.
            Return MyBase.Channel.CheckValidati(request)
        End Function
        
        ''' <summary>
        ''' Num_Non_Validati is in/out. After a caught exception it still holds the caller's
        ''' previous count, so code that reads it after a failure sees stale data.
        ''' </summary>
        Public Function CheckValidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef Num_Non_Validati As Integer) As Integer
            Dim inValue As EsameOnline.ServiceReference.CheckValidatiRequest = New EsameOnline.ServiceReference.CheckValidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' A caller that sets Num_Non_Validati to -1 before the call can tell, after a caught
            ' exception, that no count arrived, because the value is still -1.
            inValue.Num_Non_Validati = Num_Non_Validati
            Dim retVal As EsameOnline.ServiceReference.CheckValidatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).CheckValidati(inValue)
            ' A normal reply always overwrites the count, including with 0.
            Num_Non_Validati = retVal.Num_Non_Validati
            Return retVal.CheckValidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a candidate's full audio.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetFullAudioCandidato(ByVal request As EsameOnline.ServiceReference.GetFullAudioCandidatoRequest) As EsameOnline.ServiceReference.GetFullAudioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetFullAudioCandidato
            ' Interface implementation. The response it returns still holds objAudio, with no
            ' ByRef copy-back.
            Return MyBase.Channel.GetFullAudioCandidato(request)
        End Function
        
        ''' <summary>
        ''' objAudio is in/out and can be large. A reply bigger than the binding's
        ''' MaxReceivedMessageSize, or an array longer than its reader quota MaxArrayLength, fails
        ''' the call with an exception instead of arriving truncated.
        ''' </summary>
        Public Function GetFullAudioCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef objAudio() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetFullAudioCandidatoRequest = New EsameOnline.ServiceReference.GetFullAudioCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' Pass Nothing unless the old bytes are needed. An earlier 1,000,000-byte recording
            ' would otherwise go up again as about 1,333,336 base64 characters.
            inValue.objAudio = objAudio
            Dim retVal As EsameOnline.ServiceReference.GetFullAudioCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetFullAudioCandidato(inValue)
            ' On success the caller's array is whatever the reply held. Its length is set by the
            ' server, not by the array passed in.
            objAudio = retVal.objAudio
            Return retVal.GetFullAudioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for asking the server to produce a candidate's full audio.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GeneraFullAudioCandidato(ByVal request As EsameOnline.ServiceReference.GeneraFullAudioCandidatoRequest) As EsameOnline.ServiceReference.GeneraFullAudioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GeneraFullAudioCandidato
            ' Direct channel call behind the interface.
            Return MyBase.Channel.GeneraFullAudioCandidato(request)
        End Function
        
        ''' <summary>
        ''' Input only; only the result code comes back. This call returns no audio bytes, which
        ''' arrive only through the calls that fill objAudio.
        ''' </summary>
        Public Function GeneraFullAudioCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Nominativo As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GeneraFullAudioCandidatoRequest = New EsameOnline.ServiceReference.GeneraFullAudioCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' Nominativo is sent as given. Nothing here ties it to ClientToken, so a mismatched
            ' pair reaches the server unchanged.
            inValue.Nominativo = Nominativo
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GeneraFullAudioCandidato(inValue).GeneraFullAudioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for downloading a candidate's audio.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadAudioCandidato(ByVal request As EsameOnline.ServiceReference.DownloadAudioCandidatoRequest) As EsameOnline.ServiceReference.DownloadAudioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.DownloadAudioCandidato
            ' Interface implementation reached through the cast below.
            Return MyBase.Channel.DownloadAudioCandidato(request)
        End Function
        
        ''' <summary>
        ''' Same shape and size limits as GetFullAudioCandidato. objAudio is uploaded as passed and
        ''' replaced by the reply.
        ''' </summary>
        Public Function DownloadAudioCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef objAudio() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.DownloadAudioCandidatoRequest = New EsameOnline.ServiceReference.DownloadAudioCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' Audio bytes left from another candidate are uploaded as part of this request if the
            ' same variable is reused.
            inValue.objAudio = objAudio
            Dim retVal As EsameOnline.ServiceReference.DownloadAudioCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).DownloadAudioCandidato(inValue)
            ' Replaces the caller's array only when the call returns normally.
            objAudio = retVal.objAudio
            Return retVal.DownloadAudioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the audio file count.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTotAudioCandidati(ByVal request As EsameOnline.ServiceReference.GetTotAudioCandidatiRequest) As EsameOnline.ServiceReference.GetTotAudioCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetTotAudioCandidati
            ' Channel call used by the interface cast.
            Return MyBase.Channel.GetTotAudioCandidati(request)
        End Function
        
        ''' <summary>
        ''' totFiles is in/out, and it keeps the caller's previous value if the call throws.
        ''' </summary>
        Public Function GetTotAudioCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef totFiles As Integer) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetTotAudioCandidatiRequest = New EsameOnline.ServiceReference.GetTotAudioCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' A caller that starts totFiles at 0 cannot tell a failed call from zero files without
            ' the exception, because a failure leaves the 0 in place.
            inValue.totFiles = totFiles
            Dim retVal As EsameOnline.ServiceReference.GetTotAudioCandidatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetTotAudioCandidati(inValue)
            totFiles = retVal.totFiles
            Return retVal.GetTotAudioCandidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the compressed audio archive.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CompressFilesAudioCandidati(ByVal request As EsameOnline.ServiceReference.CompressFilesAudioCandidatiRequest) As EsameOnline.ServiceReference.CompressFilesAudioCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.CompressFilesAudioCandidati
            ' Direct channel call behind the interface.
            Return MyBase.Channel.CompressFilesAudioCandidati(request)
        End Function
        
        ''' <summary>
        ''' objAudio carries the reply archive back. The same MaxReceivedMessageSize and
        ''' MaxArrayLength limits apply, and a filled incoming array is uploaded first.
        ''' </summary>
        Public Function CompressFilesAudioCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef objAudio() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.CompressFilesAudioCandidatiRequest = New EsameOnline.ServiceReference.CompressFilesAudioCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' An archive from a previous call held in objAudio is uploaded whole. With a large
            ' archive this can double the traffic of the call.
            inValue.objAudio = objAudio
            Dim retVal As EsameOnline.ServiceReference.CompressFilesAudioCandidatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).CompressFilesAudioCandidati(inValue)
            ' On success objAudio holds the reply's archive bytes.
            objAudio = retVal.objAudio
            Return retVal.CompressFilesAudioCandidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the results data.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDtRisultati(ByVal request As EsameOnline.ServiceReference.GetDtRisultatiRequest) As EsameOnline.ServiceReference.GetDtRisultatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDtRisultati
            Return MyBase.Channel.GetDtRisultati(request)
        End Function
        
        ''' <summary>
        ''' xmlRisultati is sent up and replaced. Pass Nothing when only the reply is wanted.
        ''' </summary>
        Public Function GetDtRisultati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlRisultati() As Byte) As Integer
            ' A new request per call, so nothing from an earlier results query is reused except
            ' what the caller passes in.
            Dim inValue As EsameOnline.ServiceReference.GetDtRisultatiRequest = New EsameOnline.ServiceReference.GetDtRisultatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.xmlRisultati = xmlRisultati
            Dim retVal As EsameOnline.ServiceReference.GetDtRisultatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetDtRisultati(inValue)
            ' Reached only on a normal reply.
            xmlRisultati = retVal.xmlRisultati
            Return retVal.GetDtRisultatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the booked candidates.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDtPrenotati(ByVal request As EsameOnline.ServiceReference.GetDtPrenotatiRequest) As EsameOnline.ServiceReference.GetDtPrenotatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDtPrenotati
            Return MyBase.Channel.GetDtPrenotati(request)
        End Function
        
        ''' <summary>
        ''' xmlPrenotati is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetDtPrenotati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlPrenotati() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetDtPrenotatiRequest = New EsameOnline.ServiceReference.GetDtPrenotatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' A previous bookings array is sent back unless the caller clears it first.
            inValue.xmlPrenotati = xmlPrenotati
            Dim retVal As EsameOnline.ServiceReference.GetDtPrenotatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetDtPrenotati(inValue)
            xmlPrenotati = retVal.xmlPrenotati
            Return retVal.GetDtPrenotatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the participants.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDtPartecipanti(ByVal request As EsameOnline.ServiceReference.GetDtPartecipantiRequest) As EsameOnline.ServiceReference.GetDtPartecipantiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDtPartecipanti
            Return MyBase.Channel.GetDtPartecipanti(request)
        End Function
        
        ''' <summary>
        ''' xmlPartecipanti is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetDtPartecipanti(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlPartecipanti() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetDtPartecipantiRequest = New EsameOnline.ServiceReference.GetDtPartecipantiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' Same upload rule as the other wrapped arrays: the caller's current array goes into
            ' the request.
            inValue.xmlPartecipanti = xmlPartecipanti
            Dim retVal As EsameOnline.ServiceReference.GetDtPartecipantiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetDtPartecipanti(inValue)
            ' Replaced only after the interface call returns.
            xmlPartecipanti = retVal.xmlPartecipanti
            Return retVal.GetDtPartecipantiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for sending a candidate's result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendPecRisultatoCandidato(ByVal request As EsameOnline.ServiceReference.SendPecRisultatoCandidatoRequest) As EsameOnline.ServiceReference.SendPecRisultatoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendPecRisultatoCandidato
            Return MyBase.Channel.SendPecRisultatoCandidato(request)
        End Function
        
        ''' <summary>
        ''' Input only. Five values go up and only the Integer result comes back. PasswordPEC is
        ''' copied into the request like the other strings, with no check or change here.
        ''' </summary>
        Public Function SendPecRisultatoCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal PasswordPEC As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendPecRisultatoCandidatoRequest = New EsameOnline.ServiceReference.SendPecRisultatoCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            inValue.PasswordPEC = PasswordPEC
            ' The response object is discarded after its result field is read.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendPecRisultatoCandidato(inValue).SendPecRisultatoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form of the download test.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function TestDownload(ByVal request As EsameOnline.ServiceReference.TestDownloadRequest) As EsameOnline.ServiceReference.TestDownloadResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.TestDownload
            ' Returns the whole TestDownloadResponse. The overload below unwraps its
            ' TestDownloadResult.
            Return MyBase.Channel.TestDownload(request)
        End Function
        
        ''' <summary>
        ''' Returns the bytes directly rather than through a ByRef parameter. A reply over the
        ''' binding's size quotas throws instead of returning a short array.
        ''' </summary>
        Public Function TestDownload(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String) As Byte()
            Dim inValue As EsameOnline.ServiceReference.TestDownloadRequest = New EsameOnline.ServiceReference.TestDownloadRequest()
            inValue.UserName = UserName
            inValue.Password = Password
            ' MAC_Address is any string. No format check happens on the client.
            inValue.MAC_Address = MAC_Address
            ' Under the default 65,536-byte quota, a download of more than about 49,000 bytes can
            ' already fail once base64 and the SOAP envelope are counted.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).TestDownload(inValue).TestDownloadResult
        End Function
        
        ''' <summary>
        ''' Request-object form of the upload test.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function TestUpload(ByVal request As EsameOnline.ServiceReference.TestUploadRequest) As EsameOnline.ServiceReference.TestUploadResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.TestUpload
            ' Direct channel call behind the interface cast.
            Return MyBase.Channel.TestUpload(request)
        End Function
        
        ''' <summary>
        ''' fileUpload is serialized into the request, and its size is bounded by the server's
        ''' receive quota. The Boolean result comes from the server; a transport failure throws
        ''' rather than returning False.
        ''' </summary>
        Public Function TestUpload(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String, ByVal fileUpload() As Byte) As Boolean
            Dim inValue As EsameOnline.ServiceReference.TestUploadRequest = New EsameOnline.ServiceReference.TestUploadRequest()
            inValue.UserName = UserName
            inValue.Password = Password
            inValue.MAC_Address = MAC_Address
            ' A 300,000-byte buffer travels as 400,000 base64 characters in one message. It
            ' succeeds only if the server's receive quota and this binding's SendTimeout both
            ' allow it.
            inValue.fileUpload = fileUpload
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).TestUpload(inValue).TestUploadResult
        End Function
        
        ''' <summary>
        ''' A server that cannot be reached makes this throw, not return False. Callers that treat
        ''' False as "no connection" must also catch CommunicationException and TimeoutException.
        ''' </summary>
        Public Function TestConnection(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String) As Boolean Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.TestConnection
            ' Credentials and MAC_Address are forwarded unchanged, so True or False is the
            ' server's verdict. A Stopwatch around the first call on a new instance also measures
            ' channel opening, not just the round trip.
            Return MyBase.Channel.TestConnection(UserName, Password, MAC_Address)
        End Function
        
        ''' <summary>
        ''' Download_MS, Download_Esito, Upload_MS and Upload_Esito are four Integers in a row, so a
        ''' swapped argument still compiles. Named arguments guard the order. Affidabilità is a
        ''' String while Affidabilità_Esito is an Integer.
        ''' </summary>
        Public Function InvioRisultatiTestConnessione(ByVal Username As String, ByVal Password As String, ByVal DataOraTest As Date, ByVal MAC_Address As String, ByVal Download_MS As Integer, ByVal Download_Esito As Integer, ByVal Upload_MS As Integer, ByVal Upload_Esito As Integer, ByVal Affidabilità As String, ByVal Affidabilità_Esito As Integer) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.InvioRisultatiTestConnessione
            ' DataOraTest is serialized as xs:dateTime, and its Kind decides the text. A Utc value
            ' carries Z and a Local value carries the machine's offset, so the same instant can
            ' arrive in different forms.
            Return MyBase.Channel.InvioRisultatiTestConnessione(Username, Password, DataOraTest, MAC_Address, Download_MS, Download_Esito, Upload_MS, Upload_Esito, Affidabilità, Affidabilità_Esito)
        End Function
        
        ''' <summary>
        ''' Foto_MS is a String here while Audio_MS is an Integer, so the two timings are not passed
        ''' the same way.
        ''' </summary>
        Public Function InvioRisultatiTestConnessioneAV(ByVal IdTest As Integer, ByVal Foto_MS As String, ByVal Foto_Esito As Integer, ByVal Audio_MS As Integer, ByVal Audio_Esito As Integer) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.InvioRisultatiTestConnessioneAV
            ' A photo timing of 350 ms has to be passed as the string "350", while an audio timing
            ' of 350 ms is the Integer 350. Nothing here converts between the two forms.
            Return MyBase.Channel.InvioRisultatiTestConnessioneAV(IdTest, Foto_MS, Foto_Esito, Audio_MS, Audio_Esito)
        End Function
        
        ''' <summary>
        ''' Request-object form for sending an attachment of a connection test.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function InvioAllegatoTestConnessione(ByVal request As EsameOnline.ServiceReference.InvioAllegatoTestConnessioneRequest) As EsameOnline.ServiceReference.InvioAllegatoTestConnessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.InvioAllegatoTestConnessione
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.InvioAllegatoTestConnessione(request)
        End Function
        
        ''' <summary>
        ''' IdTest, ProgressivoTest and TipoAllegato are three Integers in a row, and a swapped pair
        ''' compiles without complaint. fileUpload is serialized whole into the request.
        ''' </summary>
        Public Function InvioAllegatoTestConnessione(ByVal IdTest As Integer, ByVal ProgressivoTest As Integer, ByVal TipoAllegato As Integer, ByVal fileUpload() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.InvioAllegatoTestConnessioneRequest = New EsameOnline.ServiceReference.InvioAllegatoTestConnessioneRequest()
            inValue.IdTest = IdTest
            inValue.ProgressivoTest = ProgressivoTest
            ' TipoAllegato is sent as a bare Integer. Its meaning is settled on the server, and no
            ' check happens here.
            inValue.TipoAllegato = TipoAllegato
            ' The attachment is serialized whole into one message, so its size counts against the
            ' server's receive quota and the time against SendTimeout.
            inValue.fileUpload = fileUpload
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).InvioAllegatoTestConnessione(inValue).InvioAllegatoTestConnessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for checking a booking.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function VerificaPrenotazione(ByVal request As EsameOnline.ServiceReference.VerificaPrenotazioneRequest) As EsameOnline.ServiceReference.VerificaPrenotazioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.VerificaPrenotazione
            ' Direct channel call used through the interface.
            Return MyBase.Channel.VerificaPrenotazione(request)
        End Function
        
        ''' <summary>
        ''' Numero_Sessione and Data_Sessione are in/out strings. What the caller holds is sent, and
        ''' it is replaced only when a reply arrives.
        ''' </summary>
        Public Function VerificaPrenotazione(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal ClientToken As String, ByRef Numero_Sessione As String, ByRef Data_Sessione As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.VerificaPrenotazioneRequest = New EsameOnline.ServiceReference.VerificaPrenotazioneRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.Username = Username
            ' Username and Password are copied into the request as given.
            inValue.Password = Password
            inValue.ClientToken = ClientToken
            inValue.Numero_Sessione = Numero_Sessione
            ' Setting both session strings to Nothing before the call keeps the request from
            ' carrying values left from an earlier check.
            inValue.Data_Sessione = Data_Sessione
            Dim retVal As EsameOnline.ServiceReference.VerificaPrenotazioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).VerificaPrenotazione(inValue)
            Numero_Sessione = retVal.Numero_Sessione
            ' Both strings come from the same reply, so after a normal return they always belong
            ' to one server answer.
            Data_Sessione = retVal.Data_Sessione
            Return retVal.VerificaPrenotazioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for setting a session state value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SetValoreImpostazione(ByVal request As EsameOnline.ServiceReference.SetValoreImpostazioneRequest) As EsameOnline.ServiceReference.SetValoreImpostazioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetValoreImpostazione
            ' Channel call implementing the interface member.
            Return MyBase.Channel.SetValoreImpostazione(request)
        End Function
        
        ''' <summary>
        ''' ValoreImpostazione is an enStatoSessioni member. Enum values travel by member name in
        ''' SOAP, so renaming a member on either side breaks the exchange.
        ''' </summary>
        Public Function SetValoreImpostazione(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal ValoreImpostazione As EsameOnline.ServiceReference.enStatoSessioni) As Integer
            Dim inValue As EsameOnline.ServiceReference.SetValoreImpostazioneRequest = New EsameOnline.ServiceReference.SetValoreImpostazioneRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            ' An enStatoSessioni value that is not a defined member, such as one made by CType
            ' from an arbitrary Integer, has no name to write. Serialization then fails before
            ' anything is sent.
            inValue.ValoreImpostazione = ValoreImpostazione
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SetValoreImpostazione(inValue).SetValoreImpostazioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for sending a client log.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendLogClient(ByVal request As EsameOnline.ServiceReference.SendLogClientRequest) As EsameOnline.ServiceReference.SendLogClientResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendLogClient
            ' Direct channel call behind the interface.
            Return MyBase.Channel.SendLogClient(request)
        End Function
        
        ''' <summary>
        ''' Input only. LogClient is sent in full in one request, so its size is bounded by the
        ''' server's receive quota.
        ''' </summary>
        Public Function SendLogClient(ByVal wsToken As String, ByVal ClientToken As String, ByVal TipoLog As String, ByVal LogClient() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendLogClientRequest = New EsameOnline.ServiceReference.SendLogClientRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            ' TipoLog is a free string sent as given.
            inValue.TipoLog = TipoLog
            ' A 90,000-byte log goes up as 120,000 base64 characters in a single message, so large
            ' logs meet the server's receive quota first.
            inValue.LogClient = LogClient
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendLogClient(inValue).SendLogClientResult
        End Function
        
        ''' <summary>
        ''' Simple call forwarded straight to the channel; only the server's result code comes back.
        ''' </summary>
        Public Function AbilitaRiavvioClientCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.AbilitaRiavvioClientCandidato
            ' ClientToken selects the candidate. An unknown token is reported only through the
            ' server's result or a fault.
            Return MyBase.Channel.AbilitaRiavvioClientCandidato(wsToken, IpClientCommissione, ClientToken)
        End Function
        
        ''' <summary>
        ''' Request-object form for exporting a candidate's questionnaire.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EsportaQuestionarioCandidato(ByVal request As EsameOnline.ServiceReference.EsportaQuestionarioCandidatoRequest) As EsameOnline.ServiceReference.EsportaQuestionarioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.EsportaQuestionarioCandidato
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.EsportaQuestionarioCandidato(request)
        End Function
        
        ''' <summary>
        ''' FileByte and Nominativo are both in/out. A filled FileByte from a previous export is
        ''' uploaded again unless reset to Nothing.
        ''' </summary>
        Public Function EsportaQuestionarioCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Token As String, ByVal StampaAllQuest As Boolean, ByRef FileByte() As Byte, ByRef Nominativo As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.EsportaQuestionarioCandidatoRequest = New EsameOnline.ServiceReference.EsportaQuestionarioCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.Token = Token
            ' StampaAllQuest is a Boolean sent as given. What it changes in the export is decided
            ' by the server.
            inValue.StampaAllQuest = StampaAllQuest
            inValue.FileByte = FileByte
            ' The candidate name held by the caller is sent too, and the reply may return a
            ' different one.
            inValue.Nominativo = Nominativo
            Dim retVal As EsameOnline.ServiceReference.EsportaQuestionarioCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).EsportaQuestionarioCandidato(inValue)
            FileByte = retVal.FileByte
            ' The file bytes and the name are copied from the same reply, so a normal return
            ' leaves them consistent with each other.
            Nominativo = retVal.Nominativo
            Return retVal.EsportaQuestionarioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for exporting a candidate's log.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EsportaLogCandidato(ByVal request As EsameOnline.ServiceReference.EsportaLogCandidatoRequest) As EsameOnline.ServiceReference.EsportaLogCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.EsportaLogCandidato
            ' Direct channel call used by the interface cast.
            Return MyBase.Channel.EsportaLogCandidato(request)
        End Function
        
        ''' <summary>
        ''' Same shape as EsportaQuestionarioCandidato, with StampaAllLog as the flag. FileByte and
        ''' Nominativo are replaced only on a reply.
        ''' </summary>
        Public Function EsportaLogCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Token As String, ByVal StampaAllLog As Boolean, ByRef FileByte() As Byte, ByRef Nominativo As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.EsportaLogCandidatoRequest = New EsameOnline.ServiceReference.EsportaLogCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.Token = Token
            inValue.StampaAllLog = StampaAllLog
            ' A file from an earlier export is uploaded again here unless the variable was
            ' cleared.
            inValue.FileByte = FileByte
            inValue.Nominativo = Nominativo
            Dim retVal As EsameOnline.ServiceReference.EsportaLogCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).EsportaLogCandidato(inValue)
            FileByte = retVal.FileByte
            ' Replaced together with FileByte only after a normal reply.
            Nominativo = retVal.Nominativo
            Return retVal.EsportaLogCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for exporting a candidate's chat.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EsportaChatCandidato(ByVal request As EsameOnline.ServiceReference.EsportaChatCandidatoRequest) As EsameOnline.ServiceReference.EsportaChatCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.EsportaChatCandidato
            ' Interface implementation behind the cast below.
            Return MyBase.Channel.EsportaChatCandidato(request)
        End Function
        
        ''' <summary>
        ''' The flag here is also named StampaAllLog. FileByte and Nominativo follow the same in/out
        ''' rule as the other exports.
        ''' </summary>
        Public Function EsportaChatCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Token As String, ByVal StampaAllLog As Boolean, ByRef FileByte() As Byte, ByRef Nominativo As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.EsportaChatCandidatoRequest = New EsameOnline.ServiceReference.EsportaChatCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.Token = Token
            inValue.StampaAllLog = StampaAllLog
            ' An export file held by the caller goes into this request as well, so clear it before
            ' reusing the variable.
            inValue.FileByte = FileByte
            inValue.Nominativo = Nominativo
            Dim retVal As EsameOnline.ServiceReference.EsportaChatCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).EsportaChatCandidato(inValue)
            FileByte = retVal.FileByte
            ' On a reply both ByRef values are overwritten, and either can become Nothing.
            Nominativo = retVal.Nominativo
            Return retVal.EsportaChatCandidatoResult
        End Function
        
        ''' <summary>
        ''' jsonStringResult is ByRef on the contract itself, so WCF sends its current value and
        ''' writes the reply value back into it.
        ''' </summary>
        Public Function GetStatoTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Sessione As String, ByVal TipoEsame As String, ByVal CodiceFiscale As String, ByRef jsonStringResult As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatoTestConnessione
            ' Five strings select the candidate's test. The JSON that replaces jsonStringResult is
            ' shaped by the server, so parse it defensively.
            Return MyBase.Channel.GetStatoTestConnessione(wsToken, IpClientCommissione, Sessione, TipoEsame, CodiceFiscale, jsonStringResult)
        End Function
        
        ''' <summary>
        ''' Same ByRef in/out behaviour as GetStatoTestConnessione, without the CodiceFiscale
        ''' filter.
        ''' </summary>
        Public Function GetElencoTestConnessionePerSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Sessione As String, ByVal TipoEsame As String, ByRef jsonStringResult As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoTestConnessionePerSessione
            ' The session and exam-type strings are sent as given. A JSON text held from an
            ' earlier call goes up with them.
            Return MyBase.Channel.GetElencoTestConnessionePerSessione(wsToken, IpClientCommissione, Sessione, TipoEsame, jsonStringResult)
        End Function
        
        ''' <summary>
        ''' WhereString is sent as given, and no check happens here. jsonStringResult is ByRef on
        ''' the contract, so its current value goes up and the reply value replaces it.
        ''' </summary>
        Public Function GetElencoTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal WhereString As String, ByRef jsonStringResult As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoTestConnessione
            Return MyBase.Channel.GetElencoTestConnessione(wsToken, IpClientCommissione, WhereString, jsonStringResult)
        End Function
        
        ''' <summary>
        ''' Request-object form for one photo of a connection test.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetFotoTestConnessione(ByVal request As EsameOnline.ServiceReference.GetFotoTestConnessioneRequest) As EsameOnline.ServiceReference.GetFotoTestConnessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetFotoTestConnessione
            ' Channel call implementing the interface member.
            Return MyBase.Channel.GetFotoTestConnessione(request)
        End Function
        
        ''' <summary>
        ''' A photo is addressed by IdTest plus ProgressivoFoto. Foto is sent up and replaced.
        ''' </summary>
        Public Function GetFotoTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal IdTest As Integer, ByVal ProgressivoFoto As Integer, ByRef Foto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetFotoTestConnessioneRequest = New EsameOnline.ServiceReference.GetFotoTestConnessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.IdTest = IdTest
            ' IdTest 12 with ProgressivoFoto 1 and 2 addresses two photos of the same test.
            ' Swapping the two Integers still compiles and asks for a different photo.
            inValue.ProgressivoFoto = ProgressivoFoto
            ' An earlier photo left in Foto is uploaded with this request.
            inValue.Foto = Foto
            Dim retVal As EsameOnline.ServiceReference.GetFotoTestConnessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetFotoTestConnessione(inValue)
            ' On success Foto is the reply's array, possibly Nothing when the reply has no photo.
            Foto = retVal.Foto
            Return retVal.GetFotoTestConnessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a connection test's audio.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAudioTestConnessione(ByVal request As EsameOnline.ServiceReference.GetAudioTestConnessioneRequest) As EsameOnline.ServiceReference.GetAudioTestConnessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetAudioTestConnessione
            ' Direct channel call behind the interface.
            Return MyBase.Channel.GetAudioTestConnessione(request)
        End Function
        
        ''' <summary>
        ''' Audio is in/out and subject to the binding's size quotas on the reply.
        ''' </summary>
        Public Function GetAudioTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal IdTest As Integer, ByRef Audio() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetAudioTestConnessioneRequest = New EsameOnline.ServiceReference.GetAudioTestConnessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.IdTest = IdTest
            ' Clearing Audio before the call keeps the request down to the token, address and test
            ' id.
            inValue.Audio = Audio
            Dim retVal As EsameOnline.ServiceReference.GetAudioTestConnessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetAudioTestConnessione(inValue)
            ' Reached only when the reply arrives and fits the binding's quotas.
            Audio = retVal.Audio
            Return retVal.GetAudioTestConnessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a test's waveform image.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetImgAudioWaveTestConnessione(ByVal request As EsameOnline.ServiceReference.GetImgAudioWaveTestConnessioneRequest) As EsameOnline.ServiceReference.GetImgAudioWaveTestConnessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetImgAudioWaveTestConnessione
            ' Interface implementation reached through the cast below.
            Return MyBase.Channel.GetImgAudioWaveTestConnessione(request)
        End Function
        
        ''' <summary>
        ''' WaveImage is in/out; pass Nothing to avoid uploading an earlier image.
        ''' </summary>
        Public Function GetImgAudioWaveTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal IdTest As Integer, ByRef WaveImage() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetImgAudioWaveTestConnessioneRequest = New EsameOnline.ServiceReference.GetImgAudioWaveTestConnessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.IdTest = IdTest
            ' The image bytes the caller holds are serialized into the request.
            inValue.WaveImage = WaveImage
            Dim retVal As EsameOnline.ServiceReference.GetImgAudioWaveTestConnessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetImgAudioWaveTestConnessione(inValue)
            ' Replaced only on a normal reply.
            WaveImage = retVal.WaveImage
            Return retVal.GetImgAudioWaveTestConnessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a test's log file.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetLogTestConnessione(ByVal request As EsameOnline.ServiceReference.GetLogTestConnessioneRequest) As EsameOnline.ServiceReference.GetLogTestConnessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetLogTestConnessione
            ' Channel call used by the interface cast.
            Return MyBase.Channel.GetLogTestConnessione(request)
        End Function
        
        ''' <summary>
        ''' LogFile is in/out; pass Nothing to avoid uploading an earlier log.
        ''' </summary>
        Public Function GetLogTestConnessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal IdTest As Integer, ByRef LogFile() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetLogTestConnessioneRequest = New EsameOnline.ServiceReference.GetLogTestConnessioneRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.IdTest = IdTest
            ' A log from an earlier test is uploaded again if the variable is reused.
            inValue.LogFile = LogFile
            Dim retVal As EsameOnline.ServiceReference.GetLogTestConnessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetLogTestConnessione(inValue)
            ' After a normal return the caller holds the reply's log bytes.
            LogFile = retVal.LogFile
            Return retVal.GetLogTestConnessioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a candidate's current state.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetStatoCandidato(ByVal request As EsameOnline.ServiceReference.GetStatoCandidatoRequest) As EsameOnline.ServiceReference.GetStatoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatoCandidato
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.GetStatoCandidato(request)
        End Function
        
        ''' <summary>
        ''' Four values come back together: ChatEnabled, VideoRecEnabled, Foto and AudioLastValue.
        ''' All four are also sent up, and all keep their old values if the call throws, so a UI
        ''' bound to them shows the previous state after a failure.
        ''' </summary>
        Public Function GetStatoCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef ChatEnabled As Boolean, ByRef VideoRecEnabled As Boolean, ByRef Foto() As Byte, ByRef AudioLastValue As Integer) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetStatoCandidatoRequest = New EsameOnline.ServiceReference.GetStatoCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            inValue.ChatEnabled = ChatEnabled
            inValue.VideoRecEnabled = VideoRecEnabled
            ' A photo kept from the previous poll goes up again here. For a form refreshing every
            ' few seconds, that doubles the photo traffic of each poll.
            inValue.Foto = Foto
            ' AudioLastValue is sent as the caller's current Integer and then replaced.
            inValue.AudioLastValue = AudioLastValue
            Dim retVal As EsameOnline.ServiceReference.GetStatoCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetStatoCandidato(inValue)
            ChatEnabled = retVal.ChatEnabled
            VideoRecEnabled = retVal.VideoRecEnabled
            Foto = retVal.Foto
            ' All four values are written back in sequence from one reply, so after a normal
            ' return they describe the same moment on the server.
            AudioLastValue = retVal.AudioLastValue
            Return retVal.GetStatoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the exam type list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTipiEsame(ByVal request As EsameOnline.ServiceReference.GetTipiEsameRequest) As EsameOnline.ServiceReference.GetTipiEsameResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetTipiEsame
            ' Interface implementation behind the cast below.
            Return MyBase.Channel.GetTipiEsame(request)
        End Function
        
        ''' <summary>
        ''' tipiEsame is an in/out String, replaced only on a reply.
        ''' </summary>
        Public Function GetTipiEsame(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef tipiEsame As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetTipiEsameRequest = New EsameOnline.ServiceReference.GetTipiEsameRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The list text held by the caller is sent along with the request.
            inValue.tipiEsame = tipiEsame
            Dim retVal As EsameOnline.ServiceReference.GetTipiEsameResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetTipiEsame(inValue)
            ' After a normal reply the caller's string is the server's list, possibly Nothing.
            tipiEsame = retVal.tipiEsame
            Return retVal.GetTipiEsameResult
        End Function
        
        ''' <summary>
        ''' Request-object form for predefined chat messages.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetMessaggiPredefinitiChat(ByVal request As EsameOnline.ServiceReference.GetMessaggiPredefinitiChatRequest) As EsameOnline.ServiceReference.GetMessaggiPredefinitiChatResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetMessaggiPredefinitiChat
            ' Channel call reached through the interface cast.
            Return MyBase.Channel.GetMessaggiPredefinitiChat(request)
        End Function
        
        ''' <summary>
        ''' xmlMessaggi is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetMessaggiPredefinitiChat(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef xmlMessaggi() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetMessaggiPredefinitiChatRequest = New EsameOnline.ServiceReference.GetMessaggiPredefinitiChatRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' Same in/out upload as the other wrapped arrays.
            inValue.xmlMessaggi = xmlMessaggi
            Dim retVal As EsameOnline.ServiceReference.GetMessaggiPredefinitiChatResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetMessaggiPredefinitiChat(inValue)
            ' Replaced only when the call returns normally.
            xmlMessaggi = retVal.xmlMessaggi
            Return retVal.GetMessaggiPredefinitiChatResult
        End Function
        
        ''' <summary>
        ''' jsonStringResult is ByRef on the contract, so it is sent and overwritten by the channel.
        ''' </summary>
        Public Function GetReportTestConnessionePerSessione(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Sessione As String, ByVal TipoEsame As String, ByRef jsonStringResult As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetReportTestConnessionePerSessione
            ' Sessione and TipoEsame are plain strings, like the parameters of
            ' GetElencoTestConnessionePerSessione. The shape of the returned JSON is defined by
            ' the server.
            Return MyBase.Channel.GetReportTestConnessionePerSessione(wsToken, IpClientCommissione, Sessione, TipoEsame, jsonStringResult)
        End Function
        
        ''' <summary>
        ''' Forwards the three strings and returns the server's Integer. If the reply is lost,
        ''' TimeoutException is raised, and the client cannot tell whether the server acted.
        ''' </summary>
        Public Function SendChiusuraForzataClientCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendChiusuraForzataClientCandidato
            Return MyBase.Channel.SendChiusuraForzataClientCandidato(wsToken, IpClientCommissione, ClientToken)
        End Function
        
        ''' <summary>
        ''' Request-object form for the latest photos of all candidates.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUltimaFotoTuttiCandidatiByteArray(ByVal request As EsameOnline.ServiceReference.GetUltimaFotoTuttiCandidatiByteArrayRequest) As EsameOnline.ServiceReference.GetUltimaFotoTuttiCandidatiByteArrayResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetUltimaFotoTuttiCandidatiByteArray
            ' Direct channel call behind the interface.
            Return MyBase.Channel.GetUltimaFotoTuttiCandidatiByteArray(request)
        End Function
        
        ''' <summary>
        ''' cJsonData carries data for all candidates in one reply. This is the call most likely to
        ''' hit the binding's MaxReceivedMessageSize as candidates are added.
        ''' </summary>
        Public Function GetUltimaFotoTuttiCandidatiByteArray(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef cJsonData() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetUltimaFotoTuttiCandidatiByteArrayRequest = New EsameOnline.ServiceReference.GetUltimaFotoTuttiCandidatiByteArrayRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' Clearing cJsonData before each poll matters most here. A reply for all candidates
            ' that came back on the last poll would otherwise go up again whole.
            inValue.cJsonData = cJsonData
            Dim retVal As EsameOnline.ServiceReference.GetUltimaFotoTuttiCandidatiByteArrayResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetUltimaFotoTuttiCandidatiByteArray(inValue)
            ' On success the caller holds the reply bytes. Their growth with the number of
            ' candidates is what pushes the reply toward MaxReceivedMessageSize.
            cJsonData = retVal.cJsonData
            Return retVal.GetUltimaFotoTuttiCandidatiByteArrayResult
        End Function
        
        ''' <summary>
        ''' Unlike LoginAccettazione, no photo is sent. NominativoCandidato is ByRef on the contract
        ''' and is overwritten by the reply.
        ''' </summary>
        Public Function VerificaCredenziali(ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal ClientToken As String, ByRef NominativoCandidato As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.VerificaCredenziali
            ' NominativoCandidato's current value is sent as well. Starting with Nothing lets the
            ' caller see whether the reply filled it.
            Return MyBase.Channel.VerificaCredenziali(wsToken, Username, Password, ClientToken, NominativoCandidato)
        End Function
        
        ''' <summary>
        ''' Request-object form of the external login.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LoginAccettazioneExternal(ByVal request As EsameOnline.ServiceReference.LoginAccettazioneExternalRequest) As EsameOnline.ServiceReference.LoginAccettazioneExternalResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.LoginAccettazioneExternal
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.LoginAccettazioneExternal(request)
        End Function
        
        ''' <summary>
        ''' Same parameter list as LoginAccettazione below, but a separate operation. FotoCandidato
        ''' is serialized into the request.
        ''' </summary>
        Public Function LoginAccettazioneExternal(ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal FotoCandidato() As Byte, ByVal ClientToken As String, ByRef NominativoCandidato As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.LoginAccettazioneExternalRequest = New EsameOnline.ServiceReference.LoginAccettazioneExternalRequest()
            inValue.wsToken = wsToken
            inValue.Username = Username
            inValue.Password = Password
            ' The photo array is referenced, not copied, and is serialized whole into the request.
            inValue.FotoCandidato = FotoCandidato
            inValue.ClientToken = ClientToken
            inValue.NominativoCandidato = NominativoCandidato
            Dim retVal As EsameOnline.ServiceReference.LoginAccettazioneExternalResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).LoginAccettazioneExternal(inValue)
            ' The name is overwritten only after a normal reply.
            NominativoCandidato = retVal.NominativoCandidato
            Return retVal.LoginAccettazioneExternalResult
        End Function
        
        ''' <summary>
        ''' Request-object form for an acceptance photo and its time.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetTimeFotoAccettazioneCandidatoExternal(ByVal request As EsameOnline.ServiceReference.GetTimeFotoAccettazioneCandidatoExternalRequest) As EsameOnline.ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetTimeFotoAccettazioneCandidatoExternal
            ' Channel call behind the interface cast.
            Return MyBase.Channel.GetTimeFotoAccettazioneCandidatoExternal(request)
        End Function
        
        ''' <summary>
        ''' time is Nullable, so callers must test HasValue before reading it. Both time and foto
        ''' are sent up and replaced only when a reply arrives.
        ''' </summary>
        Public Function GetTimeFotoAccettazioneCandidatoExternal(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal token As String, ByRef time As System.Nullable(Of Date), ByRef foto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetTimeFotoAccettazioneCandidatoExternalRequest = New EsameOnline.ServiceReference.GetTimeFotoAccettazioneCandidatoExternalRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.token = token
            ' A Nothing time serializes differently from a value. Passing Nothing avoids sending
            ' back a timestamp from an earlier call.
            inValue.time = time
            inValue.foto = foto
            Dim retVal As EsameOnline.ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetTimeFotoAccettazioneCandidatoExternal(inValue)
            ' time can come back without a value. Reading .Value then throws
            ' InvalidOperationException.
            time = retVal.time
            foto = retVal.foto
            Return retVal.GetTimeFotoAccettazioneCandidatoExternalResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the latest external photo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUltimaFotoCandidatoExternal(ByVal request As EsameOnline.ServiceReference.GetUltimaFotoCandidatoExternalRequest) As EsameOnline.ServiceReference.GetUltimaFotoCandidatoExternalResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetUltimaFotoCandidatoExternal
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.GetUltimaFotoCandidatoExternal(request)
        End Function
        
        ''' <summary>
        ''' Here the order is foto then fotoExtTime, the reverse of
        ''' GetTimeFotoAccettazioneCandidatoExternal. fotoExtTime is Nullable and needs a HasValue
        ''' check.
        ''' </summary>
        Public Function GetUltimaFotoCandidatoExternal(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal token As String, ByRef foto() As Byte, ByRef fotoExtTime As System.Nullable(Of Date)) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetUltimaFotoCandidatoExternalRequest = New EsameOnline.ServiceReference.GetUltimaFotoCandidatoExternalRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.token = token
            inValue.foto = foto
            ' The photo and the nullable time are both serialized from the caller's current
            ' values.
            inValue.fotoExtTime = fotoExtTime
            Dim retVal As EsameOnline.ServiceReference.GetUltimaFotoCandidatoExternalResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetUltimaFotoCandidatoExternal(inValue)
            foto = retVal.foto
            ' Copied after foto from the same reply, so the two stay paired.
            fotoExtTime = retVal.fotoExtTime
            Return retVal.GetUltimaFotoCandidatoExternalResult
        End Function
        
        ''' <summary>
        ''' MAC_Address, FotoExt_MS and FotoExt_Esito are ByRef on the contract. The caller's
        ''' variables can therefore be overwritten by the reply even though they are passed as
        ''' results to send.
        ''' </summary>
        Public Function InvioRisultatiTestConnessioneExternal(ByVal IdTest As Integer, ByRef MAC_Address As String, ByRef FotoExt_MS As String, ByRef FotoExt_Esito As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.InvioRisultatiTestConnessioneExternal
            ' IdTest is the only ByVal argument. Passing a literal for one of the three ByRef
            ' strings is legal in VB, which uses a temporary, so any reply value for it is
            ' silently dropped.
            Return MyBase.Channel.InvioRisultatiTestConnessioneExternal(IdTest, MAC_Address, FotoExt_MS, FotoExt_Esito)
        End Function
        
        ''' <summary>
        ''' jsonStringResult is ByRef on the contract: sent, then overwritten.
        ''' </summary>
        Public Function GetTestConnessione(ByVal wsToken As String, ByVal IdTest As Integer, ByRef jsonStringResult As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetTestConnessione
            ' IdTest selects the test. The JSON written back is whatever the server returns for
            ' it.
            Return MyBase.Channel.GetTestConnessione(wsToken, IdTest, jsonStringResult)
        End Function
        
        ''' <summary>
        ''' Request-object form for the external test state.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetStatoTestConnessioneExt(ByVal request As EsameOnline.ServiceReference.GetStatoTestConnessioneExtRequest) As EsameOnline.ServiceReference.GetStatoTestConnessioneExtResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatoTestConnessioneExt
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.GetStatoTestConnessioneExt(request)
        End Function
        
        ''' <summary>
        ''' All four ByRef values go both ways. MAC_AddressExt, FotoExt_MS, FotoExt_Esito and foto
        ''' are sent, then replaced on a reply.
        ''' </summary>
        Public Function GetStatoTestConnessioneExt(ByVal wsToken As String, ByVal IdTest As Integer, ByRef MAC_AddressExt As String, ByRef FotoExt_MS As String, ByRef FotoExt_Esito As String, ByRef foto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetStatoTestConnessioneExtRequest = New EsameOnline.ServiceReference.GetStatoTestConnessioneExtRequest()
            inValue.wsToken = wsToken
            inValue.IdTest = IdTest
            inValue.MAC_AddressExt = MAC_AddressExt
            inValue.FotoExt_MS = FotoExt_MS
            inValue.FotoExt_Esito = FotoExt_Esito
            ' An earlier photo held in foto is uploaded with the three strings.
            inValue.foto = foto
            Dim retVal As EsameOnline.ServiceReference.GetStatoTestConnessioneExtResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetStatoTestConnessioneExt(inValue)
            MAC_AddressExt = retVal.MAC_AddressExt
            FotoExt_MS = retVal.FotoExt_MS
            FotoExt_Esito = retVal.FotoExt_Esito
            ' All four ByRef values are replaced from the same reply, and any of them can become
            ' Nothing.
            foto = retVal.foto
            Return retVal.GetStatoTestConnessioneExtResult
        End Function
        
        ''' <summary>
        ''' Request-object form for unread messages with the external photo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetChatMsgCommissioneNonLettiConFotoExt(ByVal request As EsameOnline.ServiceReference.GetChatMsgCommissioneNonLettiConFotoExtRequest) As EsameOnline.ServiceReference.GetChatMsgCommissioneNonLettiConFotoExtResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetChatMsgCommissioneNonLettiConFotoExt
            ' Channel call behind the interface.
            Return MyBase.Channel.GetChatMsgCommissioneNonLettiConFotoExt(request)
        End Function
        
        ''' <summary>
        ''' Messaggi, fotoExt and fotoExtBloccata all go both ways. An array of earlier messages
        ''' left in Messaggi is sent back to the server.
        ''' </summary>
        Public Function GetChatMsgCommissioneNonLettiConFotoExt(ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String, ByRef fotoExt() As Byte, ByRef fotoExtBloccata As Boolean) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetChatMsgCommissioneNonLettiConFotoExtRequest = New EsameOnline.ServiceReference.GetChatMsgCommissioneNonLettiConFotoExtRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            ' An array of five old messages left in Messaggi adds those five strings to the
            ' request.
            inValue.Messaggi = Messaggi
            inValue.fotoExt = fotoExt
            inValue.fotoExtBloccata = fotoExtBloccata
            Dim retVal As EsameOnline.ServiceReference.GetChatMsgCommissioneNonLettiConFotoExtResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetChatMsgCommissioneNonLettiConFotoExt(inValue)
            Messaggi = retVal.Messaggi
            fotoExt = retVal.fotoExt
            ' fotoExtBloccata comes from the same reply as the photo, so the flag and the bytes
            ' always match one server answer.
            fotoExtBloccata = retVal.fotoExtBloccata
            Return retVal.GetChatMsgCommissioneNonLettiConFotoExtResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the candidate's two latest photos.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUltimeFotoCandidato(ByVal request As EsameOnline.ServiceReference.GetUltimeFotoCandidatoRequest) As EsameOnline.ServiceReference.GetUltimeFotoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetUltimeFotoCandidato
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.GetUltimeFotoCandidato(request)
        End Function
        
        ''' <summary>
        ''' Returns two photos and two flags in one round trip. All four are uploaded as passed and
        ''' keep their values on failure.
        ''' </summary>
        Public Function GetUltimeFotoCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal token As String, ByRef Foto() As Byte, ByRef FotoExt() As Byte, ByRef fotoBloccata As Boolean, ByRef fotoExtBloccata As Boolean) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetUltimeFotoCandidatoRequest = New EsameOnline.ServiceReference.GetUltimeFotoCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.token = token
            inValue.Foto = Foto
            ' Two photos from the previous poll go up together here unless both variables are
            ' cleared.
            inValue.FotoExt = FotoExt
            inValue.fotoBloccata = fotoBloccata
            inValue.fotoExtBloccata = fotoExtBloccata
            Dim retVal As EsameOnline.ServiceReference.GetUltimeFotoCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetUltimeFotoCandidato(inValue)
            Foto = retVal.Foto
            FotoExt = retVal.FotoExt
            fotoBloccata = retVal.fotoBloccata
            ' The four values are written back in order from one reply. A normal return leaves
            ' them mutually consistent.
            fotoExtBloccata = retVal.fotoExtBloccata
            Return retVal.GetUltimeFotoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the list of external photos.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoFotoExtCandidato(ByVal request As EsameOnline.ServiceReference.GetElencoFotoExtCandidatoRequest) As EsameOnline.ServiceReference.GetElencoFotoExtCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoFotoExtCandidato
            ' Interface implementation reached through the cast below.
            Return MyBase.Channel.GetElencoFotoExtCandidato(request)
        End Function
        
        ''' <summary>
        ''' xmlElencoFotoExt is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetElencoFotoExtCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef xmlElencoFotoExt() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoFotoExtCandidatoRequest = New EsameOnline.ServiceReference.GetElencoFotoExtCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' A previous list array is sent back whole unless reset.
            inValue.xmlElencoFotoExt = xmlElencoFotoExt
            Dim retVal As EsameOnline.ServiceReference.GetElencoFotoExtCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoFotoExtCandidato(inValue)
            ' Replaced only when the reply arrives.
            xmlElencoFotoExt = retVal.xmlElencoFotoExt
            Return retVal.GetElencoFotoExtCandidatoResult
        End Function
        
        ''' <summary>
        ''' Two strings forwarded, Integer returned. No timer runs on the client; the call returns
        ''' when the server's reply arrives, bounded by SendTimeout.
        ''' </summary>
        Public Function RestartTimerElapsed(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.RestartTimerElapsed
            Return MyBase.Channel.RestartTimerElapsed(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' jsonstring is ByRef on the contract and is overwritten by the reply. No
        ''' IpClientCommissione is passed here.
        ''' </summary>
        Public Function GetMobileAppText(ByVal wsToken As String, ByRef jsonstring As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetMobileAppText
            ' The JSON string held by the caller goes up with wsToken and is replaced by the
            ' server's text.
            Return MyBase.Channel.GetMobileAppText(wsToken, jsonstring)
        End Function
        
        ''' <summary>
        ''' jsonString is ByRef on the contract. GeneraQuestionari further down is a separate call;
        ''' nothing here ties the two together.
        ''' </summary>
        Public Function GetStatoGenerazioneQuestionari(ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef jsonString As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatoGenerazioneQuestionari
            ' A progress check like this is a full round trip each time. Polling it every second
            ' costs one SOAP exchange per second for the whole run.
            Return MyBase.Channel.GetStatoGenerazioneQuestionari(wsToken, IpClientCommissione, jsonString)
        End Function
        
        ''' <summary>
        ''' Request-object form for sending an acceptance attachment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendAllegatoAccettazione(ByVal request As EsameOnline.ServiceReference.SendAllegatoAccettazioneRequest) As EsameOnline.ServiceReference.SendAllegatoAccettazioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendAllegatoAccettazione
            ' Channel call behind the interface cast.
            Return MyBase.Channel.SendAllegatoAccettazione(request)
        End Function
        
        ''' <summary>
        ''' Input only. File is serialized whole into the request, and TipoFile is an unchecked
        ''' Integer.
        ''' </summary>
        Public Function SendAllegatoAccettazione(ByVal wsToken As String, ByVal ClientToken As String, ByVal TipoFile As Integer, ByVal File() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendAllegatoAccettazioneRequest = New EsameOnline.ServiceReference.SendAllegatoAccettazioneRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            ' TipoFile is the same kind of Integer that GetAllegatoAccettazione takes. A value
            ' sent as 2 has to be requested back as 2.
            inValue.TipoFile = TipoFile
            ' The file is serialized whole. A 600,000-byte file becomes 800,000 base64 characters
            ' in one message.
            inValue.File = File
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendAllegatoAccettazione(inValue).SendAllegatoAccettazioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for reading an acceptance attachment back.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAllegatoAccettazione(ByVal request As EsameOnline.ServiceReference.GetAllegatoAccettazioneRequest) As EsameOnline.ServiceReference.GetAllegatoAccettazioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetAllegatoAccettazione
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.GetAllegatoAccettazione(request)
        End Function
        
        ''' <summary>
        ''' Pairs with SendAllegatoAccettazione through TipoFile. File is in/out and replaced by the
        ''' reply.
        ''' </summary>
        Public Function GetAllegatoAccettazione(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal TipoFile As Integer, ByRef File() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetAllegatoAccettazioneRequest = New EsameOnline.ServiceReference.GetAllegatoAccettazioneRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            inValue.TipoFile = TipoFile
            ' A file kept from an earlier fetch is uploaded again unless the variable is cleared.
            inValue.File = File
            Dim retVal As EsameOnline.ServiceReference.GetAllegatoAccettazioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetAllegatoAccettazione(inValue)
            ' On success the caller holds the reply's bytes, possibly Nothing.
            File = retVal.File
            Return retVal.GetAllegatoAccettazioneResult
        End Function
        
        ''' <summary>
        ''' Request-object form for sending a candidate's log.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendLogClientCandidato(ByVal request As EsameOnline.ServiceReference.SendLogClientCandidatoRequest) As EsameOnline.ServiceReference.SendLogClientCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendLogClientCandidato
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.SendLogClientCandidato(request)
        End Function
        
        ''' <summary>
        ''' Unlike SendLogClient, no wsToken or ClientToken goes with this call; only username and
        ''' the log bytes are sent.
        ''' </summary>
        Public Function SendLogClientCandidato(ByVal username As String, ByVal LogClient() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendLogClientCandidatoRequest = New EsameOnline.ServiceReference.SendLogClientCandidatoRequest()
            inValue.username = username
            ' The log array is sent whole, and its size counts against the server's receive quota.
            inValue.LogClient = LogClient
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendLogClientCandidato(inValue).SendLogClientCandidatoResult
        End Function
        
        ''' <summary>
        ''' Two strings forwarded and the server's Integer returned. No local state is touched.
        ''' </summary>
        Public Function resetPathAudioVideo(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.resetPathAudioVideo
            ' A fault here leaves this instance's channel usable only while it is not Faulted;
            ' check State before reusing it after an exception.
            Return MyBase.Channel.resetPathAudioVideo(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' The interface member test is implemented under this longer name. Calling test on this
        ''' class therefore goes to the convenience overload below, and only the interface cast
        ''' reaches this one.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ServiceReference_ProveValutativeWSSoap_test(ByVal request As EsameOnline.ServiceReference.testRequest) As EsameOnline.ServiceReference.testResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.test
            ' Channel.test is the contract member itself, so this line goes straight to the server
            ' and not to any overload of this class.
            Return MyBase.Channel.test(request)
        End Function
        
        ''' <summary>
        ''' The cast is required here. A plain test(inValue) call on Me would not resolve to the
        ''' implementing member, because that member is not named test.
        ''' </summary>
        Public Function test(ByVal myHeader As EsameOnline.ServiceReference.myHeader) As String
            Dim inValue As EsameOnline.ServiceReference.testRequest = New EsameOnline.ServiceReference.testRequest()
            ' myHeader is assigned as passed, Nothing included. Whether the server accepts the
            ' request is decided there.
            inValue.myHeader = myHeader
            ' Without the cast, test(inValue) would resolve to this same method by name and fail
            ' to compile, since it expects a myHeader and not a testRequest.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).test(inValue).testResult
        End Function
        
        ''' <summary>
        ''' Implements GetServerTime under another name, as with test. Only the interface cast
        ''' reaches it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ServiceReference_ProveValutativeWSSoap_GetServerTime(ByVal request As EsameOnline.ServiceReference.GetServerTimeRequest) As EsameOnline.ServiceReference.GetServerTimeResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetServerTime
            ' Channel call for the contract's GetServerTime. Only the cast in the overload below
            ' reaches this method.
            Return MyBase.Channel.GetServerTime(request)
        End Function
        
        ''' <summary>
        ''' The server reads the time before the reply travels back. Compared with the local clock
        ''' right after the call, the returned time lags by up to one round trip.
        ''' </summary>
        Public Function GetServerTime(ByVal myHeader As EsameOnline.ServiceReference.myHeader) As Date
            Dim inValue As EsameOnline.ServiceReference.GetServerTimeRequest = New EsameOnline.ServiceReference.GetServerTimeRequest()
            ' The header is the only input. The request carries nothing else.
            inValue.myHeader = myHeader
            ' With a 300 ms round trip and clocks in agreement, a server time read at 10:00:00.000
            ' arrives when the local clock reads up to 10:00:00.300. Offsets smaller than the
            ' round trip cannot be told apart from transit time.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetServerTime(inValue).GetServerTimeResult
        End Function
        
        ''' <summary>
        ''' The call blocks for as long as the server waits. If seconds exceeds the binding's
        ''' SendTimeout, the client throws TimeoutException even though the server may still
        ''' complete.
        ''' </summary>
        Public Function Attesa(ByVal seconds As Integer) As Boolean Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.Attesa
            ' With the one-minute default SendTimeout, Attesa(90) throws TimeoutException after
            ' about 60 seconds, while Attesa(30) returns the server's Boolean.
            Return MyBase.Channel.Attesa(seconds)
        End Function
        
        ''' <summary>
        ''' Request-object form of the heartbeat used while waiting for the exam to start.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HeartBeat_AttesaInizioProva(ByVal request As EsameOnline.ServiceReference.HeartBeat_AttesaInizioProvaRequest) As EsameOnline.ServiceReference.HeartBeat_AttesaInizioProvaResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.HeartBeat_AttesaInizioProva
            ' Direct channel call behind the interface.
            Return MyBase.Channel.HeartBeat_AttesaInizioProva(request)
        End Function
        
        ''' <summary>
        ''' StartEsame is Nullable, so it needs a HasValue check. All four ByRef values are sent up
        ''' and keep their prior values when the call throws. retCommandID comes back as a String.
        ''' </summary>
        Public Function HeartBeat_AttesaInizioProva(ByVal wsToken As String, ByVal ClientToken As String, ByRef StartRemainingTime As String, ByRef StartEsame As System.Nullable(Of Boolean), ByRef retCommandID As String, ByRef retCommandName As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.HeartBeat_AttesaInizioProvaRequest = New EsameOnline.ServiceReference.HeartBeat_AttesaInizioProvaRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            inValue.StartRemainingTime = StartRemainingTime
            ' A StartEsame of Nothing is sent differently from False, so reset it to Nothing
            ' before each poll if an old answer should not go up.
            inValue.StartEsame = StartEsame
            inValue.retCommandID = retCommandID
            ' Command id and name from the previous poll go up with the request unless cleared.
            inValue.retCommandName = retCommandName
            Dim retVal As EsameOnline.ServiceReference.HeartBeat_AttesaInizioProvaResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).HeartBeat_AttesaInizioProva(inValue)
            StartRemainingTime = retVal.StartRemainingTime
            StartEsame = retVal.StartEsame
            retCommandID = retVal.retCommandID
            ' All four values are copied from the same reply, so the command id and name always
            ' belong together.
            retCommandName = retVal.retCommandName
            Return retVal.HeartBeat_AttesaInizioProvaResult
        End Function
        
        ''' <summary>
        ''' Every ByRef here, retObject included, is in/out on the contract. retObject is typed
        ''' Object, so its runtime type depends on the reply. retCommandID is a String, while
        ''' SetCommadDelivered takes an Integer.
        ''' </summary>
        Public Function HeartBeat(ByVal wsToken As String, ByVal ClientToken As String, ByVal AggTimer As Boolean, ByRef ClientRemainingTime As String, ByRef retCommandID As String, ByRef retCommandName As String, ByRef retObject As Object) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.HeartBeat
            ' AggTimer is the only ByVal flag, and WCF writes the four ByRef values back from the
            ' reply. A retCommandID of "7" converts to 7 for SetCommadDelivered, while
            ' "3000000000" exceeds the Integer range and CInt throws OverflowException.
            Return MyBase.Channel.HeartBeat(wsToken, ClientToken, AggTimer, ClientRemainingTime, retCommandID, retCommandName, retObject)
        End Function
        
        ''' <summary>
        ''' Request-object form for reading a setting by key.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetValoreImpostazione(ByVal request As EsameOnline.ServiceReference.GetValoreImpostazioneRequest) As EsameOnline.ServiceReference.GetValoreImpostazioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetValoreImpostazione
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.GetValoreImpostazione(request)
        End Function
        
        ''' <summary>
        ''' ValoreChiave is in/out. GetValoreImpostazioneWS below reads by key without a myHeader.
        ''' </summary>
        Public Function GetValoreImpostazione(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal NomeChiave As String, ByRef ValoreChiave As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetValoreImpostazioneRequest = New EsameOnline.ServiceReference.GetValoreImpostazioneRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.NomeChiave = NomeChiave
            ' The caller's current value for the key is sent along with its name.
            inValue.ValoreChiave = ValoreChiave
            Dim retVal As EsameOnline.ServiceReference.GetValoreImpostazioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetValoreImpostazione(inValue)
            ' After a normal reply ValoreChiave is the server's text, possibly Nothing when the
            ' key has no value.
            ValoreChiave = retVal.ValoreChiave
            Return retVal.GetValoreImpostazioneResult
        End Function
        
        ''' <summary>
        ''' ValoreChiave is ByRef on the contract and is overwritten by the reply.
        ''' </summary>
        Public Function GetValoreImpostazioneWS(ByVal wsToken As String, ByVal NomeChiave As String, ByRef ValoreChiave As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetValoreImpostazioneWS
            ' NomeChiave is sent as given. A misspelt key is reported only through the result
            ' Integer or the returned value.
            Return MyBase.Channel.GetValoreImpostazioneWS(wsToken, NomeChiave, ValoreChiave)
        End Function
        
        ''' <summary>
        ''' TestoHTML is ByRef on the contract and is replaced with the server's text.
        ''' </summary>
        Public Function GetMessaggioAvvioProvaImminente(ByVal wsToken As String, ByVal TipoEsame As String, ByRef TestoHTML As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetMessaggioAvvioProvaImminente
            ' The returned markup is raw HTML. A browser control renders it, while a TextBox shows
            ' the tags.
            Return MyBase.Channel.GetMessaggioAvvioProvaImminente(wsToken, TipoEsame, TestoHTML)
        End Function
        
        ''' <summary>
        ''' Request-object form of the acceptance login.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LoginAccettazione(ByVal request As EsameOnline.ServiceReference.LoginAccettazioneRequest) As EsameOnline.ServiceReference.LoginAccettazioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.LoginAccettazione
            ' Channel call implementing the interface member.
            Return MyBase.Channel.LoginAccettazione(request)
        End Function
        
        ''' <summary>
        ''' NominativoCandidato is sent as passed and then replaced. FotoCandidato is serialized
        ''' into the request and is bounded by the server's receive quota.
        ''' </summary>
        Public Function LoginAccettazione(ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal FotoCandidato() As Byte, ByVal ClientToken As String, ByRef NominativoCandidato As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.LoginAccettazioneRequest = New EsameOnline.ServiceReference.LoginAccettazioneRequest()
            inValue.wsToken = wsToken
            inValue.Username = Username
            inValue.Password = Password
            ' A 150,000-byte photo becomes 200,000 base64 characters, which a server left at the
            ' 65,536-byte default would reject.
            inValue.FotoCandidato = FotoCandidato
            inValue.ClientToken = ClientToken
            inValue.NominativoCandidato = NominativoCandidato
            Dim retVal As EsameOnline.ServiceReference.LoginAccettazioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).LoginAccettazione(inValue)
            ' Overwritten only after the interface call returns normally.
            NominativoCandidato = retVal.NominativoCandidato
            Return retVal.LoginAccettazioneResult
        End Function
        
        ''' <summary>
        ''' Takes no wsToken. Each lookup is a separate round trip, so resolving many codes means
        ''' many calls.
        ''' </summary>
        Public Function GetDescrizioneErrore(ByVal IdErrore As Integer) As String Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDescrizioneErrore
            ' Resolving ten distinct codes costs ten round trips. The strings returned can be kept
            ' in a dictionary keyed by IdErrore and reused.
            Return MyBase.Channel.GetDescrizioneErrore(IdErrore)
        End Function
        
        ''' <summary>
        ''' NumQuestToGenerate is passed unchecked; any range rule is the server's.
        ''' </summary>
        Public Function GeneraQuestionari(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal NumQuestToGenerate As Integer) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GeneraQuestionari
            ' The count is forwarded as is, zero and negative values included. The reply's Integer
            ' is the only feedback.
            Return MyBase.Channel.GeneraQuestionari(wsToken, IpClientCommissione, NumQuestToGenerate)
        End Function
        
        ''' <summary>
        ''' Domanda is ByRef on the contract and is overwritten by the reply.
        ''' </summary>
        Public Function GetDomanda(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Domanda As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDomanda
            ' NumQuestionario and NumDomanda are adjacent Integers. Swapping them compiles and
            ' requests a different question.
            Return MyBase.Channel.GetDomanda(wsToken, ClientToken, NumQuestionario, NumDomanda, Domanda)
        End Function
        
        ''' <summary>
        ''' Same parameters as GetDomanda. Domanda is again in/out.
        ''' </summary>
        Public Function GetDomandaSpeech(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Domanda As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetDomandaSpeech
            ' Returns through Domanda the same way as GetDomanda, but as a separate contract
            ' operation.
            Return MyBase.Channel.GetDomandaSpeech(wsToken, ClientToken, NumQuestionario, NumDomanda, Domanda)
        End Function
        
        ''' <summary>
        ''' NumDomande is ByRef on the contract and is replaced on a reply.
        ''' </summary>
        Public Function GetNumeroDomande(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByRef NumDomande As Integer) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetNumeroDomande
            ' NumDomande's current value is also sent. Starting it at -1 shows after a caught
            ' exception that no count arrived.
            Return MyBase.Channel.GetNumeroDomande(wsToken, NumQuestionario, NumDomande)
        End Function
        
        ''' <summary>
        ''' RisposteDomande is ByRef on the contract, so its current text goes up and the server's
        ''' text replaces it.
        ''' </summary>
        Public Function GetRisposteDomande(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByRef RisposteDomande As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetRisposteDomande
            Return MyBase.Channel.GetRisposteDomande(wsToken, NumQuestionario, RisposteDomande)
        End Function
        
        ''' <summary>
        ''' NumQuestionario, NumDomanda and Risposta are three Integers in a row, so a swapped
        ''' argument compiles silently. Named arguments guard the order.
        ''' </summary>
        Public Function SetRisposta(ByVal wsToken As String, ByVal ClientToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByVal Risposta As Integer, ByVal TipoRisposta As Boolean) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetRisposta
            ' SetRisposta(t, c, 2, 5, 3, True) and SetRisposta(t, c, 5, 2, 3, True) both compile.
            ' The second records an answer for questionnaire 5, question 2 instead.
            Return MyBase.Channel.SetRisposta(wsToken, ClientToken, NumQuestionario, NumDomanda, Risposta, TipoRisposta)
        End Function
        
        ''' <summary>
        ''' Request-object form for reading one stored answer.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetRisposta(ByVal request As EsameOnline.ServiceReference.GetRispostaRequest) As EsameOnline.ServiceReference.GetRispostaResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetRisposta
            ' Direct channel call behind the interface.
            Return MyBase.Channel.GetRisposta(request)
        End Function
        
        ''' <summary>
        ''' Risposta and TipoRisposta are Nullable, so callers must test HasValue. Both are sent up
        ''' and keep their old values if the call throws.
        ''' </summary>
        Public Function GetRisposta(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByRef Risposta As System.Nullable(Of Integer), ByRef TipoRisposta As System.Nullable(Of Boolean)) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetRispostaRequest = New EsameOnline.ServiceReference.GetRispostaRequest()
            inValue.wsToken = wsToken
            inValue.NumQuestionario = NumQuestionario
            inValue.NumDomanda = NumDomanda
            inValue.Risposta = Risposta
            ' Both nullable values are sent as the caller holds them, and a Nothing goes up as no
            ' value.
            inValue.TipoRisposta = TipoRisposta
            Dim retVal As EsameOnline.ServiceReference.GetRispostaResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetRisposta(inValue)
            Risposta = retVal.Risposta
            ' Copied from the same reply as Risposta, so the answer and its type always match one
            ' server answer.
            TipoRisposta = retVal.TipoRisposta
            Return retVal.GetRispostaResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the candidate list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoCandidati(ByVal request As EsameOnline.ServiceReference.GetElencoCandidatiRequest) As EsameOnline.ServiceReference.GetElencoCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoCandidati
            ' Interface implementation reached through the cast below.
            Return MyBase.Channel.GetElencoCandidati(request)
        End Function
        
        ''' <summary>
        ''' ElencoCandidati and NumeroCandidati are both in/out. The count and the list come from
        ''' the same reply, and both stay unchanged on failure.
        ''' </summary>
        Public Function GetElencoCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal SoloAccettati As Boolean, ByRef ElencoCandidati As String, ByRef NumeroCandidati As Integer) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoCandidatiRequest = New EsameOnline.ServiceReference.GetElencoCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' SoloAccettati is a Boolean filter sent as given.
            inValue.SoloAccettati = SoloAccettati
            inValue.ElencoCandidati = ElencoCandidati
            ' A count from an earlier call goes up with the list unless both are reset.
            inValue.NumeroCandidati = NumeroCandidati
            Dim retVal As EsameOnline.ServiceReference.GetElencoCandidatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoCandidati(inValue)
            ElencoCandidati = retVal.ElencoCandidati
            ' The count comes from the same reply as the list. The code does not check that it
            ' equals the number of entries in the list text.
            NumeroCandidati = retVal.NumeroCandidati
            Return retVal.GetElencoCandidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a candidate's photo by tax code.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetFotoCandidato(ByVal request As EsameOnline.ServiceReference.GetFotoCandidatoRequest) As EsameOnline.ServiceReference.GetFotoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetFotoCandidato
            ' Channel call used by the interface cast.
            Return MyBase.Channel.GetFotoCandidato(request)
        End Function
        
        ''' <summary>
        ''' Codicefiscale is ByRef, so the caller's variable is overwritten with the value in the
        ''' reply, not just sent. Foto is in/out as well.
        ''' </summary>
        Public Function GetFotoCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef Codicefiscale As String, ByRef Foto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetFotoCandidatoRequest = New EsameOnline.ServiceReference.GetFotoCandidatoRequest()
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The tax code the caller passes is the lookup key sent to the server.
            inValue.Codicefiscale = Codicefiscale
            inValue.Foto = Foto
            Dim retVal As EsameOnline.ServiceReference.GetFotoCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetFotoCandidato(inValue)
            ' After a normal reply the caller's tax code variable holds the reply's value, which
            ' can differ from what was passed, for example in letter case.
            Codicefiscale = retVal.Codicefiscale
            Foto = retVal.Foto
            Return retVal.GetFotoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for a candidate's latest photo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUltimaFotoCandidato(ByVal request As EsameOnline.ServiceReference.GetUltimaFotoCandidatoRequest) As EsameOnline.ServiceReference.GetUltimaFotoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetUltimaFotoCandidato
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.GetUltimaFotoCandidato(request)
        End Function
        
        ''' <summary>
        ''' Foto and fotoBloccata are in/out and keep their prior values if the call throws.
        ''' </summary>
        Public Function GetUltimaFotoCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal token As String, ByRef Foto() As Byte, ByRef fotoBloccata As Boolean) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetUltimaFotoCandidatoRequest = New EsameOnline.ServiceReference.GetUltimaFotoCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.token = token
            ' The previous photo goes up again here unless the variable is cleared between polls.
            inValue.Foto = Foto
            inValue.fotoBloccata = fotoBloccata
            Dim retVal As EsameOnline.ServiceReference.GetUltimaFotoCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetUltimaFotoCandidato(inValue)
            Foto = retVal.Foto
            ' The flag comes from the same reply as the photo bytes.
            fotoBloccata = retVal.fotoBloccata
            Return retVal.GetUltimaFotoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Two strings forwarded and the server's Integer returned. A timeout leaves the client
        ''' unable to tell whether the server acted.
        ''' </summary>
        Public Function SetAvvioEsame(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetAvvioEsame
            Return MyBase.Channel.SetAvvioEsame(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' SetAvvioEsame above takes the same two arguments. The two are distinct operations, and
        ''' the choice between them is the caller's.
        ''' </summary>
        Public Function SetAvvioEsameNew(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetAvvioEsameNew
            ' Forwarded unchanged. The Integer is the server's answer for this operation, not for
            ' SetAvvioEsame.
            Return MyBase.Channel.SetAvvioEsameNew(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' ClientToken and Motivo are forwarded with the session pair. Motivo is free text sent as
        ''' given.
        ''' </summary>
        Public Function SetTerminaEsame(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Motivo As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetTerminaEsame
            Return MyBase.Channel.SetTerminaEsame(wsToken, IpClientCommissione, ClientToken, Motivo)
        End Function
        
        ''' <summary>
        ''' Unlike SetTerminaEsame, this takes no IpClientCommissione and no Motivo.
        ''' </summary>
        Public Function SetTerminaEsameCandidato(ByVal wsToken As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetTerminaEsameCandidato
            ' Only two strings are forwarded, so the server identifies the session from wsToken
            ' alone.
            Return MyBase.Channel.SetTerminaEsameCandidato(wsToken, ClientToken)
        End Function
        
        ''' <summary>
        ''' Same two strings as the other distribution call, but a separate contract operation with
        ''' its own result.
        ''' </summary>
        Public Function DistribuisciQuestionariCandidatiNew(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.DistribuisciQuestionariCandidatiNew
            Return MyBase.Channel.DistribuisciQuestionariCandidatiNew(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' DistribuisciQuestionariCandidatiNew above takes the same arguments. The two are distinct
        ''' operations.
        ''' </summary>
        Public Function DistribuisciQuestionariCandidati(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.DistribuisciQuestionariCandidati
            ' Forwarded as is. The returned Integer is not interpreted on the client.
            Return MyBase.Channel.DistribuisciQuestionariCandidati(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' NumeroQuestionario is ByRef on the contract and is overwritten by the reply.
        ''' </summary>
        Public Function GetNumeroQuestionario(ByVal wsToken As String, ByVal ClientToken As String, ByRef NumeroQuestionario As Integer) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetNumeroQuestionario
            ' NumeroQuestionario's current value is sent as well. A normal reply replaces it even
            ' with 0.
            Return MyBase.Channel.GetNumeroQuestionario(wsToken, ClientToken, NumeroQuestionario)
        End Function
        
        ''' <summary>
        ''' Request-object form for the current session number and date.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetNumeroDataSessione(ByVal request As EsameOnline.ServiceReference.GetNumeroDataSessioneRequest) As EsameOnline.ServiceReference.GetNumeroDataSessioneResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetNumeroDataSessione
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.GetNumeroDataSessione(request)
        End Function
        
        ''' <summary>
        ''' NumeroSessione and DataOraSessione come back as Strings and are sent up as passed.
        ''' </summary>
        Public Function GetNumeroDataSessione(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByRef NumeroSessione As String, ByRef DataOraSessione As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetNumeroDataSessioneRequest = New EsameOnline.ServiceReference.GetNumeroDataSessioneRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.NumeroSessione = NumeroSessione
            ' The caller's current strings go up, so reset them to Nothing to avoid sending stale
            ' values.
            inValue.DataOraSessione = DataOraSessione
            Dim retVal As EsameOnline.ServiceReference.GetNumeroDataSessioneResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetNumeroDataSessione(inValue)
            NumeroSessione = retVal.NumeroSessione
            ' Both are copied from the same reply, so the number and the date always belong to one
            ' session.
            DataOraSessione = retVal.DataOraSessione
            Return retVal.GetNumeroDataSessioneResult
        End Function
        
        ''' <summary>
        ''' NumeroSessione is an Integer and DataOraSessione a Date here, unlike the String pair
        ''' taken by InizializzaDB and BackupAzzeraDB.
        ''' </summary>
        Public Function GetSessioniTotale(ByVal wsToken As String, ByVal NumeroSessione As Integer, ByVal DataOraSessione As Date) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetSessioniTotale
            ' DataOraSessione is serialized as xs:dateTime, and its Kind decides whether Z, a
            ' local offset or no offset is written. The same instant can therefore reach the
            ' server as different text.
            Return MyBase.Channel.GetSessioniTotale(wsToken, NumeroSessione, DataOraSessione)
        End Function
        
        ''' <summary>
        ''' Request-object form for all candidates' scores.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetPunteggioCandidati(ByVal request As EsameOnline.ServiceReference.GetPunteggioCandidatiRequest) As EsameOnline.ServiceReference.GetPunteggioCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetPunteggioCandidati
            ' Direct channel call behind the interface cast.
            Return MyBase.Channel.GetPunteggioCandidati(request)
        End Function
        
        ''' <summary>
        ''' ElencoCandidati, NumeroCandidatiPromossi and NumeroCandidatiBocciati are in/out. All
        ''' three stay unchanged when the call throws.
        ''' </summary>
        Public Function GetPunteggioCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef ElencoCandidati As String, ByRef NumeroCandidatiPromossi As Integer, ByRef NumeroCandidatiBocciati As Integer) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetPunteggioCandidatiRequest = New EsameOnline.ServiceReference.GetPunteggioCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ElencoCandidati = ElencoCandidati
            inValue.NumeroCandidatiPromossi = NumeroCandidatiPromossi
            ' Counts left from an earlier call are sent back with the list text.
            inValue.NumeroCandidatiBocciati = NumeroCandidatiBocciati
            Dim retVal As EsameOnline.ServiceReference.GetPunteggioCandidatiResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetPunteggioCandidati(inValue)
            ElencoCandidati = retVal.ElencoCandidati
            NumeroCandidatiPromossi = retVal.NumeroCandidatiPromossi
            ' The two counts and the list are written back from one reply. The code does not check
            ' that their sum matches the list.
            NumeroCandidatiBocciati = retVal.NumeroCandidatiBocciati
            Return retVal.GetPunteggioCandidatiResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the score lookup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetCandidatoPunteggio(ByVal request As EsameOnline.ServiceReference.GetCandidatoPunteggioRequest) As EsameOnline.ServiceReference.GetCandidatoPunteggioResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetCandidatoPunteggio
            ' Channel call implementing the interface member.
            Return MyBase.Channel.GetCandidatoPunteggio(request)
        End Function
        
        ''' <summary>
        ''' TokenCandidato is ByRef and is overwritten by the reply, together with ElencoCandidati.
        ''' </summary>
        Public Function GetCandidatoPunteggio(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByRef ElencoCandidati As String, ByRef TokenCandidato As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetCandidatoPunteggioRequest = New EsameOnline.ServiceReference.GetCandidatoPunteggioRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ElencoCandidati = ElencoCandidati
            ' The caller's token goes up as part of the request and may be replaced by the reply's
            ' value.
            inValue.TokenCandidato = TokenCandidato
            Dim retVal As EsameOnline.ServiceReference.GetCandidatoPunteggioResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetCandidatoPunteggio(inValue)
            ElencoCandidati = retVal.ElencoCandidati
            ' The caller's token variable is changed here, so keep a copy if the original is
            ' needed afterwards.
            TokenCandidato = retVal.TokenCandidato
            Return retVal.GetCandidatoPunteggioResult
        End Function
        
        ''' <summary>
        ''' Punteggio and EsameSuperato are ByRef on the contract and are replaced on a reply.
        ''' </summary>
        Public Function GetPunteggioCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByRef Punteggio As Integer, ByRef EsameSuperato As Boolean) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetPunteggioCandidato
            ' Both ByRef values are sent as the caller holds them. After a normal reply they
            ' describe the same server answer.
            Return MyBase.Channel.GetPunteggioCandidato(wsToken, ClientToken, Punteggio, EsameSuperato)
        End Function
        
        ''' <summary>
        ''' AttivoSpeech is ByRef on the contract. Its current value goes up and the reply's
        ''' replaces it.
        ''' </summary>
        Public Function GetAttivoSpeech(ByVal wsToken As String, ByVal ClientToken As String, ByRef AttivoSpeech As Boolean) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetAttivoSpeech
            Return MyBase.Channel.GetAttivoSpeech(wsToken, ClientToken, AttivoSpeech)
        End Function
        
        ''' <summary>
        ''' gruppiRisposte is ByRef on the contract, so its current text is sent and then replaced
        ''' by the server's text.
        ''' </summary>
        Public Function GetRisposteEsatteCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByRef gruppiRisposte As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetRisposteEsatteCandidato
            Return MyBase.Channel.GetRisposteEsatteCandidato(wsToken, ClientToken, gruppiRisposte)
        End Function
        
        ''' <summary>
        ''' Request-object form for sending a candidate photo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendFotoCandidato(ByVal request As EsameOnline.ServiceReference.SendFotoCandidatoRequest) As EsameOnline.ServiceReference.SendFotoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendFotoCandidato
            ' Interface implementation reached through the cast below.
            Return MyBase.Channel.SendFotoCandidato(request)
        End Function
        
        ''' <summary>
        ''' Input only. Foto is serialized whole into the request.
        ''' </summary>
        Public Function SendFotoCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByVal Foto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendFotoCandidatoRequest = New EsameOnline.ServiceReference.SendFotoCandidatoRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            ' The photo is referenced, not copied. Changing the array from another thread during
            ' the call changes what is sent.
            inValue.Foto = Foto
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendFotoCandidato(inValue).SendFotoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the external photo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendFotoExternalCandidato(ByVal request As EsameOnline.ServiceReference.SendFotoExternalCandidatoRequest) As EsameOnline.ServiceReference.SendFotoExternalCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendFotoExternalCandidato
            ' Direct channel call behind the interface.
            Return MyBase.Channel.SendFotoExternalCandidato(request)
        End Function
        
        ''' <summary>
        ''' Same shape as SendFotoCandidato but a separate operation for the external photo.
        ''' </summary>
        Public Function SendFotoExternalCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByVal Foto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendFotoExternalCandidatoRequest = New EsameOnline.ServiceReference.SendFotoExternalCandidatoRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            ' The whole array goes into one message, so large images meet the server's receive
            ' quota.
            inValue.Foto = Foto
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendFotoExternalCandidato(inValue).SendFotoExternalCandidatoResult
        End Function
        
        ''' <summary>
        ''' Two strings forwarded and the server's Integer returned unchanged.
        ''' </summary>
        Public Function AvviaAccettazione(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.AvviaAccettazione
            Return MyBase.Channel.AvviaAccettazione(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' Forwarded as is. Nothing on the client records that acceptance was ended.
        ''' </summary>
        Public Function TerminaAccettazione(ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.TerminaAccettazione
            Return MyBase.Channel.TerminaAccettazione(wsToken, IpClientCommissione)
        End Function
        
        ''' <summary>
        ''' Forwarded unchanged. The video state can be read back with GetStatoVideoRec.
        ''' </summary>
        Public Function StartVideoCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.StartVideoCandidato
            Return MyBase.Channel.StartVideoCandidato(wsToken, IpClientCommissione, ClientToken)
        End Function
        
        ''' <summary>
        ''' Same three strings as StartVideoCandidato, forwarded to a separate operation.
        ''' </summary>
        Public Function StopVideoCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.StopVideoCandidato
            Return MyBase.Channel.StopVideoCandidato(wsToken, IpClientCommissione, ClientToken)
        End Function
        
        ''' <summary>
        ''' VideoRec is ByRef on the contract. GetStatoCandidato also returns VideoRecEnabled, in
        ''' the same call as the photo.
        ''' </summary>
        Public Function GetStatoVideoRec(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef VideoRec As Boolean) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatoVideoRec
            ' VideoRec's current value is sent and then replaced. A failed call leaves the
            ' caller's previous state in place.
            Return MyBase.Channel.GetStatoVideoRec(wsToken, IpClientCommissione, ClientToken, VideoRec)
        End Function
        
        ''' <summary>
        ''' CommandID is an Integer here, while HeartBeat and HeartBeat_AttesaInizioProva hand
        ''' retCommandID back as a String. The caller converts between them, and a non-numeric
        ''' string fails that conversion.
        ''' </summary>
        Public Function SetCommadDelivered(ByVal wsToken As String, ByVal ClientToken As String, ByVal CommandID As Integer) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SetCommadDelivered
            ' CommandID is sent as the Integer given. A retCommandID text of "42" must first
            ' become 42 on the caller's side.
            Return MyBase.Channel.SetCommadDelivered(wsToken, ClientToken, CommandID)
        End Function
        
        ''' <summary>
        ''' Request-object form for sending candidate audio.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendAudioCandidato(ByVal request As EsameOnline.ServiceReference.SendAudioCandidatoRequest) As EsameOnline.ServiceReference.SendAudioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendAudioCandidato
            ' Channel call implementing the interface member.
            Return MyBase.Channel.SendAudioCandidato(request)
        End Function
        
        ''' <summary>
        ''' Input only. Audio, bImageWave and waveValues all go in one request, so their combined
        ''' size is bounded by the server's receive quota.
        ''' </summary>
        Public Function SendAudioCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByVal Audio() As Byte, ByVal bImageWave() As Byte, ByVal waveValues As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendAudioCandidatoRequest = New EsameOnline.ServiceReference.SendAudioCandidatoRequest()
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            inValue.Audio = Audio
            inValue.bImageWave = bImageWave
            ' waveValues is a free string sent as given. A 60,000-byte audio plus a 15,000-byte
            ' image together travel as about 100,000 base64 characters, before waveValues.
            inValue.waveValues = waveValues
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendAudioCandidato(inValue).SendAudioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the audio list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoAudioCandidato(ByVal request As EsameOnline.ServiceReference.GetElencoAudioCandidatoRequest) As EsameOnline.ServiceReference.GetElencoAudioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoAudioCandidato
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.GetElencoAudioCandidato(request)
        End Function
        
        ''' <summary>
        ''' xmlElencoAudio is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetElencoAudioCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef xmlElencoAudio() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoAudioCandidatoRequest = New EsameOnline.ServiceReference.GetElencoAudioCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' An earlier list array goes up whole unless reset.
            inValue.xmlElencoAudio = xmlElencoAudio
            Dim retVal As EsameOnline.ServiceReference.GetElencoAudioCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoAudioCandidato(inValue)
            ' Replaced only on a normal reply.
            xmlElencoAudio = retVal.xmlElencoAudio
            Return retVal.GetElencoAudioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the photo list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoFotoCandidato(ByVal request As EsameOnline.ServiceReference.GetElencoFotoCandidatoRequest) As EsameOnline.ServiceReference.GetElencoFotoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoFotoCandidato
            ' Direct channel call behind the interface.
            Return MyBase.Channel.GetElencoFotoCandidato(request)
        End Function
        
        ''' <summary>
        ''' xmlElencoFoto is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetElencoFotoCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef xmlElencoFoto() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoFotoCandidatoRequest = New EsameOnline.ServiceReference.GetElencoFotoCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' Same upload rule: the caller's current array is serialized into the request.
            inValue.xmlElencoFoto = xmlElencoFoto
            Dim retVal As EsameOnline.ServiceReference.GetElencoFotoCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoFotoCandidato(inValue)
            ' After a normal reply the caller holds the reply's list bytes, possibly Nothing.
            xmlElencoFoto = retVal.xmlElencoFoto
            Return retVal.GetElencoFotoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for the log list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetElencoLogCandidato(ByVal request As EsameOnline.ServiceReference.GetElencoLogCandidatoRequest) As EsameOnline.ServiceReference.GetElencoLogCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetElencoLogCandidato
            ' Channel call used by the interface cast.
            Return MyBase.Channel.GetElencoLogCandidato(request)
        End Function
        
        ''' <summary>
        ''' xmlElencoLog is in/out like the other wrapped byte arrays.
        ''' </summary>
        Public Function GetElencoLogCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef xmlElencoLog() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetElencoLogCandidatoRequest = New EsameOnline.ServiceReference.GetElencoLogCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' A list held from another candidate goes up again if the same variable is reused.
            inValue.xmlElencoLog = xmlElencoLog
            Dim retVal As EsameOnline.ServiceReference.GetElencoLogCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetElencoLogCandidato(inValue)
            ' Written back only when the call returns normally.
            xmlElencoLog = retVal.xmlElencoLog
            Return retVal.GetElencoLogCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for one audio item.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAudioCandidato(ByVal request As EsameOnline.ServiceReference.GetAudioCandidatoRequest) As EsameOnline.ServiceReference.GetAudioCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetAudioCandidato
            ' Interface implementation behind the cast below.
            Return MyBase.Channel.GetAudioCandidato(request)
        End Function
        
        ''' <summary>
        ''' IdAudioObject selects one item. AudioObject is in/out and is subject to the reply size
        ''' quotas.
        ''' </summary>
        Public Function GetAudioCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal IdAudioObject As Integer, ByRef AudioObject() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetAudioCandidatoRequest = New EsameOnline.ServiceReference.GetAudioCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' IdAudioObject is sent unchecked. An id from another candidate's list is passed to
            ' the server as is.
            inValue.IdAudioObject = IdAudioObject
            inValue.AudioObject = AudioObject
            Dim retVal As EsameOnline.ServiceReference.GetAudioCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetAudioCandidato(inValue)
            ' On success the caller holds the audio bytes from the reply.
            AudioObject = retVal.AudioObject
            Return retVal.GetAudioCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for one photo item.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetSingleFotoCandidato(ByVal request As EsameOnline.ServiceReference.GetSingleFotoCandidatoRequest) As EsameOnline.ServiceReference.GetSingleFotoCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetSingleFotoCandidato
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.GetSingleFotoCandidato(request)
        End Function
        
        ''' <summary>
        ''' IdFotoObject selects one item. FotoObject is in/out.
        ''' </summary>
        Public Function GetSingleFotoCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal IdFotoObject As Integer, ByRef FotoObject() As Byte) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetSingleFotoCandidatoRequest = New EsameOnline.ServiceReference.GetSingleFotoCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            inValue.ClientToken = ClientToken
            ' IdFotoObject is sent as given, and any check happens on the server.
            inValue.IdFotoObject = IdFotoObject
            inValue.FotoObject = FotoObject
            Dim retVal As EsameOnline.ServiceReference.GetSingleFotoCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetSingleFotoCandidato(inValue)
            ' Replaced only after the interface call returns normally.
            FotoObject = retVal.FotoObject
            Return retVal.GetSingleFotoCandidatoResult
        End Function
        
        ''' <summary>
        ''' Request-object form for sending the candidate list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendElencoCandidati(ByVal request As EsameOnline.ServiceReference.SendElencoCandidatiRequest) As EsameOnline.ServiceReference.SendElencoCandidatiResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendElencoCandidati
            ' Channel call reached through the interface.
            Return MyBase.Channel.SendElencoCandidati(request)
        End Function
        
        ''' <summary>
        ''' Input only. JsonStringElenco is sent as given, with no validation here.
        ''' </summary>
        Public Function SendElencoCandidati(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal JsonStringElenco As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendElencoCandidatiRequest = New EsameOnline.ServiceReference.SendElencoCandidatiRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The JSON text is sent exactly as given, and its size counts against the server's
            ' receive quota.
            inValue.JsonStringElenco = JsonStringElenco
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendElencoCandidati(inValue).SendElencoCandidatiResult
        End Function
        
        ''' <summary>
        ''' Forwarded unchanged. GetStatoChat reads the chat state back.
        ''' </summary>
        Public Function StartChatCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.StartChatCandidato
            Return MyBase.Channel.StartChatCandidato(wsToken, IpClientCommissione, ClientToken)
        End Function
        
        ''' <summary>
        ''' Same three strings as StartChatCandidato, forwarded to a separate operation.
        ''' </summary>
        Public Function StopChatCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.StopChatCandidato
            Return MyBase.Channel.StopChatCandidato(wsToken, IpClientCommissione, ClientToken)
        End Function
        
        ''' <summary>
        ''' Messaggio is free text sent as given.
        ''' </summary>
        Public Function SendChatMsgToCandidato(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Messaggio As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendChatMsgToCandidato
            Return MyBase.Channel.SendChatMsgToCandidato(wsToken, IpClientCommissione, ClientToken, Messaggio)
        End Function
        
        ''' <summary>
        ''' Unlike the message to the candidate, no IpClientCommissione goes with this call.
        ''' </summary>
        Public Function SendChatMsgToCommissione(ByVal wsToken As String, ByVal ClientToken As String, ByVal Messaggio As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendChatMsgToCommissione
            Return MyBase.Channel.SendChatMsgToCommissione(wsToken, ClientToken, Messaggio)
        End Function
        
        ''' <summary>
        ''' Messaggi is ByRef on the contract, so whatever array the caller holds is sent and then
        ''' replaced.
        ''' </summary>
        Public Function GetChatMsgCommissioneNonLetti(ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetChatMsgCommissioneNonLetti
            ' Clearing Messaggi before each poll keeps already-read messages out of the request.
            Return MyBase.Channel.GetChatMsgCommissioneNonLetti(wsToken, ClientToken, Messaggi)
        End Function
        
        ''' <summary>
        ''' Same in/out behaviour for Messaggi as GetChatMsgCommissioneNonLetti.
        ''' </summary>
        Public Function GetChatMsgCandidatoNonLetti(ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetChatMsgCandidatoNonLetti
            ' The caller's current array goes up with the two tokens and is replaced by the
            ' reply's.
            Return MyBase.Channel.GetChatMsgCandidatoNonLetti(wsToken, ClientToken, Messaggi)
        End Function
        
        ''' <summary>
        ''' Request-object form for the full chat history.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetChatAllMsgCommissioneCandidato(ByVal request As EsameOnline.ServiceReference.GetChatAllMsgCommissioneCandidatoRequest) As EsameOnline.ServiceReference.GetChatAllMsgCommissioneCandidatoResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetChatAllMsgCommissioneCandidato
            ' Direct channel call behind the interface cast.
            Return MyBase.Channel.GetChatAllMsgCommissioneCandidato(request)
        End Function
        
        ''' <summary>
        ''' Messaggi and lstMsgSender are both sent up and both replaced from the same reply.
        ''' </summary>
        Public Function GetChatAllMsgCommissioneCandidato(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal ClientToken As String, ByRef Messaggi() As String, ByRef lstMsgSender() As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.GetChatAllMsgCommissioneCandidatoRequest = New EsameOnline.ServiceReference.GetChatAllMsgCommissioneCandidatoRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.ClientToken = ClientToken
            inValue.Messaggi = Messaggi
            ' Both arrays held by the caller go up in the request, so a long history is uploaded
            ' again on every refresh unless cleared.
            inValue.lstMsgSender = lstMsgSender
            Dim retVal As EsameOnline.ServiceReference.GetChatAllMsgCommissioneCandidatoResponse = CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).GetChatAllMsgCommissioneCandidato(inValue)
            Messaggi = retVal.Messaggi
            ' The two arrays come from the same reply. The code does not check that they have
            ' equal lengths.
            lstMsgSender = retVal.lstMsgSender
            Return retVal.GetChatAllMsgCommissioneCandidatoResult
        End Function
        
        ''' <summary>
        ''' ChatEnabled is ByRef on the contract and is overwritten by the reply.
        ''' </summary>
        Public Function GetStatoChat(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByRef ChatEnabled As Boolean) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.GetStatoChat
            ' The caller's current flag is sent, and a normal reply replaces it.
            Return MyBase.Channel.GetStatoChat(wsToken, IpClientCommissione, ClientToken, ChatEnabled)
        End Function
        
        ''' <summary>
        ''' Request-object form for sending results to CPOAM.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendResultToCPOAM(ByVal request As EsameOnline.ServiceReference.SendResultToCPOAMRequest) As EsameOnline.ServiceReference.SendResultToCPOAMResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendResultToCPOAM
            ' Interface implementation reached by the cast below.
            Return MyBase.Channel.SendResultToCPOAM(request)
        End Function
        
        ''' <summary>
        ''' Input only. The header and two strings go up and the Integer result is the only thing
        ''' returned.
        ''' </summary>
        Public Function SendResultToCPOAM(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendResultToCPOAMRequest = New EsameOnline.ServiceReference.SendResultToCPOAMRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendResultToCPOAM(inValue).SendResultToCPOAMResult
        End Function
        
        ''' <summary>
        ''' Request-object form for sending results to GEAM.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendResultToGEAM(ByVal request As EsameOnline.ServiceReference.SendResultToGEAMRequest) As EsameOnline.ServiceReference.SendResultToGEAMResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendResultToGEAM
            ' Channel call behind the interface.
            Return MyBase.Channel.SendResultToGEAM(request)
        End Function
        
        ''' <summary>
        ''' Same three inputs as SendResultToCPOAM, sent to a separate operation. Only the Integer
        ''' result is returned.
        ''' </summary>
        Public Function SendResultToGEAM(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendResultToGEAMRequest = New EsameOnline.ServiceReference.SendResultToGEAMRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendResultToGEAM(inValue).SendResultToGEAMResult
        End Function
        
        ''' <summary>
        ''' Request-object form for sending results to OCF.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function SendResultToOCF(ByVal request As EsameOnline.ServiceReference.SendResultToOCFRequest) As EsameOnline.ServiceReference.SendResultToOCFResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendResultToOCF
            ' Direct channel call implementing the interface member.
            Return MyBase.Channel.SendResultToOCF(request)
        End Function
        
        ''' <summary>
        ''' tipoInvioOCF is a free String passed unchecked. SendResultToCPOAM and SendResultToGEAM
        ''' take no such selector.
        ''' </summary>
        Public Function SendResultToOCF(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal tipoInvioOCF As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.SendResultToOCFRequest = New EsameOnline.ServiceReference.SendResultToOCFRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.IpClientCommissione = IpClientCommissione
            ' The selector string is copied as given. An unexpected value is reported only through
            ' the server's result or a fault.
            inValue.tipoInvioOCF = tipoInvioOCF
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).SendResultToOCF(inValue).SendResultToOCFResult
        End Function
        
        ''' <summary>
        ''' BloccoWebCam, BloccoMic and BloccoSw are three Booleans in a row, so a swapped argument
        ''' compiles silently.
        ''' </summary>
        Public Function SendStatoCandidato(ByVal wsToken As String, ByVal ClientToken As String, ByVal BloccoWebCam As Boolean, ByVal BloccoMic As Boolean, ByVal BloccoSw As Boolean) As Integer Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.SendStatoCandidato
            ' SendStatoCandidato(t, c, True, False, False) and SendStatoCandidato(t, c, False,
            ' True, False) both compile but report different blocks. Named arguments keep the
            ' three flags apart.
            Return MyBase.Channel.SendStatoCandidato(wsToken, ClientToken, BloccoWebCam, BloccoMic, BloccoSw)
        End Function
        
        ''' <summary>
        ''' Request-object form for the database backup-and-delete operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BackupDeleteDataBase(ByVal request As EsameOnline.ServiceReference.BackupDeleteDataBaseRequest) As EsameOnline.ServiceReference.BackupDeleteDataBaseResponse Implements EsameOnline.ServiceReference.ProveValutativeWSSoap.BackupDeleteDataBase
            ' Interface implementation reached through the cast below.
            Return MyBase.Channel.BackupDeleteDataBase(request)
        End Function
        
        ''' <summary>
        ''' Input only. It takes the same NSessione and DataOraSess strings as BackupAzzeraDB, plus
        ''' a myHeader.
        ''' </summary>
        Public Function BackupDeleteDataBase(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal NSessione As String, ByVal DataOraSess As String) As Integer
            Dim inValue As EsameOnline.ServiceReference.BackupDeleteDataBaseRequest = New EsameOnline.ServiceReference.BackupDeleteDataBaseRequest()
            inValue.myHeader = myHeader
            inValue.wsToken = wsToken
            inValue.NSessione = NSessione
            ' The date-time string is sent as text, so its format must match what the server
            ' parses.
            inValue.DataOraSess = DataOraSess
            ' The calling thread waits for the whole server-side operation, so a long job can
            ' reach SendTimeout and throw even if the server finishes afterwards.
            Return CType(Me,EsameOnline.ServiceReference.ProveValutativeWSSoap).BackupDeleteDataBase(inValue).BackupDeleteDataBaseResult
        End Function
    End Class
End Namespace

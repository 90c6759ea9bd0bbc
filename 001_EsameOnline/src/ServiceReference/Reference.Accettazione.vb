' Defines the wrapped SOAP message contracts a WCF client uses to call the service, with a request
' class and a response class for most operations. Each class only holds public fields. The caller
' fills a request through its full constructor or field by field, and WCF writes it as one body
' element named by WrapperName. Replies are read into the matching response class, which is first
' created with its parameterless constructor and then filled. Several values appear in both a
' request and its response, so the service's updated value must be read from the response object,
' not from the request that was sent.
Option Strict On
Option Explicit On


Namespace ServiceReference
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetAllegatoAccettazioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetAllegatoAccettazioneResponse
        
        ''' <summary>
        ''' Integer result of the GetAllegatoAccettazione operation, written first inside the
        ''' response wrapper because of Order 0; what each value means is decided by the service, so
        ''' callers should compare it against the service's own codes rather than assume zero means
        ''' success.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetAllegatoAccettazioneResult As Integer
        
        ''' <summary>
        ''' The attachment bytes travel as a base64Binary element, so the XML text is about a third
        ''' larger than the raw data; a Nothing array simply leaves the element out rather than
        ''' sending an empty one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public File() As Byte
        
        ''' <summary>
        ''' Needed by the deserializer, which creates the object empty and then assigns each field
        ''' read from the reply; removing it would stop the response from being deserialized.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor that sets both body members in one call; it assigns the array
        ''' reference as is, so later changes to the caller's array are seen through this object.
        ''' </summary>
        Public Sub New(ByVal GetAllegatoAccettazioneResult As Integer, ByVal File() As Byte)
            MyBase.New
            Me.GetAllegatoAccettazioneResult = GetAllegatoAccettazioneResult
            Me.File = File
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SendLogClientCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class SendLogClientCandidatoRequest
        
        ''' <summary>
        ''' Order 0 puts username before LogClient in the SendLogClientCandidato wrapper; changing
        ''' Order values changes the element sequence on the wire and must match what the service
        ''' expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public username As String
        
        ''' <summary>
        ''' The client log is sent as raw bytes encoded as base64Binary, so any text encoding or
        ''' compression of the log is up to the caller that builds this array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public LogClient() As Byte
        
        ''' <summary>
        ''' Parameterless constructor used when the request is built field by field or created by
        ''' the serializer.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments map one to one onto the two body members in their Order sequence; passing
        ''' Nothing for LogClient sends the request without a log element.
        ''' </summary>
        Public Sub New(ByVal username As String, ByVal LogClient() As Byte)
            MyBase.New
            Me.username = username
            Me.LogClient = LogClient
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SendLogClientCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class SendLogClientCandidatoResponse
        
        ''' <summary>
        ''' The only body member of the reply, so the response wrapper holds just this integer; its
        ''' meaning is set by the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendLogClientCandidatoResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Used to build a reply object directly, for example when a test needs a response without
        ''' calling the service.
        ''' </summary>
        Public Sub New(ByVal SendLogClientCandidatoResult As Integer)
            MyBase.New
            Me.SendLogClientCandidatoResult = SendLogClientCandidatoResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="test", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class testRequest
        
        ''' <summary>
        ''' Marked as a message header rather than a body member, so this value goes into the SOAP
        ''' header and has no Order; the body wrapper named test is therefore empty, and the
        ''' operation receives all its input through the header.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header object by reference; the same header instance can be shared by several
        ''' requests, and changes made to it before sending affect each of them.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader)
            MyBase.New
            Me.myHeader = myHeader
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="testResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class testResponse
        
        ''' <summary>
        ''' String result of the test operation, read from the first element inside the testResponse
        ''' wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public testResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal testResult As String)
            MyBase.New
            Me.testResult = testResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetServerTime", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetServerTimeRequest
        
        ''' <summary>
        ''' As with testRequest, the only member is a SOAP header, so the GetServerTime body wrapper
        ''' carries no elements and the request only makes sense with this header set.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal myHeader As myHeader)
            MyBase.New
            Me.myHeader = myHeader
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetServerTimeResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetServerTimeResponse
        
        ''' <summary>
        ''' Date read from the reply; the Kind of the resulting Date depends on how the service
        ''' writes the dateTime value, so callers comparing it with local time should check for an
        ''' offset or UTC marker first.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetServerTimeResult As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills the single body member of the reply in one step.
        ''' </summary>
        Public Sub New(ByVal GetServerTimeResult As Date)
            MyBase.New
            Me.GetServerTimeResult = GetServerTimeResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="HeartBeat_AttesaInizioProva", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class HeartBeat_AttesaInizioProvaRequest
        
        ''' <summary>
        ''' Token sent first in the heartbeat body; its value is passed through without any check in
        ''' this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' Sent as a string rather than a number or time span, so whatever format the service uses
        ''' must be produced and parsed by the caller; the same field comes back in the response,
        ''' which carries the service's current value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public StartRemainingTime As String
        
        ''' <summary>
        ''' Nullable flag written with IsNullable, so Nothing goes out as a nil element instead of
        ''' being left out; the service can then tell a missing answer apart from False, and the
        ''' same three-state value is returned in the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public StartEsame As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Command id and name, here and in the next field, are sent with each heartbeat and also
        ''' come back in the response, so the client can report the outcome of one command and
        ''' receive the next one in the same exchange.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=4)>  _
        Public retCommandID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=5)>  _
        Public retCommandName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments follow the body Order 0 to 5 exactly; for a typical poll the caller passes the
        ''' values it received in the previous HeartBeat_AttesaInizioProvaResponse, since those
        ''' values travel in both directions.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal ClientToken As String, ByVal StartRemainingTime As String, ByVal StartEsame As System.Nullable(Of Boolean), ByVal retCommandID As String, ByVal retCommandName As String)
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            Me.StartRemainingTime = StartRemainingTime
            Me.StartEsame = StartEsame
            Me.retCommandID = retCommandID
            Me.retCommandName = retCommandName
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="HeartBeat_AttesaInizioProvaResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class HeartBeat_AttesaInizioProvaResponse
        
        ''' <summary>
        ''' Integer status of the heartbeat call, placed before the four returned values; its codes
        ''' are defined by the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public HeartBeat_AttesaInizioProvaResult As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public StartRemainingTime As String
        
        ''' <summary>
        ''' Mirrors StartEsame in the request: Nothing means the reply held a nil element, True or
        ''' False mean the service set the flag.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2), _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public StartEsame As System.Nullable(Of Boolean)
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=3)>  _
        Public retCommandID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=4)>  _
        Public retCommandName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a heartbeat reply with the same four carried values as the request, preceded by
        ''' the result code.
        ''' </summary>
        Public Sub New(ByVal HeartBeat_AttesaInizioProvaResult As Integer, ByVal StartRemainingTime As String, ByVal StartEsame As System.Nullable(Of Boolean), ByVal retCommandID As String, ByVal retCommandName As String)
            MyBase.New
            Me.HeartBeat_AttesaInizioProvaResult = HeartBeat_AttesaInizioProvaResult
            Me.StartRemainingTime = StartRemainingTime
            Me.StartEsame = StartEsame
            Me.retCommandID = retCommandID
            Me.retCommandName = retCommandName
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetValoreImpostazione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetValoreImpostazioneRequest
        
        ''' <summary>
        ''' This request is the only one here that combines a SOAP header with body members: the
        ''' header travels apart from the wrapper, while wsToken, NomeChiave and ValoreChiave fill
        ''' the body in Order 0 to 2.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        ''' <summary>
        ''' Token placed first in the body, before the setting name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public NomeChiave As String
        
        ''' <summary>
        ''' Sent with the request and also returned in GetValoreImpostazioneResponse, so the value
        ''' read by the caller comes from the response field, not from this one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public ValoreChiave As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' First argument goes to the header, the rest to the body in their Order sequence; passing
        ''' Nothing for myHeader sends the call without that header.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal NomeChiave As String, ByVal ValoreChiave As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.NomeChiave = NomeChiave
            Me.ValoreChiave = ValoreChiave
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetValoreImpostazioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetValoreImpostazioneResponse
        
        ''' <summary>
        ''' Integer status of the settings lookup; a caller should check it before trusting
        ''' ValoreChiave.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetValoreImpostazioneResult As Integer
        
        ''' <summary>
        ''' Setting value returned by the service, in the same element position after the result
        ''' code.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public ValoreChiave As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetValoreImpostazioneResult As Integer, ByVal ValoreChiave As String)
            MyBase.New
            Me.GetValoreImpostazioneResult = GetValoreImpostazioneResult
            Me.ValoreChiave = ValoreChiave
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="LoginAccettazione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class LoginAccettazioneRequest
        
        ''' <summary>
        ''' Token placed first in the login body, followed by the credentials in Order 1 and 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public Username As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' The candidate photo is sent inline as base64Binary, so a large image makes the login
        ''' message grow by about a third of its byte size; Nothing omits the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FotoCandidato() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=4)>  _
        Public ClientToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=5)>  _
        Public NominativoCandidato As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments follow body Order 0 to 5; NominativoCandidato is sent here and the service's
        ''' value comes back in LoginAccettazioneResponse.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal FotoCandidato() As Byte, ByVal ClientToken As String, ByVal NominativoCandidato As String)
            MyBase.New
            Me.wsToken = wsToken
            Me.Username = Username
            Me.Password = Password
            Me.FotoCandidato = FotoCandidato
            Me.ClientToken = ClientToken
            Me.NominativoCandidato = NominativoCandidato
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="LoginAccettazioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class LoginAccettazioneResponse
        
        ''' <summary>
        ''' Integer outcome of the login, written before the returned candidate name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public LoginAccettazioneResult As Integer
        
        ''' <summary>
        ''' Name returned by the service; read it from here after the call, since the value passed
        ''' in the request is not updated.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public NominativoCandidato As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal LoginAccettazioneResult As Integer, ByVal NominativoCandidato As String)
            MyBase.New
            Me.LoginAccettazioneResult = LoginAccettazioneResult
            Me.NominativoCandidato = NominativoCandidato
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetRisposta", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetRispostaRequest
        
        ''' <summary>
        ''' Token first, then the questionnaire and question numbers that pick which answer is
        ''' meant.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        ''' <summary>
        ''' Plain Integer fields are always written, so a zero here is sent as 0 and cannot mean
        ''' absent, unlike the nullable fields below.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public NumQuestionario As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public NumDomanda As Integer
        
        ''' <summary>
        ''' Nullable answer with IsNullable, so Nothing is sent as a nil element; this lets the
        ''' request say that no answer is given, and the service returns its own value in the
        ''' response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Risposta As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Three-state flag sent the same way as Risposta: Nothing, True or False each reach the
        ''' service as distinct values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public TipoRisposta As System.Nullable(Of Boolean)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments follow body Order 0 to 4; pass Nothing for Risposta and TipoRisposta to send
        ''' them as nil.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal NumQuestionario As Integer, ByVal NumDomanda As Integer, ByVal Risposta As System.Nullable(Of Integer), ByVal TipoRisposta As System.Nullable(Of Boolean))
            MyBase.New
            Me.wsToken = wsToken
            Me.NumQuestionario = NumQuestionario
            Me.NumDomanda = NumDomanda
            Me.Risposta = Risposta
            Me.TipoRisposta = TipoRisposta
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetRispostaResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetRispostaResponse
        
        ''' <summary>
        ''' Integer status of the GetRisposta call, placed before the returned answer fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetRispostaResult As Integer
        
        ''' <summary>
        ''' Answer returned by the service; a nil element in the reply becomes Nothing here, so
        ''' callers must check HasValue before reading Value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Risposta As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2), _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public TipoRisposta As System.Nullable(Of Boolean)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a reply with its status and the two nullable values, which may each be Nothing.
        ''' </summary>
        Public Sub New(ByVal GetRispostaResult As Integer, ByVal Risposta As System.Nullable(Of Integer), ByVal TipoRisposta As System.Nullable(Of Boolean))
            MyBase.New
            Me.GetRispostaResult = GetRispostaResult
            Me.Risposta = Risposta
            Me.TipoRisposta = TipoRisposta
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoCandidati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetElencoCandidatiRequest
        
        ''' <summary>
        ''' Sent as a SOAP header alongside a body of five members in Order 0 to 4.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        ''' <summary>
        ''' String sent with the candidate list request; this class passes it through unchanged, and
        ''' any format rules come from the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' Non-nullable Boolean, so it is always written and defaults to False when the request is
        ''' built with the parameterless constructor.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public SoloAccettati As Boolean
        
        ''' <summary>
        ''' The candidate list is a single string and appears in both request and response; any
        ''' splitting or parsing of its entries happens outside this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=3)>  _
        Public ElencoCandidati As String
        
        ''' <summary>
        ''' Count that travels alongside ElencoCandidati in both directions; nothing here checks
        ''' that it matches the number of entries in the string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=4)>  _
        Public NumeroCandidati As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' First argument goes to the header and the rest to the body in Order 0 to 4; the list and
        ''' count passed in are returned, possibly changed, in GetElencoCandidatiResponse.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal SoloAccettati As Boolean, ByVal ElencoCandidati As String, ByVal NumeroCandidati As Integer)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.SoloAccettati = SoloAccettati
            Me.ElencoCandidati = ElencoCandidati
            Me.NumeroCandidati = NumeroCandidati
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoCandidatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetElencoCandidatiResponse
        
        ''' <summary>
        ''' Integer status of the list call, written before the list and its count.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetElencoCandidatiResult As Integer
        
        ''' <summary>
        ''' Candidate list as returned by the service; read it together with NumeroCandidati from
        ''' this object after the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public ElencoCandidati As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public NumeroCandidati As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a reply with status, list string and count in their Order sequence.
        ''' </summary>
        Public Sub New(ByVal GetElencoCandidatiResult As Integer, ByVal ElencoCandidati As String, ByVal NumeroCandidati As Integer)
            MyBase.New
            Me.GetElencoCandidatiResult = GetElencoCandidatiResult
            Me.ElencoCandidati = ElencoCandidati
            Me.NumeroCandidati = NumeroCandidati
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetFotoCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Partial Public Class GetFotoCandidatoRequest
        
        ''' <summary>
        ''' Token first, then the value at Order 1, then Codicefiscale, which together identify the
        ''' photo to fetch.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=2)>  _
        Public Codicefiscale As String
        
        ''' <summary>
        ''' Photo bytes sent as base64Binary in the request body; when left as Nothing the element
        ''' is omitted from the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments follow body Order 0 to 3; the array is stored by reference, not copied, so it
        ''' should not be changed until the call has been sent.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Codicefiscale As String, ByVal Foto() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Codicefiscale = Codicefiscale
            Me.Foto = Foto
        End Sub
    End Class
End Namespace

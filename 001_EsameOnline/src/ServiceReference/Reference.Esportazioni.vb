' Defines the request and response messages for a SOAP service: a caller fills a request object,
' the client proxy serializes its fields into one wrapper element named by the contract, and the
' reply is read into the matching response class. Several requests carry a shared myHeader object
' as a SOAP header plus wsToken as their first body element, while the send-log and
' connection-test photo and audio requests have only body elements. Every response puts an Integer
' result at Order 0. The export responses also carry FileByte and Nominativo back under the same
' names the request used. None of the classes holds logic; each is a container of public fields.
Namespace ServiceReference

    ''' <summary>
    ''' IsWrapped:=true nests the body members inside one element named by WrapperName in
    ''' WrapperNamespace. Those two strings must match the names the service puts on the wire, or
    ''' the reply cannot be mapped onto this class.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InvioAllegatoTestConnessioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class InvioAllegatoTestConnessioneResponse

        ''' <summary>
        ''' Order 0 makes the result the first element inside the wrapper. The integer is stored
        ''' exactly as received, with no check on its range or meaning.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public InvioAllegatoTestConnessioneResult As Integer

        ''' <summary>
        ''' The empty constructor leaves every field at its default, so a serializer can create the
        ''' object and fill it, and a caller can set fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(InvioAllegatoTestConnessioneResult As Integer)
            MyBase.New
            Me.InvioAllegatoTestConnessioneResult = InvioAllegatoTestConnessioneResult
        End Sub
    End Class

    ''' <summary>
    ''' The class is named with a Request suffix, but the wire element is WrapperName, which is the
    ''' bare operation name. Renaming the class has no effect on the message, while changing
    ''' WrapperName does.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="VerificaPrenotazione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class VerificaPrenotazioneRequest

        ''' <summary>
        ''' MessageHeaderAttribute sends myHeader in the SOAP header rather than inside the
        ''' VerificaPrenotazione wrapper. For that reason it takes no part in the Order numbering of
        ''' the body members below.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader

        ''' <summary>
        ''' wsToken comes first in the body, ahead of the user credentials, and the same Order 0
        ''' slot is used in the other requests of this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        ''' <summary>
        ''' Username, Password and ClientToken follow at Orders 1 to 3. Each is written as plain
        ''' element text, and this class does not transform or check them.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public Username As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Password As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public ClientToken As String

        ''' <summary>
        ''' The session number and date are both String, so the date travels in whatever text format
        ''' the caller supplies. The response has elements with these same two names.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4)>  _
        Public Numero_Sessione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=5)>  _
        Public Data_Sessione As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments run in the same sequence as the header followed by body Orders 0 to 5. Six
        ''' of the seven are String, so swapping two of them still compiles but sends each value
        ''' under the wrong element.
        ''' </summary>
        Public Sub New(myHeader As myHeader, wsToken As String, Username As String, Password As String, ClientToken As String, Numero_Sessione As String, Data_Sessione As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.Username = Username
            Me.Password = Password
            Me.ClientToken = ClientToken
            Me.Numero_Sessione = Numero_Sessione
            Me.Data_Sessione = Data_Sessione
        End Sub
    End Class

    ''' <summary>
    ''' The response wrapper adds the Response suffix to the operation name, and that suffix is how
    ''' the reply is matched to this class.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="VerificaPrenotazioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class VerificaPrenotazioneResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public VerificaPrenotazioneResult As Integer

        ''' <summary>
        ''' Numero_Sessione and Data_Sessione come back in the reply as separate values. The request
        ''' object is not updated by these classes, so a caller must read the returned values from
        ''' here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public Numero_Sessione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Data_Sessione As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments follow body Orders 0 to 2: the result first, then the session number and
        ''' date.
        ''' </summary>
        Public Sub New(VerificaPrenotazioneResult As Integer, Numero_Sessione As String, Data_Sessione As String)
            MyBase.New
            Me.VerificaPrenotazioneResult = VerificaPrenotazioneResult
            Me.Numero_Sessione = Numero_Sessione
            Me.Data_Sessione = Data_Sessione
        End Sub
    End Class

    ''' <summary>
    ''' The request carries the shared header and two body members: the token and one enum value.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetValoreImpostazione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SetValoreImpostazioneRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        ''' <summary>
        ''' Enums are written to XML by member name, not by number. Renaming a member of
        ''' enStatoSessioni therefore changes the text that is sent, even when its numeric value
        ''' stays the same.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ValoreImpostazione As enStatoSessioni

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments follow the header and then body Orders 0 and 1.
        ''' </summary>
        Public Sub New(myHeader As myHeader, wsToken As String, ValoreImpostazione As enStatoSessioni)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.ValoreImpostazione = ValoreImpostazione
        End Sub
    End Class

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetValoreImpostazioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SetValoreImpostazioneResponse

        ''' <summary>
        ''' The reply holds only the integer result; no setting value is echoed back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SetValoreImpostazioneResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(SetValoreImpostazioneResult As Integer)
            MyBase.New
            Me.SetValoreImpostazioneResult = SetValoreImpostazioneResult
        End Sub
    End Class

    ''' <summary>
    ''' This message has no myHeader member, so the SOAP header gets nothing from this class.
    ''' wsToken still opens the body at Order 0.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendLogClient", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SendLogClientRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ClientToken As String

        ''' <summary>
        ''' TipoLog is a free string. No set of allowed values is enforced here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public TipoLog As String

        ''' <summary>
        ''' DataType base64Binary makes the XML serializer write the bytes as base64 text, which
        ''' needs four characters for every three bytes. A 3000-byte log, for example, becomes 4000
        ''' characters inside the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public LogClient() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The constructor stores the array reference it is given without copying it. Any change to
        ''' that array made before the call is sent will appear in the message.
        ''' </summary>
        Public Sub New(wsToken As String, ClientToken As String, TipoLog As String, LogClient() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            Me.TipoLog = TipoLog
            Me.LogClient = LogClient
        End Sub
    End Class

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendLogClientResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SendLogClientResponse

        ''' <summary>
        ''' This integer is the only value returned for the log upload.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendLogClientResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(SendLogClientResult As Integer)
            MyBase.New
            Me.SendLogClientResult = SendLogClientResult
        End Sub
    End Class

    ''' <summary>
    ''' The request carries the header plus six body members, from wsToken at Order 0 to Nominativo
    ''' at Order 5.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EsportaQuestionarioCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class EsportaQuestionarioCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        ''' <summary>
        ''' IpClientCommissione is sent as a plain string. Its format is not checked here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        ''' <summary>
        ''' Token is a separate element from wsToken, so the two values are independent and both are
        ''' sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Token As String

        ''' <summary>
        ''' StampaAllQuest is serialized as true or false. With the empty constructor it stays False
        ''' unless it is set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public StampaAllQuest As Boolean

        ''' <summary>
        ''' FileByte is sent in the request as base64 text, and a FileByte element with the same
        ''' name comes back in the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FileByte() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=5)>  _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments follow the header and then body Orders 0 to 5. The Boolean sits between
        ''' the strings and the byte array.
        ''' </summary>
        Public Sub New(myHeader As myHeader, wsToken As String, IpClientCommissione As String, Token As String, StampaAllQuest As Boolean, FileByte() As Byte, Nominativo As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Token = Token
            Me.StampaAllQuest = StampaAllQuest
            Me.FileByte = FileByte
            Me.Nominativo = Nominativo
        End Sub
    End Class

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EsportaQuestionarioCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class EsportaQuestionarioCandidatoResponse

        ''' <summary>
        ''' The integer result comes first, ahead of the returned file bytes and name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public EsportaQuestionarioCandidatoResult As Integer

        ''' <summary>
        ''' This array is filled from the reply and is separate from the request's FileByte. Callers
        ''' must read the returned content from this field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FileByte() As Byte

        ''' <summary>
        ''' Nominativo is returned alongside the bytes, under the same element name the request
        ''' used.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments follow body Orders 0 to 2.
        ''' </summary>
        Public Sub New(EsportaQuestionarioCandidatoResult As Integer, FileByte() As Byte, Nominativo As String)
            MyBase.New
            Me.EsportaQuestionarioCandidatoResult = EsportaQuestionarioCandidatoResult
            Me.FileByte = FileByte
            Me.Nominativo = Nominativo
        End Sub
    End Class

    ''' <summary>
    ''' This message has the same shape and types as the questionnaire export. Its wrapper name and
    ''' its StampaAllLog element differ, so the two cannot share one class on the wire.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EsportaLogCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class EsportaLogCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Token As String

        ''' <summary>
        ''' StampaAllLog takes the Order 3 slot that StampaAllQuest has in the questionnaire
        ''' request. It is a Boolean and defaults to False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public StampaAllLog As Boolean

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FileByte() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=5)>  _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments match the questionnaire export except for the Boolean's name. Values must
        ''' still be passed in header-then-Order sequence.
        ''' </summary>
        Public Sub New(myHeader As myHeader, wsToken As String, IpClientCommissione As String, Token As String, StampaAllLog As Boolean, FileByte() As Byte, Nominativo As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Token = Token
            Me.StampaAllLog = StampaAllLog
            Me.FileByte = FileByte
            Me.Nominativo = Nominativo
        End Sub
    End Class

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EsportaLogCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class EsportaLogCandidatoResponse

        ''' <summary>
        ''' The reply has the same layout as the questionnaire export response: a result, then the
        ''' bytes, then the name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public EsportaLogCandidatoResult As Integer

        ''' <summary>
        ''' The returned bytes are decoded from base64 into this new array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FileByte() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(EsportaLogCandidatoResult As Integer, FileByte() As Byte, Nominativo As String)
            MyBase.New
            Me.EsportaLogCandidatoResult = EsportaLogCandidatoResult
            Me.FileByte = FileByte
            Me.Nominativo = Nominativo
        End Sub
    End Class

    ''' <summary>
    ''' This request has the same members as the log export, including the StampaAllLog element
    ''' name. Only the EsportaChatCandidato wrapper name tells the two apart on the wire.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EsportaChatCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class EsportaChatCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Token As String

        ''' <summary>
        ''' The element keeps the name StampaAllLog here, so the XML for this flag is the same as in
        ''' the log export.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public StampaAllLog As Boolean

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FileByte() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=5)>  _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The positional arguments are identical to those of the log export constructor.
        ''' </summary>
        Public Sub New(myHeader As myHeader, wsToken As String, IpClientCommissione As String, Token As String, StampaAllLog As Boolean, FileByte() As Byte, Nominativo As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Token = Token
            Me.StampaAllLog = StampaAllLog
            Me.FileByte = FileByte
            Me.Nominativo = Nominativo
        End Sub
    End Class

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EsportaChatCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class EsportaChatCandidatoResponse

        ''' <summary>
        ''' The result comes first and is followed by the chat export bytes and the name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public EsportaChatCandidatoResult As Integer

        ''' <summary>
        ''' The chat content comes back as a base64 element and is decoded into this array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FileByte() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments follow body Orders 0 to 2.
        ''' </summary>
        Public Sub New(EsportaChatCandidatoResult As Integer, FileByte() As Byte, Nominativo As String)
            MyBase.New
            Me.EsportaChatCandidatoResult = EsportaChatCandidatoResult
            Me.FileByte = FileByte
            Me.Nominativo = Nominativo
        End Sub
    End Class

    ''' <summary>
    ''' This message has no myHeader, so only body elements are sent: the token, the address, two
    ''' integers and the photo bytes.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFotoTestConnessione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetFotoTestConnessioneRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        ''' <summary>
        ''' IdTest is sent as an integer element. Nothing here checks that it is positive.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public IdTest As Integer

        ''' <summary>
        ''' ProgressivoFoto is an integer sent as-is. Any sequencing of photos across calls is left
        ''' to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public ProgressivoFoto As Integer

        ''' <summary>
        ''' The photo bytes are encoded as base64 text, so the message grows by about a third of the
        ''' image size.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments follow body Orders 0 to 4. The two integers sit between the strings and
        ''' the byte array, so swapping them still compiles.
        ''' </summary>
        Public Sub New(wsToken As String, IpClientCommissione As String, IdTest As Integer, ProgressivoFoto As Integer, Foto() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.IdTest = IdTest
            Me.ProgressivoFoto = ProgressivoFoto
            Me.Foto = Foto
        End Sub
    End Class

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFotoTestConnessioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetFotoTestConnessioneResponse

        ''' <summary>
        ''' The integer result is first, ahead of a Foto element that shares the request's name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetFotoTestConnessioneResult As Integer

        ''' <summary>
        ''' This Foto is filled from the reply and is independent of the array the request sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The arguments are the result followed by the returned photo bytes.
        ''' </summary>
        Public Sub New(GetFotoTestConnessioneResult As Integer, Foto() As Byte)
            MyBase.New
            Me.GetFotoTestConnessioneResult = GetFotoTestConnessioneResult
            Me.Foto = Foto
        End Sub
    End Class

    ''' <summary>
    ''' This message has no header. Its body holds the token, the address, the test id and the audio
    ''' bytes, in that order.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAudioTestConnessione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetAudioTestConnessioneRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public IdTest As Integer

        ''' <summary>
        ''' The audio is written as base64 text, and the same four-characters-per-three-bytes growth
        ''' applies as for the photo.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Audio() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The constructor stores the Audio array reference it is given. Changes made to that array
        ''' before the send will appear in the message.
        ''' </summary>
        Public Sub New(wsToken As String, IpClientCommissione As String, IdTest As Integer, Audio() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.IdTest = IdTest
            Me.Audio = Audio
        End Sub
    End Class

End Namespace

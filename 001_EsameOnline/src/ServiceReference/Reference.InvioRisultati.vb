' Defines the request and response message shapes for a set of SOAP exchanges handled through WCF:
' fetching a candidate's photo list, log list, audio and single photo, sending a candidate list,
' fetching chat messages, and sending results. Every request class carries a myHeader value in the
' SOAP header and wsToken as its first body element, usually followed by IpClientCommissione and
' ClientToken and then the operation's own data. Every response class carries an Integer result as
' its first body element. WCF builds and reads these objects through their public fields, using
' the parameterless constructor when it deserializes. Field names, Order values, wrapper names and
' the namespace must therefore match what the service expects.
Option Strict On
Option Explicit On


Namespace ServiceReference
    
    ''' <summary>
    ''' The message is wrapped, so WCF places all body members inside a single element named
    ''' GetElencoFotoCandidato in the service namespace. Renaming the wrapper or the namespace stops
    ''' the message from matching the service operation. DebuggerStepThrough makes the debugger step
    ''' over these members, and EditorBrowsable Advanced hides the class from IntelliSense under
    ''' default settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoFotoCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetElencoFotoCandidatoRequest
        
        ''' <summary>
        ''' myHeader goes into the SOAP header, not the wrapped body. That is why it has no Order
        ''' value and is read separately from the body members.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        ''' <summary>
        ''' Order fixes the sequence of body elements inside the wrapper: wsToken is at 0, then
        ''' IpClientCommissione at 1, ClientToken at 2 and xmlElencoFoto at 3. Adding or moving a
        ''' member means renumbering to match the service's contract, or the elements arrive out of
        ''' the expected sequence.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' The byte array is written as base64 text inside one XML element. The same member name
        ''' also appears in the response, so this slot carries bytes out to the service and carries
        ''' bytes back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoFoto() As Byte
        
        ''' <summary>
        ''' WCF needs this constructor to create an empty instance before it fills the fields during
        ''' deserialization. Removing it stops this message type from being read.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns every header and body field in one call. The byte array is stored as a
        ''' reference, not copied, so changes the caller makes to that array before the message is
        ''' sent appear in what is sent.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal xmlElencoFoto() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.xmlElencoFoto = xmlElencoFoto
        End Sub
    End Class
    
    ''' <summary>
    ''' Response counterpart of GetElencoFotoCandidatoRequest. Its wrapper element name must equal
    ''' the operation name followed by Response, or WCF will not match the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoFotoCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetElencoFotoCandidatoResponse
        
        ''' <summary>
        ''' The result comes first (Order 0) as a plain Integer. These classes attach no meaning to
        ''' its values, so callers must interpret it themselves.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetElencoFotoCandidatoResult As Integer
        
        ''' <summary>
        ''' Bytes returned by the service in the same base64 form as the request's xmlElencoFoto.
        ''' The value may differ from what was sent, and it stays Nothing if the reply omits the
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoFoto() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Used to build a response object directly. On the receiving path WCF uses the
        ''' parameterless constructor instead.
        ''' </summary>
        Public Sub New(ByVal GetElencoFotoCandidatoResult As Integer, ByVal xmlElencoFoto() As Byte)
            MyBase.New
            Me.GetElencoFotoCandidatoResult = GetElencoFotoCandidatoResult
            Me.xmlElencoFoto = xmlElencoFoto
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as the photo list request. The only difference is that the fourth body element is
    ''' xmlElencoLog, carrying log data instead of photo data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoLogCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetElencoLogCandidatoRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' xmlElencoLog is base64 bytes at Order 3, and the same name also appears in the response.
        ''' The outgoing value and the returned value occupy the same slot.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoLog() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given array reference as it is, without copying it.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal xmlElencoLog() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.xmlElencoLog = xmlElencoLog
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the log list exchange. It pairs an Integer result with the returned log
    ''' bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoLogCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetElencoLogCandidatoResponse
        
        ''' <summary>
        ''' Integer status at Order 0. Its meaning is not defined in these classes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetElencoLogCandidatoResult As Integer
        
        ''' <summary>
        ''' Log bytes returned by the service, at Order 1 after the result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoLog() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills both response members. The array reference is kept, not duplicated.
        ''' </summary>
        Public Sub New(ByVal GetElencoLogCandidatoResult As Integer, ByVal xmlElencoLog() As Byte)
            MyBase.New
            Me.GetElencoLogCandidatoResult = GetElencoLogCandidatoResult
            Me.xmlElencoLog = xmlElencoLog
        End Sub
    End Class
    
    ''' <summary>
    ''' The audio request places IdAudioObject at Order 3, which moves the byte payload to Order 4.
    ''' Every later member is numbered one higher than in the list requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAudioCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetAudioCandidatoRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' Integer is a value type, so if the field is left unset it is sent as 0, not omitted.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public IdAudioObject As Integer
        
        ''' <summary>
        ''' Audio bytes travel in base64 form. The same member name appears in the response, so the
        ''' slot carries data out and back like the list requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public AudioObject() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all six members. The order of the parameters follows the body Order values, with
        ''' myHeader first.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal IdAudioObject As Integer, ByVal AudioObject() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.IdAudioObject = IdAudioObject
            Me.AudioObject = AudioObject
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the audio exchange. It returns an Integer result and the audio bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAudioCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetAudioCandidatoResponse
        
        ''' <summary>
        ''' Integer status at Order 0. Its meaning is not defined in these classes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetAudioCandidatoResult As Integer
        
        ''' <summary>
        ''' Returned audio bytes. They stay Nothing if the reply has no such element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public AudioObject() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills both response members, keeping the array reference as it is.
        ''' </summary>
        Public Sub New(ByVal GetAudioCandidatoResult As Integer, ByVal AudioObject() As Byte)
            MyBase.New
            Me.GetAudioCandidatoResult = GetAudioCandidatoResult
            Me.AudioObject = AudioObject
        End Sub
    End Class
    
    ''' <summary>
    ''' Single-photo request with the same layout as the audio request. IdFotoObject is at Order 3
    ''' and FotoObject at Order 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetSingleFotoCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetSingleFotoCandidatoRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' Sent as 0 if never assigned, because Integer cannot be Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public IdFotoObject As Integer
        
        ''' <summary>
        ''' Photo bytes in base64 form. The name is shared with the response, so this slot goes out
        ''' and comes back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FotoObject() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns every member from the arguments. The FotoObject array is stored by reference.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal IdFotoObject As Integer, ByVal FotoObject() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.IdFotoObject = IdFotoObject
            Me.FotoObject = FotoObject
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the single-photo exchange.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetSingleFotoCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetSingleFotoCandidatoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetSingleFotoCandidatoResult As Integer
        
        ''' <summary>
        ''' Returned photo bytes at Order 1. They stay Nothing if the reply omits the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FotoObject() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills both response members, keeping the array reference as it is.
        ''' </summary>
        Public Sub New(ByVal GetSingleFotoCandidatoResult As Integer, ByVal FotoObject() As Byte)
            MyBase.New
            Me.GetSingleFotoCandidatoResult = GetSingleFotoCandidatoResult
            Me.FotoObject = FotoObject
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the candidate requests above, this one has no ClientToken and no byte payload. The
    ''' whole list travels as one string in JsonStringElenco at Order 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendElencoCandidati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendElencoCandidatiRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' Sent as the text of a single XML element. Nothing here checks that the string is valid
        ''' JSON, and the serializer escapes any XML-special characters in it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public JsonStringElenco As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the JSON text as it is. The caller is responsible for building it before this
        ''' constructor is called.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal JsonStringElenco As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.JsonStringElenco = JsonStringElenco
        End Sub
    End Class
    
    ''' <summary>
    ''' The response carries only an Integer result. No data comes back for this exchange.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendElencoCandidatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendElencoCandidatiResponse
        
        ''' <summary>
        ''' Single Integer at Order 0. These classes attach no meaning to its values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendElencoCandidatiResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendElencoCandidatiResult As Integer)
            MyBase.New
            Me.SendElencoCandidatiResult = SendElencoCandidatiResult
        End Sub
    End Class
    
    ''' <summary>
    ''' This request has no IpClientCommissione, so ClientToken sits at Order 1 here instead of
    ''' Order 2. Two string arrays follow it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetChatAllMsgCommissioneCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetChatAllMsgCommissioneCandidatoRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' Messaggi and lstMsgSender are independent arrays. Nothing in these classes requires them
        ''' to have equal length or links an element of one to an element of the other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public Messaggi() As String
        
        ''' <summary>
        ''' Second string array at Order 3. It also appears in the response, as Order 2 there.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public lstMsgSender() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both arrays by reference. Later changes by the caller to either array before
        ''' sending are reflected in the message.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal ClientToken As String, ByVal Messaggi() As String, ByVal lstMsgSender() As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            Me.Messaggi = Messaggi
            Me.lstMsgSender = lstMsgSender
        End Sub
    End Class
    
    ''' <summary>
    ''' The response returns the same two arrays after the Integer result, each one position earlier
    ''' in Order than in the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetChatAllMsgCommissioneCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetChatAllMsgCommissioneCandidatoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetChatAllMsgCommissioneCandidatoResult As Integer
        
        ''' <summary>
        ''' Messaggi at Order 1 here, compared with Order 2 in the request, because the response has
        ''' no ClientToken.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public Messaggi() As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public lstMsgSender() As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills the result and both arrays, keeping the array references as they are.
        ''' </summary>
        Public Sub New(ByVal GetChatAllMsgCommissioneCandidatoResult As Integer, ByVal Messaggi() As String, ByVal lstMsgSender() As String)
            MyBase.New
            Me.GetChatAllMsgCommissioneCandidatoResult = GetChatAllMsgCommissioneCandidatoResult
            Me.Messaggi = Messaggi
            Me.lstMsgSender = lstMsgSender
        End Sub
    End Class
    
    ''' <summary>
    ''' The smallest request shape: myHeader in the header, plus wsToken and IpClientCommissione in
    ''' the body. It carries no payload, so the body has only two elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendResultToCPOAM", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendResultToCPOAMRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for SendResultToCPOAM. It carries only an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendResultToCPOAMResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendResultToCPOAMResponse
        
        ''' <summary>
        ''' Integer status at Order 0. Its meaning is not defined in these classes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendResultToCPOAMResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendResultToCPOAMResult As Integer)
            MyBase.New
            Me.SendResultToCPOAMResult = SendResultToCPOAMResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as SendResultToCPOAMRequest, differing only in its wrapper name. Messages for the
    ''' two operations therefore differ on the wire only by the wrapper element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendResultToGEAM", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendResultToGEAMRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for SendResultToGEAM. It carries only an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendResultToGEAMResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendResultToGEAMResponse
        
        ''' <summary>
        ''' Integer status at Order 0. These classes attach no meaning to its values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendResultToGEAMResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SendResultToGEAMResult As Integer)
            MyBase.New
            Me.SendResultToGEAMResult = SendResultToGEAMResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds tipoInvioOCF at Order 2 to the header, wsToken and IpClientCommissione used by the
    ''' other result-sending requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendResultToOCF", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendResultToOCFRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' Free-form string. These classes accept any value, including Nothing, without checking
        ''' it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public tipoInvioOCF As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header and all three body members in their Order sequence.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal tipoInvioOCF As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.tipoInvioOCF = tipoInvioOCF
        End Sub
    End Class
    
End Namespace

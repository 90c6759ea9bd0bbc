' Defines the request and response messages that the ServiceReference client sends to and receives
' from a SOAP service. Each class is one envelope: WCF message-contract attributes put its public
' fields inside a wrapper element named after the operation, in the service's XML namespace.
' Requests start with wsToken, and several also place a myHeader object in the SOAP header.
' Responses start with an Integer result at Order 0, followed by the data that comes back. The
' classes contain no logic beyond constructors that copy arguments into fields, so the attributes
' and Order values alone set the wire format.
Namespace ServiceReference
    
    ''' <summary>
    ''' Reply envelope for GetAudioTestConnessione. IsWrapped:=true means the Integer result and the
    ''' Audio bytes are read from inside one GetAudioTestConnessioneResponse element, not as loose
    ''' body parts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAudioTestConnessioneResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetAudioTestConnessioneResponse
        
        ''' <summary>
        ''' Order 0 puts the operation's Integer return value first inside the wrapper. Shifting any
        ''' Order number changes the expected element sequence, and the message would no longer
        ''' match the service's schema.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetAudioTestConnessioneResult As Integer
        
        ''' <summary>
        ''' DataType base64Binary makes the XML serializer carry the byte array as one base64 text
        ''' element. For example, three bytes become four base64 characters, so the payload grows by
        ''' about a third on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Audio() As Byte
        
        ''' <summary>
        ''' The parameterless constructor leaves every field at its default value: Nothing for
        ''' arrays and strings, and 0 for Integer. The serializer can then create an empty instance
        ''' and fill it from the incoming XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The constructor stores the caller's array reference without copying it. If the array is
        ''' changed after construction, the change shows up in this message.
        ''' </summary>
        Public Sub New(ByVal GetAudioTestConnessioneResult As Integer, ByVal Audio() As Byte)
            MyBase.New
            Me.GetAudioTestConnessioneResult = GetAudioTestConnessioneResult
            Me.Audio = Audio
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetImgAudioWaveTestConnessione. It has the same four-part body as
    ''' GetLogTestConnessioneRequest (wsToken, IpClientCommissione, IdTest, then a byte payload),
    ''' but a different wrapper name and payload field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetImgAudioWaveTestConnessione", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetImgAudioWaveTestConnessioneRequest
        
        ''' <summary>
        ''' Order 0 makes wsToken the first child of the wrapper. This is the usual place for it in
        ''' the request classes of this namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' IdTest is a value-type Integer, so it is always serialized. An unset value goes out as
        ''' 0, not as a missing element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public IdTest As Integer
        
        ''' <summary>
        ''' WaveImage also appears in GetImgAudioWaveTestConnessioneResponse, so the same byte field
        ''' is sent out and can come back in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public WaveImage() As Byte
        
        ''' <summary>
        ''' Needed so the envelope can be built empty and then filled field by field, either by the
        ''' serializer or by a caller that sets only some members.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments are assigned in the same order as the body members, but assignment order
        ''' has no effect on the wire. Only the Order values in the attributes control the
        ''' serialized sequence.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal IdTest As Integer, ByVal WaveImage() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.IdTest = IdTest
            Me.WaveImage = WaveImage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetImgAudioWaveTestConnessione. After the Integer result it returns a WaveImage
    ''' byte array under the same element name the request used.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetImgAudioWaveTestConnessioneResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetImgAudioWaveTestConnessioneResponse
        
        ''' <summary>
        ''' The result element name comes from the field name. Renaming this field renames the XML
        ''' element, and replies from the service would then no longer bind to it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetImgAudioWaveTestConnessioneResult As Integer
        
        ''' <summary>
        ''' If the reply has no WaveImage element, this field stays Nothing after deserialization.
        ''' Callers should check for that before reading its Length.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public WaveImage() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a fully populated reply. The array is kept by reference, the same way as in the
        ''' request constructors.
        ''' </summary>
        Public Sub New(ByVal GetImgAudioWaveTestConnessioneResult As Integer, ByVal WaveImage() As Byte)
            MyBase.New
            Me.GetImgAudioWaveTestConnessioneResult = GetImgAudioWaveTestConnessioneResult
            Me.WaveImage = WaveImage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetLogTestConnessione. It carries a LogFile byte array after the wsToken,
    ''' IpClientCommissione and IdTest members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLogTestConnessione", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetLogTestConnessioneRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public IdTest As Integer
        
        ''' <summary>
        ''' LogFile is sent as base64 text, so a large log grows the SOAP body by about a third over
        ''' its raw size.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public LogFile() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' A convenience overload that sets all four body members in one call. It adds no
        ''' validation, so Nothing strings and arrays pass straight through to serialization.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal IdTest As Integer, ByVal LogFile() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.IdTest = IdTest
            Me.LogFile = LogFile
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetLogTestConnessione. The Integer result comes first, then LogFile, which has the
    ''' same name as the request member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLogTestConnessioneResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetLogTestConnessioneResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetLogTestConnessioneResult As Integer
        
        ''' <summary>
        ''' Because the reply uses the same element name and encoding as the request's LogFile, one
        ''' byte array can be sent and then read back from the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public LogFile() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the result code and the LogFile reference. No decoding happens here, because the
        ''' serializer has already turned the base64 text back into bytes.
        ''' </summary>
        Public Sub New(ByVal GetLogTestConnessioneResult As Integer, ByVal LogFile() As Byte)
            MyBase.New
            Me.GetLogTestConnessioneResult = GetLogTestConnessioneResult
            Me.LogFile = LogFile
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetStatoCandidato. It is the widest request here: a SOAP header plus seven
    ''' ordered body members that mix strings, flags, an image and an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatoCandidato", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetStatoCandidatoRequest
        
        ''' <summary>
        ''' MessageHeaderAttribute sends myHeader in the SOAP header, not in the body. This is why
        ''' it has no Order value, and it only appears on some of the request classes.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' ClientToken is a separate member from wsToken, and both are sent as plain strings in the
        ''' body at different positions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' ChatEnabled and VideoRecEnabled are Boolean value types, so they are always serialized
        ''' as true or false. They cannot express an unknown state.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3)>  _
        Public ChatEnabled As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4)>  _
        Public VideoRecEnabled As Boolean
        
        ''' <summary>
        ''' Foto is serialized as base64 at Order 5, between the two flags and AudioLastValue.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte
        
        ''' <summary>
        ''' AudioLastValue is the last body element, at Order 6. GetStatoCandidatoResponse returns a
        ''' value under the same name at its own Order 4.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=6)>  _
        Public AudioLastValue As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow the order of the members: the header first, then the body fields
        ''' from Order 0 to Order 6. Keep this signature in step if a member is added, because
        ''' callers depend on the positions.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal ChatEnabled As Boolean, ByVal VideoRecEnabled As Boolean, ByVal Foto() As Byte, ByVal AudioLastValue As Integer)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.ChatEnabled = ChatEnabled
            Me.VideoRecEnabled = VideoRecEnabled
            Me.Foto = Foto
            Me.AudioLastValue = AudioLastValue
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetStatoCandidato. It echoes ChatEnabled, VideoRecEnabled, Foto and AudioLastValue
    ''' after the Integer result, so the caller can read back the values the service holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatoCandidatoResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetStatoCandidatoResponse
        
        ''' <summary>
        ''' This is the Integer return value of the operation, separate from the four data members
        ''' that follow it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetStatoCandidatoResult As Integer
        
        ''' <summary>
        ''' In the reply the two flags sit at Orders 1 and 2. In the request they were at 3 and 4,
        ''' because the reply has no wsToken, IpClientCommissione or ClientToken members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public ChatEnabled As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public VideoRecEnabled As Boolean
        
        ''' <summary>
        ''' If the service omits Foto, it deserializes to Nothing. An empty element gives a
        ''' zero-length array instead.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte
        
        ''' <summary>
        ''' As an Integer, AudioLastValue reads as 0 when the element is missing, which looks the
        ''' same as a real value of 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4)>  _
        Public AudioLastValue As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills all five reply members. Callers usually get an instance from deserialization
        ''' instead, so this overload is mainly useful for building replies by hand.
        ''' </summary>
        Public Sub New(ByVal GetStatoCandidatoResult As Integer, ByVal ChatEnabled As Boolean, ByVal VideoRecEnabled As Boolean, ByVal Foto() As Byte, ByVal AudioLastValue As Integer)
            MyBase.New
            Me.GetStatoCandidatoResult = GetStatoCandidatoResult
            Me.ChatEnabled = ChatEnabled
            Me.VideoRecEnabled = VideoRecEnabled
            Me.Foto = Foto
            Me.AudioLastValue = AudioLastValue
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetTipiEsame. It carries tipiEsame as a string after the header, wsToken and
    ''' IpClientCommissione.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTipiEsame", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetTipiEsameRequest
        
        ''' <summary>
        ''' A myHeader header goes out with this request in the same way as with the other
        ''' header-bearing requests.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' tipiEsame is a plain string, not base64 bytes, so any structure inside it travels as
        ''' escaped XML text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public tipiEsame As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header and the three body members. A Nothing tipiEsame is passed to the
        ''' serializer as it is.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal tipiEsame As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.tipiEsame = tipiEsame
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetTipiEsame. It returns an Integer result and a tipiEsame string under the same
    ''' element name the request used.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTipiEsameResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetTipiEsameResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetTipiEsameResult As Integer
        
        ''' <summary>
        ''' The returned tipiEsame binds by element name and namespace. If the name differs from the
        ''' request's, the field stays Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public tipiEsame As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result code and the string exactly as given.
        ''' </summary>
        Public Sub New(ByVal GetTipiEsameResult As Integer, ByVal tipiEsame As String)
            MyBase.New
            Me.GetTipiEsameResult = GetTipiEsameResult
            Me.tipiEsame = tipiEsame
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetMessaggiPredefinitiChat. Its payload, xmlMessaggi, is sent as raw bytes, not
    ''' as an XML string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMessaggiPredefinitiChat", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetMessaggiPredefinitiChatRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' Sending the bytes as base64Binary keeps any markup inside them from being parsed as part
        ''' of the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlMessaggi() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header, the token, IpClientCommissione and the message bytes. The array is
        ''' stored by reference.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlMessaggi() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.xmlMessaggi = xmlMessaggi
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetMessaggiPredefinitiChat. It returns an Integer result followed by xmlMessaggi
    ''' bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMessaggiPredefinitiChatResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetMessaggiPredefinitiChatResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetMessaggiPredefinitiChatResult As Integer
        
        ''' <summary>
        ''' The caller must decode these bytes. They arrive as a byte array after base64 decoding,
        ''' with no text encoding applied.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlMessaggi() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds the reply from a result code and a byte array. A null array is accepted.
        ''' </summary>
        Public Sub New(ByVal GetMessaggiPredefinitiChatResult As Integer, ByVal xmlMessaggi() As Byte)
            MyBase.New
            Me.GetMessaggiPredefinitiChatResult = GetMessaggiPredefinitiChatResult
            Me.xmlMessaggi = xmlMessaggi
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetUltimaFotoTuttiCandidatiByteArray. Its payload is cJsonData, a byte array
    ''' sent after the usual header and identification members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimaFotoTuttiCandidatiByteArray", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetUltimaFotoTuttiCandidatiByteArrayRequest
        
        ''' <summary>
        ''' Sent as a SOAP header, so it sits outside the wrapper element that holds the three body
        ''' members.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        ''' <summary>
        ''' cJsonData is sent as base64 bytes. Whatever text it holds must be encoded to bytes
        ''' before sending and decoded after it is received.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public cJsonData() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the header, both strings and the payload reference into the fields.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal cJsonData() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.cJsonData = cJsonData
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetUltimaFotoTuttiCandidatiByteArray. It returns the Integer result and a
    ''' cJsonData byte array under the same name as the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimaFotoTuttiCandidatiByteArrayResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetUltimaFotoTuttiCandidatiByteArrayResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetUltimaFotoTuttiCandidatiByteArrayResult As Integer
        
        ''' <summary>
        ''' The returned cJsonData can differ in size from what was sent. Read its Length rather
        ''' than assuming it matches the request array.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public cJsonData() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result code and the returned bytes without copying them.
        ''' </summary>
        Public Sub New(ByVal GetUltimaFotoTuttiCandidatiByteArrayResult As Integer, ByVal cJsonData() As Byte)
            MyBase.New
            Me.GetUltimaFotoTuttiCandidatiByteArrayResult = GetUltimaFotoTuttiCandidatiByteArrayResult
            Me.cJsonData = cJsonData
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for LoginAccettazioneExternal. It has no SOAP header, and its body carries six
    ''' members: wsToken, credentials, a photo, ClientToken and NominativoCandidato.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="LoginAccettazioneExternal", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class LoginAccettazioneExternalRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        ''' <summary>
        ''' Username and Password sit at Orders 1 and 2, directly after wsToken. Reordering them
        ''' would put the values into the wrong elements on the service side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public Username As String
        
        ''' <summary>
        ''' Password is an ordinary string member, serialized as element text inside the wrapper
        ''' like every other string field here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public Password As String
        
        ''' <summary>
        ''' FotoCandidato is sent as base64 at Order 3, between the credentials and ClientToken.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FotoCandidato() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4)>  _
        Public ClientToken As String
        
        ''' <summary>
        ''' NominativoCandidato is also a member of LoginAccettazioneExternalResponse, so the
        ''' service can return a value under this name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=5)>  _
        Public NominativoCandidato As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order matches Orders 0 to 5. Strings and the photo array are stored as
        ''' given, with no checks.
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
    
    ''' <summary>
    ''' Reply for LoginAccettazioneExternal. It returns only an Integer result and the
    ''' NominativoCandidato string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="LoginAccettazioneExternalResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class LoginAccettazioneExternalResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public LoginAccettazioneExternalResult As Integer
        
        ''' <summary>
        ''' When the service sends no NominativoCandidato element, this field stays Nothing after
        ''' deserialization, so check for Nothing before using it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public NominativoCandidato As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result code and the name string.
        ''' </summary>
        Public Sub New(ByVal LoginAccettazioneExternalResult As Integer, ByVal NominativoCandidato As String)
            MyBase.New
            Me.LoginAccettazioneExternalResult = LoginAccettazioneExternalResult
            Me.NominativoCandidato = NominativoCandidato
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetTimeFotoAccettazioneCandidatoExternal. It carries a header, wsToken, a
    ''' separate token, an optional timestamp and a photo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTimeFotoAccettazioneCandidatoExternal", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Public Class GetTimeFotoAccettazioneCandidatoExternalRequest
        
        ''' <summary>
        ''' Sent in the SOAP header with the same namespace as the body members.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As myHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        ''' <summary>
        ''' token is a separate lower-case member from wsToken, and the two are bound by distinct
        ''' element names.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public token As String
        
        ''' <summary>
        ''' Because of IsNullable:=true, a Nothing time is written as an empty element marked
        ''' xsi:nil="true", not left out. The element is always present, at Order 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public time As System.Nullable(Of Date)
        
        ''' <summary>
        ''' foto is the last body member, encoded as base64 like the other image fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public foto() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' time is accepted as Nullable(Of Date), so callers can pass Nothing to send the nil
        ''' element. All other arguments are stored by reference or by value without checks.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal token As String, ByVal time As System.Nullable(Of Date), ByVal foto() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.token = token
            Me.time = time
            Me.foto = foto
        End Sub
    End Class
End Namespace

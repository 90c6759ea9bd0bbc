' Defines SOAP message contracts for a remote service, mostly in request and response pairs named
' after each operation, all using one shared XML namespace. A client proxy fills a request object,
' and WCF writes its public fields into the SOAP body in the sequence set by each Order value,
' inside a wrapper element. The reply is read back into the matching response object. Every
' request starts its body with wsToken and IpClientCommissione, and several also put a myHeader
' value in the SOAP header. Every response starts with an Integer result at Order 0, and
' byte-array or integer fields that share a name across a pair are sent out and returned.
Namespace ServiceReference

    ''' <summary>
    ''' Request contract for GetDomandeRispXSessione. IsWrapped True nests the four body members
    ''' inside a single GetDomandeRispXSessione element instead of placing them directly in the SOAP
    ''' body, so the wrapper name must match what the service expects. This request carries no
    ''' myHeader header, unlike most of the later requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetDomandeRispXSessione", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetDomandeRispXSessioneRequest

        ''' <summary>
        ''' Order sets the position of this element inside the wrapper. wsToken is 0 and
        ''' IpClientCommissione is 1 in every request here, so renumbering changes the wire format
        ''' the service reads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2)> _
        Public Token_Candidato As String

        ''' <summary>
        ''' DataType base64Binary makes the XmlSerializer write the byte array as base64 text rather
        ''' than as a list of elements. GetDomandeRispXSessioneResponse has a field with the same
        ''' name, so the bytes the caller sends here can come back in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlDomRispXCandidati() As Byte

        ''' <summary>
        ''' The parameterless constructor lets the serializer create the object before it fills the
        ''' fields. Built this way, the strings and the array stay Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments are accepted in body Order sequence. Each one is copied into the field of the
        ''' same name, so the object only holds a reference to the caller's array.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Token_Candidato As String, ByVal xmlDomRispXCandidati() As Byte)
            MyBase.New
            ' Me. is required on each assignment because the parameter names shadow the fields.
            ' Without it, each parameter would only be assigned to itself and the fields would
            ' stay Nothing.
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Token_Candidato = Token_Candidato
            Me.xmlDomRispXCandidati = xmlDomRispXCandidati
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for GetDomandeRispXSessione. The result takes Order 0, so the returned
    ''' xmlDomRispXCandidati moves from Order 3 in the request to Order 1 here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetDomandeRispXSessioneResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetDomandeRispXSessioneResponse

        ''' <summary>
        ''' Integer status whose meaning the service defines. Nothing in this namespace interprets
        ''' it, so the code that reads the response has to decide what each value means.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public GetDomandeRispXSessioneResult As Integer

        ''' <summary>
        ''' Returned copy of the byte array sent in the request, also encoded as base64 text. It may
        ''' differ from the bytes sent, because the service fills it independently.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlDomRispXCandidati() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments are taken in body Order: the result first, then the bytes.
        ''' </summary>
        Public Sub New(ByVal GetDomandeRispXSessioneResult As Integer, ByVal xmlDomRispXCandidati() As Byte)
            MyBase.New
            Me.GetDomandeRispXSessioneResult = GetDomandeRispXSessioneResult
            Me.xmlDomRispXCandidati = xmlDomRispXCandidati
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for GetElencoDbAttivi. It has the same shape as the GetDomandeRispXSessione
    ''' request without Token_Candidato, so the byte array sits at Order 2 instead of 3.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoDbAttivi", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetElencoDbAttiviRequest

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        ''' <summary>
        ''' xmlElencoDB is sent as base64 text and also appears in GetElencoDbAttiviResponse, so it
        ''' acts as an in-out buffer for the operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlElencoDB() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Constructor arguments follow the body Order: wsToken, then IpClientCommissione, then
        ''' xmlElencoDB.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlElencoDB() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.xmlElencoDB = xmlElencoDB
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for GetElencoDbAttivi, holding the Integer result followed by the returned
    ''' xmlElencoDB bytes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoDbAttiviResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetElencoDbAttiviResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public GetElencoDbAttiviResult As Integer

        ''' <summary>
        ''' Same field name as in the request, but at Order 1, because the result takes position 0
        ''' in every response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlElencoDB() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal GetElencoDbAttiviResult As Integer, ByVal xmlElencoDB() As Byte)
            MyBase.New
            Me.GetElencoDbAttiviResult = GetElencoDbAttiviResult
            Me.xmlElencoDB = xmlElencoDB
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for GetStatistiche. It is the first request here that also sends a SOAP
    ''' header, and it carries two byte arrays in the body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatistiche", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetStatisticheRequest

        ''' <summary>
        ''' MessageHeaderAttribute places this value in the SOAP header rather than the body. It
        ''' therefore has no Order and does not shift the body positions 0 to 3. The value is
        ''' whatever the caller assigns, and the parameterless constructor leaves it Nothing.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        ''' <summary>
        ''' Both byte arrays are base64-encoded and both reappear in GetStatisticheResponse, so the
        ''' operation can return changed copies of each.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlCandidatiToStat() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlQuestToStat() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The header argument comes first, followed by the body fields in Order sequence. Swapping
        ''' the two byte-array arguments compiles without error, because both have the same type,
        ''' but it sends the data under the wrong element names.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlCandidatiToStat() As Byte, ByVal xmlQuestToStat() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.xmlCandidatiToStat = xmlCandidatiToStat
            Me.xmlQuestToStat = xmlQuestToStat
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for GetStatistiche. As a worked example, xmlCandidatiToStat is at Order 2 in
    ''' the request and Order 1 here, while xmlQuestToStat moves from 3 to 2, because the result
    ''' occupies 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatisticheResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetStatisticheResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public GetStatisticheResult As Integer

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlCandidatiToStat() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public xmlQuestToStat() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Argument order matches the body Order: the result, then the candidates array, then the
        ''' questions array.
        ''' </summary>
        Public Sub New(ByVal GetStatisticheResult As Integer, ByVal xmlCandidatiToStat() As Byte, ByVal xmlQuestToStat() As Byte)
            MyBase.New
            Me.GetStatisticheResult = GetStatisticheResult
            Me.xmlCandidatiToStat = xmlCandidatiToStat
            Me.xmlQuestToStat = xmlQuestToStat
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for SetValidazioneCandidato. It identifies one candidate through
    ''' ClientToken and sends an Integer Validazione and a Note string. The reply returns only an
    ''' Integer result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SetValidazioneCandidato", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class SetValidazioneCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2)> _
        Public ClientToken As String

        ''' <summary>
        ''' Sent exactly as given. This class puts no limit on its range, so any allowed values are
        ''' set by the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=3)> _
        Public Validazione As Integer

        ''' <summary>
        ''' Plain string element. A Nothing value is passed to the serializer unchanged, and no
        ''' trimming or length check happens here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=4)> _
        Public Note As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The header comes first, followed by the five body fields in Order sequence. The Integer
        ''' Validazione sits between two strings, so the argument positions must be kept aligned.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Validazione As Integer, ByVal Note As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.Validazione = Validazione
            Me.Note = Note
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for SetValidazioneCandidato, which carries only the Integer status.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SetValidazioneCandidatoResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class SetValidazioneCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public SetValidazioneCandidatoResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal SetValidazioneCandidatoResult As Integer)
            MyBase.New
            Me.SetValidazioneCandidatoResult = SetValidazioneCandidatoResult
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for SetValidaTuttiCandidati. Unlike SetValidazioneCandidato, it has no
    ''' ClientToken, Validazione or Note, only the header and the two body fields shared by every
    ''' request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SetValidaTuttiCandidati", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class SetValidaTuttiCandidatiRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Only three values are set. Nothing here selects a subset of candidates, so the scope of
        ''' the operation is decided by the service.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for SetValidaTuttiCandidati, which carries only the Integer status.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SetValidaTuttiCandidatiResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class SetValidaTuttiCandidatiResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public SetValidaTuttiCandidatiResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal SetValidaTuttiCandidatiResult As Integer)
            MyBase.New
            Me.SetValidaTuttiCandidatiResult = SetValidaTuttiCandidatiResult
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for CheckValidati. It sends Num_Non_Validati, which also comes back in
    ''' CheckValidatiResponse, so the integer works as an in-out value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CheckValidati", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class CheckValidatiRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        ''' <summary>
        ''' Integer body member at Order 2. A request built with the parameterless constructor sends
        ''' 0 here, because Integer fields default to 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2)> _
        Public Num_Non_Validati As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Num_Non_Validati As Integer)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Num_Non_Validati = Num_Non_Validati
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for CheckValidati, holding the status at Order 0 and the returned
    ''' Num_Non_Validati at Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CheckValidatiResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class CheckValidatiResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public CheckValidatiResult As Integer

        ''' <summary>
        ''' The value the service returns, which is separate from the number sent in the request.
        ''' The caller reads it from here, not from the request object.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public Num_Non_Validati As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal CheckValidatiResult As Integer, ByVal Num_Non_Validati As Integer)
            MyBase.New
            Me.CheckValidatiResult = CheckValidatiResult
            Me.Num_Non_Validati = Num_Non_Validati
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for GetFullAudioCandidato. It identifies the candidate by ClientToken and
    ''' sends objAudio, which the reply also carries.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetFullAudioCandidato", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetFullAudioCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2)> _
        Public ClientToken As String

        ''' <summary>
        ''' Base64-encoded byte buffer at Order 3. Every byte sent adds roughly a third more in
        ''' encoded text, so large arrays enlarge the message in both directions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public objAudio() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The header comes first, followed by the four body fields in Order sequence. The array
        ''' reference is stored as given.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal objAudio() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.objAudio = objAudio
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for GetFullAudioCandidato, holding the status and then the objAudio bytes at
    ''' Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GetFullAudioCandidatoResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GetFullAudioCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public GetFullAudioCandidatoResult As Integer

        ''' <summary>
        ''' Returned audio buffer, decoded from base64 by the serializer. It is a separate field
        ''' from the request's objAudio.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public objAudio() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal GetFullAudioCandidatoResult As Integer, ByVal objAudio() As Byte)
            MyBase.New
            Me.GetFullAudioCandidatoResult = GetFullAudioCandidatoResult
            Me.objAudio = objAudio
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for GeneraFullAudioCandidato. It sends ClientToken and a Nominativo string.
    ''' Its reply carries only an Integer result, so no audio bytes return from this operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GeneraFullAudioCandidato", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GeneraFullAudioCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2)> _
        Public ClientToken As String

        ''' <summary>
        ''' String body member at Order 3, passed through unchanged. This class does no formatting
        ''' or validation of it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=3)> _
        Public Nominativo As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The header comes first, followed by four strings in Order sequence. All the body
        ''' arguments are strings, so mixing up their positions compiles without error but sends
        ''' values under the wrong element names.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal Nominativo As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.Nominativo = Nominativo
        End Sub
    End Class

    ''' <summary>
    ''' Reply contract for GeneraFullAudioCandidato, which carries only the Integer status.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="GeneraFullAudioCandidatoResponse", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class GeneraFullAudioCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public GeneraFullAudioCandidatoResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal GeneraFullAudioCandidatoResult As Integer)
            MyBase.New
            Me.GeneraFullAudioCandidatoResult = GeneraFullAudioCandidatoResult
        End Sub
    End Class

    ''' <summary>
    ''' Request contract for DownloadAudioCandidato. It has the same field set and Order layout as
    ''' the GetFullAudioCandidato request, with objAudio as a base64 byte array at Order 3, but it
    ''' is wrapped in a DownloadAudioCandidato element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadAudioCandidato", WrapperNamespace:="http://www.exam-service.example/", IsWrapped:=True)> _
    Public Class DownloadAudioCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.exam-service.example/")> _
        Public myHeader As myHeader

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=0)> _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=1)> _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=2)> _
        Public ClientToken As String

        ''' <summary>
        ''' Encoded as base64 text by the XmlSerializer, like every byte array in this namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.exam-service.example/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public objAudio() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The header comes first, then the body fields in Order sequence. As in the other
        ''' constructors, Me. is needed so that each parameter is stored in its field rather than
        ''' assigned to itself.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal objAudio() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.objAudio = objAudio
        End Sub
    End Class

End Namespace

Namespace ServiceReference
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTimeFotoAccettazioneCandidatoExternalResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetTimeFotoAccettazioneCandidatoExternalResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetTimeFotoAccettazioneCandidatoExternalResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public time As System.Nullable(Of Date)
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public foto() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Leaves GetTimeFotoAccettazioneCandidatoExternalResult at 0 and time and foto at
            ' Nothing. XmlSerializer, whose attributes these fields carry, needs a public
            ' parameterless constructor so it can create the object before filling its fields from
            ' the reply, so removing it would break reading this response.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetTimeFotoAccettazioneCandidatoExternalResult As Integer, ByVal time As System.Nullable(Of Date), ByVal foto() As Byte)
            ' Arguments map one-to-one to the three body members, in the same sequence as their
            ' Order values 0, 1 and 2. A response built by hand, for example in a test, therefore
            ' has the same shape as one read from the wire.
            MyBase.New
            Me.GetTimeFotoAccettazioneCandidatoExternalResult = GetTimeFotoAccettazioneCandidatoExternalResult
            ' Because the field is Nullable and marked IsNullable true, Nothing is written as an
            ' element flagged nil rather than left out. A reader can then tell an explicit "no
            ' time" apart from an absent element.
            Me.time = time
            ' Only the array reference is stored, not a copy, so later changes to the caller's
            ' array show up in what this object holds. Under base64Binary every 3 bytes become 4
            ' characters, so a 30,000-byte foto is sent as 40,000 characters.
            Me.foto = foto
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimaFotoCandidatoExternal", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetUltimaFotoCandidatoExternalRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public token As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public foto() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public fotoExtTime As System.Nullable(Of Date)
        
        '''<remarks/>
        Public Sub New()
            ' All five fields start as Nothing, fotoExtTime included. A caller using this form
            ' must set myHeader, wsToken, token and foto separately before sending.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As ServiceReference.myHeader, ByVal wsToken As String, ByVal token As String, ByVal foto() As Byte, ByVal fotoExtTime As System.Nullable(Of Date))
            ' myHeader is sent in the SOAP header, while wsToken, token, foto and fotoExtTime
            ' become body elements 0 to 3 inside the GetUltimaFotoCandidatoExternal wrapper.
            ' Reordering the Order values changes the element sequence the service receives.
            MyBase.New
            ' This is the only field here marked MessageHeaderAttribute, so it is kept outside the
            ' wrapper element. The same header object is referenced, not cloned, so one instance
            ' shared across several requests carries any later change into all of them.
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.token = token
            ' The byte array is referenced, not copied, and is written as base64 text. Clearing or
            ' refilling the caller's buffer before the call is sent alters the payload.
            Me.foto = foto
            ' Nothing here is sent as a nil element because of IsNullable true. A Date value is
            ' sent as an XML date-time.
            Me.fotoExtTime = fotoExtTime
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimaFotoCandidatoExternalResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetUltimaFotoCandidatoExternalResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetUltimaFotoCandidatoExternalResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public foto() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public fotoExtTime As System.Nullable(Of Date)
        
        '''<remarks/>
        Public Sub New()
            ' Leaves the Integer result at 0, foto at Nothing and fotoExtTime at Nothing. These
            ' are the values a caller sees for any element the reply does not contain.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetUltimaFotoCandidatoExternalResult As Integer, ByVal foto() As Byte, ByVal fotoExtTime As System.Nullable(Of Date))
            ' foto and fotoExtTime reuse the request's names but sit at Orders 1 and 2 instead of
            ' 2 and 3, because the Integer result takes Order 0. Code copying values between
            ' request and response must match by name, not by position.
            MyBase.New
            ' The result is a plain Integer, not Nullable, so a reply that lacks this element
            ' leaves the field at 0. That cannot be told apart from a reply that sends 0.
            Me.GetUltimaFotoCandidatoExternalResult = GetUltimaFotoCandidatoExternalResult
            Me.foto = foto
            ' A nil fotoExtTime element in the reply becomes Nothing here, so callers must check
            ' HasValue before reading Value.
            Me.fotoExtTime = fotoExtTime
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatoTestConnessioneExt", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetStatoTestConnessioneExtRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IdTest As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public MAC_AddressExt As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3)>  _
        Public FotoExt_MS As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4)>  _
        Public FotoExt_Esito As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public foto() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Has no myHeader, unlike the other request classes with a header. IdTest starts at 0
            ' and every String and the array start at Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal IdTest As Integer, ByVal MAC_AddressExt As String, ByVal FotoExt_MS As String, ByVal FotoExt_Esito As String, ByVal foto() As Byte)
            ' All six values go into the body in Order 0 to 5, starting with wsToken. No field of
            ' this class is placed in the SOAP header.
            MyBase.New
            Me.wsToken = wsToken
            ' IdTest is a value type, so it is always written. An unset IdTest goes out as 0
            ' rather than being omitted.
            Me.IdTest = IdTest
            ' The three String fields have no IsNullable setting. Under XmlSerializer's default a
            ' Nothing string is omitted from the message rather than sent as nil.
            Me.MAC_AddressExt = MAC_AddressExt
            Me.FotoExt_MS = FotoExt_MS
            Me.FotoExt_Esito = FotoExt_Esito
            ' foto is last at Order 5 and is base64-encoded. A 3-byte array, for example, becomes
            ' a 4-character element value.
            Me.foto = foto
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStatoTestConnessioneExtResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetStatoTestConnessioneExtResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetStatoTestConnessioneExtResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public MAC_AddressExt As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public FotoExt_MS As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3)>  _
        Public FotoExt_Esito As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public foto() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Leaves the result at 0 and the three strings and foto at Nothing. Any of them the
            ' reply omits keeps that default.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetStatoTestConnessioneExtResult As Integer, ByVal MAC_AddressExt As String, ByVal FotoExt_MS As String, ByVal FotoExt_Esito As String, ByVal foto() As Byte)
            ' The response repeats MAC_AddressExt, FotoExt_MS, FotoExt_Esito and foto from the
            ' request, each one Order lower. MAC_AddressExt, for example, is Order 2 in the
            ' request and Order 1 here, because IdTest is not echoed and the result takes Order 0.
            MyBase.New
            Me.GetStatoTestConnessioneExtResult = GetStatoTestConnessioneExtResult
            Me.MAC_AddressExt = MAC_AddressExt
            Me.FotoExt_MS = FotoExt_MS
            Me.FotoExt_Esito = FotoExt_Esito
            ' The array is assigned by reference, so the caller and this object share the same
            ' bytes.
            Me.foto = foto
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetChatMsgCommissioneNonLettiConFotoExt", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetChatMsgCommissioneNonLettiConFotoExtRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public ClientToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public Messaggi() As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public fotoExt() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4)>  _
        Public fotoExtBloccata As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' fotoExtBloccata starts False and the strings and both arrays start Nothing. Because
            ' a Boolean is always written, a request sent from this form states False explicitly.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal ClientToken As String, ByVal Messaggi() As String, ByVal fotoExt() As Byte, ByVal fotoExtBloccata As Boolean)
            ' Fills the five body members for the GetChatMsgCommissioneNonLettiConFotoExt wrapper.
            ' This request has no header field, so everything travels inside the wrapper element.
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            ' Messaggi keeps whatever array reference is passed. Nothing and a zero-length array
            ' stay distinct in memory, and the field is serialized as a sequence of string items.
            Me.Messaggi = Messaggi
            ' fotoExt is base64-encoded at Order 3, between Messaggi and the Boolean flag.
            Me.fotoExt = fotoExt
            ' Value-type flag copied by value. Later changes to the caller's variable do not
            ' affect this request.
            Me.fotoExtBloccata = fotoExtBloccata
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetChatMsgCommissioneNonLettiConFotoExtResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetChatMsgCommissioneNonLettiConFotoExtResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetChatMsgCommissioneNonLettiConFotoExtResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public Messaggi() As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public fotoExt() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3)>  _
        Public fotoExtBloccata As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Defaults to a 0 result, Nothing arrays and False for fotoExtBloccata.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetChatMsgCommissioneNonLettiConFotoExtResult As Integer, ByVal Messaggi() As String, ByVal fotoExt() As Byte, ByVal fotoExtBloccata As Boolean)
            ' Same Messaggi, fotoExt and fotoExtBloccata names as the request, each shifted one
            ' Order lower. Messaggi moves from Order 2 to 1 because wsToken and ClientToken are
            ' not repeated and the result takes Order 0.
            MyBase.New
            Me.GetChatMsgCommissioneNonLettiConFotoExtResult = GetChatMsgCommissioneNonLettiConFotoExtResult
            Me.Messaggi = Messaggi
            Me.fotoExt = fotoExt
            ' If the reply omits this element the field stays False, which reads the same as an
            ' explicit False.
            Me.fotoExtBloccata = fotoExtBloccata
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimeFotoCandidato", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetUltimeFotoCandidatoRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public token As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FotoExt() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=5)>  _
        Public fotoBloccata As Boolean
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=6)>  _
        Public fotoExtBloccata As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' All reference fields start Nothing and both Boolean flags start False.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal token As String, ByVal Foto() As Byte, ByVal FotoExt() As Byte, ByVal fotoBloccata As Boolean, ByVal fotoExtBloccata As Boolean)
            ' myHeader goes to the SOAP header and the other seven values fill body Orders 0 to 6.
            ' The constructor's parameter order matches that sequence, so positional calls must
            ' list values in that exact order.
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.token = token
            ' Foto and FotoExt are both Byte arrays and fotoBloccata and fotoExtBloccata are both
            ' Booleans. Swapping either pair of arguments compiles without error and silently
            ' sends the values under the wrong element names.
            Me.Foto = Foto
            ' FotoExt is capitalised here, while other classes use fotoExt. XML element names are
            ' case-sensitive, so these are different elements in the messages.
            Me.FotoExt = FotoExt
            Me.fotoBloccata = fotoBloccata
            ' Last body member at Order 6, and always written because it is a value type.
            Me.fotoExtBloccata = fotoExtBloccata
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimeFotoCandidatoResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetUltimeFotoCandidatoResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetUltimeFotoCandidatoResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public FotoExt() As Byte
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3)>  _
        Public fotoBloccata As Boolean
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4)>  _
        Public fotoExtBloccata As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Starts with result 0, both arrays Nothing and both flags False.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetUltimeFotoCandidatoResult As Integer, ByVal Foto() As Byte, ByVal FotoExt() As Byte, ByVal fotoBloccata As Boolean, ByVal fotoExtBloccata As Boolean)
            ' Mirrors the request's last four members, Foto, FotoExt, fotoBloccata and
            ' fotoExtBloccata, at Orders 1 to 4 instead of 3 to 6.
            MyBase.New
            Me.GetUltimeFotoCandidatoResult = GetUltimeFotoCandidatoResult
            ' Both arrays are stored by reference. A caller that edits Foto after reading it edits
            ' the data this response holds.
            Me.Foto = Foto
            Me.FotoExt = FotoExt
            Me.fotoBloccata = fotoBloccata
            ' The pairing of each array with its flag exists only by name. Nothing in the class
            ' links Foto to fotoBloccata or FotoExt to fotoExtBloccata.
            Me.fotoExtBloccata = fotoExtBloccata
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoFotoExtCandidato", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetElencoFotoExtCandidatoRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public ClientToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoFotoExt() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' All five fields start Nothing, including the header object.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal xmlElencoFotoExt() As Byte)
            ' Same header and leading body members as GetUltimeFotoCandidatoRequest (myHeader,
            ' wsToken, IpClientCommissione), followed by ClientToken and a byte array at Orders 2
            ' and 3.
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            ' xmlElencoFotoExt is treated only as bytes and sent as base64. This class does not
            ' read or check what the bytes contain.
            Me.xmlElencoFotoExt = xmlElencoFotoExt
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoFotoExtCandidatoResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetElencoFotoExtCandidatoResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public GetElencoFotoExtCandidatoResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoFotoExt() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Leaves the result at 0 and xmlElencoFotoExt at Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetElencoFotoExtCandidatoResult As Integer, ByVal xmlElencoFotoExt() As Byte)
            ' The response carries only the result and the same xmlElencoFotoExt name as the
            ' request, now at Order 1 instead of 3.
            MyBase.New
            Me.GetElencoFotoExtCandidatoResult = GetElencoFotoExtCandidatoResult
            ' A reply without this element leaves the field Nothing, so callers must handle
            ' Nothing before decoding the bytes.
            Me.xmlElencoFotoExt = xmlElencoFotoExt
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendAllegatoAccettazione", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class SendAllegatoAccettazioneRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public ClientToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public TipoFile As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public File() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' TipoFile starts at 0 and the strings and File start at Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal ClientToken As String, ByVal TipoFile As Integer, ByVal File() As Byte)
            ' Four body members at Orders 0 to 3 and no header field, unlike
            ' GetAllegatoAccettazioneRequest, which adds myHeader and IpClientCommissione.
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            ' TipoFile is a plain Integer with no range check here. Any value, including 0 or a
            ' negative number, is sent as given.
            Me.TipoFile = TipoFile
            ' File is base64-encoded, so a 300-byte file becomes 400 characters in the message
            ' body.
            Me.File = File
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendAllegatoAccettazioneResponse", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class SendAllegatoAccettazioneResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public SendAllegatoAccettazioneResult As Integer
        
        '''<remarks/>
        Public Sub New()
            ' Leaves SendAllegatoAccettazioneResult at 0. That is also what a reply without the
            ' element produces.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal SendAllegatoAccettazioneResult As Integer)
            ' The only body member. Nothing sent in the request is echoed back in this response.
            MyBase.New
            Me.SendAllegatoAccettazioneResult = SendAllegatoAccettazioneResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetAllegatoAccettazione", WrapperNamespace:="http://www.examservice.example/", IsWrapped:=true)>  _
    Partial Public Class GetAllegatoAccettazioneRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.examservice.example/")>  _
        Public myHeader As ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=2)>  _
        Public ClientToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=3)>  _
        Public TipoFile As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.examservice.example/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public File() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' All reference fields start Nothing and TipoFile starts at 0.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal TipoFile As Integer, ByVal File() As Byte)
            ' Adds myHeader in the SOAP header and IpClientCommissione at Order 1 to the fields
            ' SendAllegatoAccettazioneRequest uses. ClientToken, TipoFile and File therefore sit
            ' one Order later, at 2, 3 and 4 instead of 1, 2 and 3.
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            ' Same Integer TipoFile as the send request, copied as given with no validation.
            Me.TipoFile = TipoFile
            ' File is stored by reference and written as base64 at Order 4, the last body element
            ' of this wrapper.
            Me.File = File
        End Sub
    End Class
    
End Namespace

' Declares the request and response message shapes a WCF client exchanges with a SOAP service, one
' class per request or per response of each operation. Each class carries a wrapped
' MessageContract, so its public fields are written inside a single element named by WrapperName,
' in the order set by each member's Order value. Any myHeader field goes into the SOAP header
' rather than the body. Several responses repeat a request field with the same name and type, so
' that value is sent out and returned. The classes hold only public fields and two constructors
' each, and every constructor only assigns, without checking anything.
Namespace ServiceReference
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadAudioCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class DownloadAudioCandidatoResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public DownloadAudioCandidatoResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public objAudio() As Byte
        
        ''' <summary>
        ''' Leaves DownloadAudioCandidatoResult at 0 and objAudio at Nothing until they are
        ''' assigned, so an instance read before filling reports a result of 0 and no audio bytes.
        ''' </summary>
        Public Sub New()
            ' Calls the Object constructor, the only base these classes have, so it adds nothing
            ' beyond the implicit call.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a filled response in one step. Each parameter has the same name as its field, so
        ''' only the Me. prefix makes each assignment target the field; without it the parameter
        ''' would be assigned to itself and the field would stay at its default.
        ''' </summary>
        Public Sub New(ByVal DownloadAudioCandidatoResult As Integer, ByVal objAudio() As Byte)
            MyBase.New
            Me.DownloadAudioCandidatoResult = DownloadAudioCandidatoResult
            ' Stores the caller's array reference, not a copy, so later writes to the passed array
            ' show up in objAudio, and passing Nothing leaves objAudio Nothing.
            Me.objAudio = objAudio
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTotAudioCandidati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetTotAudioCandidatiRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public totFiles As Integer
        
        ''' <summary>
        ''' With this constructor myHeader, wsToken and IpClientCommissione stay Nothing and
        ''' totFiles stays 0, so each field has to be assigned by hand before the request carries
        ''' any values.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order follows the message layout: myHeader goes to the SOAP header, then
        ''' wsToken, IpClientCommissione and totFiles fill body positions 0, 1 and 2 inside the
        ''' GetTotAudioCandidati wrapper.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal totFiles As Integer)
            MyBase.New
            ' Only this field is marked as a message header; every assignment below fills a body
            ' member.
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' totFiles goes out in the request at Order 2, and a field with the same name comes
            ' back in GetTotAudioCandidatiResponse at Order 1, so the value is sent and returned.
            Me.totFiles = totFiles
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTotAudioCandidatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetTotAudioCandidatiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetTotAudioCandidatiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public totFiles As Integer
        
        ''' <summary>
        ''' GetTotAudioCandidatiResult and totFiles both start at 0, which looks the same as a real
        ''' zero from the service, so an unfilled instance and a filled one cannot be told apart by
        ''' their values.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow body Order, with the operation result at 0 and the returned
        ''' totFiles at 1. For example, New(0, 5) gives a result of 0 and a totFiles of 5.
        ''' </summary>
        Public Sub New(ByVal GetTotAudioCandidatiResult As Integer, ByVal totFiles As Integer)
            MyBase.New
            Me.GetTotAudioCandidatiResult = GetTotAudioCandidatiResult
            Me.totFiles = totFiles
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CompressFilesAudioCandidati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class CompressFilesAudioCandidatiRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public objAudio() As Byte
        
        ''' <summary>
        ''' objAudio starts as Nothing and the strings start as Nothing, so an unfilled request
        ''' holds no audio bytes and no token.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The byte array goes in body position 2 and is marked base64Binary, so its size as text
        ''' grows by about four thirds. Three bytes become 4 characters, and a single byte still
        ''' becomes 4 characters because of padding.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal objAudio() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The reference is kept as passed, so filling or clearing that array after
            ' construction but before the request is serialized changes what gets sent.
            Me.objAudio = objAudio
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CompressFilesAudioCandidatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class CompressFilesAudioCandidatiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public CompressFilesAudioCandidatiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public objAudio() As Byte
        
        ''' <summary>
        ''' Both fields start at their defaults, 0 for the Integer and Nothing for the array.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' objAudio appears in both this response and CompressFilesAudioCandidatiRequest, with the
        ''' same name, type and base64Binary format. Audio bytes therefore go out at request Order 2
        ''' and come back at response Order 1.
        ''' </summary>
        Public Sub New(ByVal CompressFilesAudioCandidatiResult As Integer, ByVal objAudio() As Byte)
            MyBase.New
            Me.CompressFilesAudioCandidatiResult = CompressFilesAudioCandidatiResult
            Me.objAudio = objAudio
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtRisultati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetDtRisultatiRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlRisultati() As Byte
        
        ''' <summary>
        ''' xmlRisultati is declared as a byte array rather than a string, so whatever it holds
        ''' travels as base64 text rather than as nested XML elements, and the receiver gets raw
        ''' bytes.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This follows the same layout as the other requests that carry myHeader: the header
        ''' first, then wsToken, IpClientCommissione and the byte payload at Orders 0, 1 and 2.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlRisultati() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' Passing Nothing leaves xmlRisultati Nothing, while an array of length 0 is a
            ' separate value, and any code that tests the field sees the two differently.
            Me.xmlRisultati = xmlRisultati
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtRisultatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetDtRisultatiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetDtRisultatiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlRisultati() As Byte
        
        ''' <summary>
        ''' Starts with GetDtRisultatiResult at 0 and xmlRisultati at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The integer result sits at Order 0 and the returned bytes at Order 1, matching this
        ''' constructor's parameter order. Passing the arguments in swapped order does not compile,
        ''' because Integer and Byte() do not convert into each other.
        ''' </summary>
        Public Sub New(ByVal GetDtRisultatiResult As Integer, ByVal xmlRisultati() As Byte)
            MyBase.New
            Me.GetDtRisultatiResult = GetDtRisultatiResult
            Me.xmlRisultati = xmlRisultati
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtPrenotati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetDtPrenotatiRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlPrenotati() As Byte
        
        ''' <summary>
        ''' Every field starts empty. The class has the same shape as GetDtRisultatiRequest and
        ''' differs only in the wrapper name and in the byte payload, xmlPrenotati.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the header and the three body members in declared order and checks nothing, so a
        ''' Nothing token or address is stored without complaint.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlPrenotati() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The array is shared with the caller rather than duplicated.
            Me.xmlPrenotati = xmlPrenotati
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtPrenotatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetDtPrenotatiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetDtPrenotatiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlPrenotati() As Byte
        
        ''' <summary>
        ''' Starts with GetDtPrenotatiResult at 0 and xmlPrenotati at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' xmlPrenotati comes back under the same element name it was sent under in
        ''' GetDtPrenotatiRequest, so a round trip returns a byte array in a field of the same name.
        ''' </summary>
        Public Sub New(ByVal GetDtPrenotatiResult As Integer, ByVal xmlPrenotati() As Byte)
            MyBase.New
            Me.GetDtPrenotatiResult = GetDtPrenotatiResult
            Me.xmlPrenotati = xmlPrenotati
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtPartecipanti", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetDtPartecipantiRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlPartecipanti() As Byte
        
        ''' <summary>
        ''' Leaves the header, both strings and xmlPartecipanti unset; the class has the same
        ''' four-member shape as the other byte-payload requests.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' No Name is given in MessageBodyMember, so each field name is also its XML element name.
        ''' Renaming xmlPartecipanti or any other field here would change the element name on the
        ''' wire, while renaming the class would not.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlPartecipanti() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The byte payload sits last, at Order 2, after the two strings.
            Me.xmlPartecipanti = xmlPartecipanti
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtPartecipantiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class GetDtPartecipantiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetDtPartecipantiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlPartecipanti() As Byte
        
        ''' <summary>
        ''' The Integer result defaults to 0 and the array to Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The result comes at Order 0 and xmlPartecipanti at Order 1, mirroring the request's
        ''' payload name.
        ''' </summary>
        Public Sub New(ByVal GetDtPartecipantiResult As Integer, ByVal xmlPartecipanti() As Byte)
            MyBase.New
            Me.GetDtPartecipantiResult = GetDtPartecipantiResult
            Me.xmlPartecipanti = xmlPartecipanti
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendPecRisultatoCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SendPecRisultatoCandidatoRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ClientToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public PasswordPEC As String
        
        ''' <summary>
        ''' This request has no byte payload. After the usual wsToken and IpClientCommissione, two
        ''' more strings follow: ClientToken at Order 2 and PasswordPEC at Order 3.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' PasswordPEC is held as a plain String field and written as ordinary element text in the
        ''' body; nothing in this class encodes or masks it.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal PasswordPEC As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            ' This is assigned last, matching its place as the final body member.
            Me.PasswordPEC = PasswordPEC
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendPecRisultatoCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SendPecRisultatoCandidatoResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendPecRisultatoCandidatoResult As Integer
        
        ''' <summary>
        ''' The response carries only an Integer result and no payload, so that number is all a
        ''' caller gets back, and a default instance reports 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' New(3), for example, sets SendPecRisultatoCandidatoResult to 3 and nothing else.
        ''' </summary>
        Public Sub New(ByVal SendPecRisultatoCandidatoResult As Integer)
            MyBase.New
            Me.SendPecRisultatoCandidatoResult = SendPecRisultatoCandidatoResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestDownload", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class TestDownloadRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public UserName As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public Password As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public MAC_Address As String
        
        ''' <summary>
        ''' Unlike the requests that carry myHeader, this one has no header and no wsToken.
        ''' UserName, Password and MAC_Address go in the body at Orders 0 to 2, and all three start
        ''' as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order matches body Order, so shifted arguments would send the password
        ''' under the UserName element. All three are strings, so the compiler cannot catch such a
        ''' mistake.
        ''' </summary>
        Public Sub New(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String)
            MyBase.New
            Me.UserName = UserName
            Me.Password = Password
            Me.MAC_Address = MAC_Address
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestDownloadResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class TestDownloadResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public TestDownloadResult() As Byte
        
        ''' <summary>
        ''' Here the operation result is itself the byte array, at Order 0, with no separate Integer
        ''' code, and a default instance holds Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's array, whose Length is the number of result bytes. For example, 1,024
        ''' bytes take 342 base64 groups of 4, or 1,368 characters, as text.
        ''' </summary>
        Public Sub New(ByVal TestDownloadResult() As Byte)
            MyBase.New
            Me.TestDownloadResult = TestDownloadResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestUpload", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class TestUploadRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public UserName As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public Password As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public MAC_Address As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public fileUpload() As Byte
        
        ''' <summary>
        ''' All four fields start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the same three credential strings as TestDownloadRequest plus fileUpload at Order
        ''' 3; the byte array is the only member that differs between the two test requests.
        ''' </summary>
        Public Sub New(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String, ByVal fileUpload() As Byte)
            MyBase.New
            Me.UserName = UserName
            Me.Password = Password
            Me.MAC_Address = MAC_Address
            ' Stores the array reference, so building the request does not duplicate a large
            ' upload buffer in memory.
            Me.fileUpload = fileUpload
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="TestUploadResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class TestUploadResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public TestUploadResult As Boolean
        
        ''' <summary>
        ''' The result is a Boolean, unlike the Integer results elsewhere, so it defaults to False,
        ''' and an unfilled instance cannot be told apart from a False reply.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The single argument becomes the whole response body at Order 0.
        ''' </summary>
        Public Sub New(ByVal TestUploadResult As Boolean)
            MyBase.New
            Me.TestUploadResult = TestUploadResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InvioAllegatoTestConnessione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class InvioAllegatoTestConnessioneRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public IdTest As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ProgressivoTest As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public TipoAllegato As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public fileUpload() As Byte
        
        ''' <summary>
        ''' There is no header, token or credential here; the request carries only IdTest,
        ''' ProgressivoTest and TipoAllegato, which start at 0, and fileUpload, which starts as
        ''' Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The first three parameters are all Integer at Orders 0 to 2, so swapping IdTest and
        ''' ProgressivoTest compiles and sends the values under the wrong elements. For example,
        ''' New(7, 2, 1, data) sends IdTest 7, ProgressivoTest 2 and TipoAllegato 1, in that order.
        ''' </summary>
        Public Sub New(ByVal IdTest As Integer, ByVal ProgressivoTest As Integer, ByVal TipoAllegato As Integer, ByVal fileUpload() As Byte)
            MyBase.New
            Me.IdTest = IdTest
            Me.ProgressivoTest = ProgressivoTest
            Me.TipoAllegato = TipoAllegato
            ' fileUpload at Order 3 is base64Binary like the other byte payloads, and this
            ' constructor accepts both Nothing and an empty array without checking.
            Me.fileUpload = fileUpload
        End Sub
    End Class
    
End Namespace

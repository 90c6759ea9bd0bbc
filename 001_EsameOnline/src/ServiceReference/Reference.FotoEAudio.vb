' Defines the request and response message shapes a client uses to exchange candidate photos,
' audio recordings, session number and date, and candidate score data with a SOAP web service.
' Most operations pair a Request class with a Response class. The Request class is wrapped in an
' element named after the operation. The Response class is wrapped in that name plus "Response".
' Both use the service's XML namespace so the serializer can match elements on the way in and out.
' Request fields named myHeader travel as SOAP headers, and every other field goes into the body
' in ascending Order. Each response starts with an Integer result, and several then repeat request
' fields such as Foto or ElencoCandidati.
Namespace ServiceReference

    ''' <summary>
    ''' Reply for GetFotoCandidato, holding the Integer result, then Codicefiscale, then the photo
    ''' bytes inside one wrapper element. DebuggerStepThrough makes the debugger skip over these
    ''' constructors. EditorBrowsable Advanced can hide the class from IntelliSense lists when
    ''' advanced members are filtered out.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetFotoCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetFotoCandidatoResponse

        ''' <summary>
        ''' No body member in this file sets a Name, so each element on the wire is named after its
        ''' field. Renaming a field changes the XML and breaks the match with the service's schema.
        ''' Order starts at 0 and fixes the sequence of elements inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetFotoCandidatoResult As Integer

        ''' <summary>
        ''' Plain string with no format check here: whatever text the service sends is stored
        ''' unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public Codicefiscale As String

        ''' <summary>
        ''' The base64Binary data type makes the serializer write the array as base64 text, which is
        ''' a third larger than the raw bytes. For example, a 30,000-byte photo becomes 40,000
        ''' characters in the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        ''' <summary>
        ''' Leaves the result at 0 and Codicefiscale and Foto at Nothing, giving the serializer an
        ''' empty instance to fill from the incoming message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the three arguments into the fields. Foto keeps a reference to the caller's array
        ''' rather than a copy, so later edits to that array show up in this object.
        ''' </summary>
        Public Sub New(ByVal GetFotoCandidatoResult As Integer, ByVal Codicefiscale As String, ByVal Foto() As Byte)
            MyBase.New
            Me.GetFotoCandidatoResult = GetFotoCandidatoResult
            Me.Codicefiscale = Codicefiscale
            Me.Foto = Foto
        End Sub
    End Class

    ''' <summary>
    ''' Request for GetUltimaFotoCandidato. Five values travel in the body, and myHeader travels in
    ''' the SOAP header, outside the wrapper element where Order does not apply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimaFotoCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetUltimaFotoCandidatoRequest

        ''' <summary>
        ''' MessageHeader sets only the namespace, so the header element is named after the field,
        ''' myHeader. Renaming the field changes the header the service receives.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader

        ''' <summary>
        ''' wsToken holds Order 0 in every request body in this file, so it is always the first
        ''' element inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public token As String

        ''' <summary>
        ''' The request already sends Foto and fotoBloccata, and the response below has its own Foto
        ''' and fotoBloccata. After a call, the values the service returned are in the response
        ''' object, while this instance keeps what the caller sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        ''' <summary>
        ''' A Boolean that stays False when the parameterless constructor is used and the field is
        ''' never set, so "not set" and "False" look the same to the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4)>  _
        Public fotoBloccata As Boolean

        ''' <summary>
        ''' Leaves myHeader and the three strings at Nothing, Foto at Nothing and fotoBloccata at
        ''' False. Callers using this constructor must assign the members the service expects.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments follow the header first, then body Order 0 to 4. Swapping the three String
        ''' parameters at a call site still compiles but sends each value under the wrong element.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal token As String, ByVal Foto() As Byte, ByVal fotoBloccata As Boolean)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.token = token
            Me.Foto = Foto
            Me.fotoBloccata = fotoBloccata
        End Sub
    End Class

    ''' <summary>
    ''' Reply for GetUltimaFotoCandidato. Foto and fotoBloccata sit at Order 1 and 2 here rather
    ''' than 3 and 4 as in the request, because only the Integer result comes before them. Their
    ''' position depends on the message, not on the field name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetUltimaFotoCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetUltimaFotoCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetUltimaFotoCandidatoResult As Integer

        ''' <summary>
        ''' Base64 text like the request's photo, so a large image roughly adds a third to the size
        ''' of this reply as well.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public fotoBloccata As Boolean

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns the result, the returned photo array by reference, and the flag, in the same
        ''' order as Order 0 to 2.
        ''' </summary>
        Public Sub New(ByVal GetUltimaFotoCandidatoResult As Integer, ByVal Foto() As Byte, ByVal fotoBloccata As Boolean)
            MyBase.New
            Me.GetUltimaFotoCandidatoResult = GetUltimaFotoCandidatoResult
            Me.Foto = Foto
            Me.fotoBloccata = fotoBloccata
        End Sub
    End Class

    ''' <summary>
    ''' Request for GetNumeroDataSessione. DataOraSessione is a String, not a date type, so no
    ''' parsing, time zone or culture formatting happens here. The text the caller supplies is sent
    ''' as it is.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetNumeroDataSessione", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetNumeroDataSessioneRequest

        ''' <summary>
        ''' Same header member as the other requests that carry one: it sits outside the body, in
        ''' the SOAP header.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public NumeroSessione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public DataOraSessione As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments go header first and then the three body strings in Order. All three strings
        ''' have the same type, so argument order is the only guard against mixing them up.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal NumeroSessione As String, ByVal DataOraSessione As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.NumeroSessione = NumeroSessione
            Me.DataOraSessione = DataOraSessione
        End Sub
    End Class

    ''' <summary>
    ''' Reply that returns NumeroSessione and DataOraSessione after the Integer result, still as
    ''' strings. Any conversion to a date must be done by the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetNumeroDataSessioneResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetNumeroDataSessioneResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetNumeroDataSessioneResult As Integer

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public NumeroSessione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public DataOraSessione As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the result and both strings exactly as given, with no trimming or validation.
        ''' </summary>
        Public Sub New(ByVal GetNumeroDataSessioneResult As Integer, ByVal NumeroSessione As String, ByVal DataOraSessione As String)
            MyBase.New
            Me.GetNumeroDataSessioneResult = GetNumeroDataSessioneResult
            Me.NumeroSessione = NumeroSessione
            Me.DataOraSessione = DataOraSessione
        End Sub
    End Class

    ''' <summary>
    ''' Request for GetPunteggioCandidati. ElencoCandidati is a single string, so any list structure
    ''' inside it is opaque to this class and is neither split nor checked.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPunteggioCandidati", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetPunteggioCandidatiRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ElencoCandidati As String

        ''' <summary>
        ''' The two counts are Integers and stay 0 unless assigned, so an unset count can't be told
        ''' apart from a real zero of promoted or failed candidates.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public NumeroCandidatiPromossi As Integer

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4)>  _
        Public NumeroCandidatiBocciati As Integer

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments follow the header and then body Order 0 to 4. The two Integer counts are
        ''' adjacent and easy to swap without a compile error.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ElencoCandidati As String, ByVal NumeroCandidatiPromossi As Integer, ByVal NumeroCandidatiBocciati As Integer)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ElencoCandidati = ElencoCandidati
            Me.NumeroCandidatiPromossi = NumeroCandidatiPromossi
            Me.NumeroCandidatiBocciati = NumeroCandidatiBocciati
        End Sub
    End Class

    ''' <summary>
    ''' Reply for GetPunteggioCandidati. The candidate list and both counts come back after the
    ''' Integer result, so the caller reads the service's values from here rather than from the
    ''' request object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetPunteggioCandidatiResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetPunteggioCandidatiResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetPunteggioCandidatiResult As Integer

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ElencoCandidati As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public NumeroCandidatiPromossi As Integer

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public NumeroCandidatiBocciati As Integer

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns the result, the list string and the two counts in Order sequence.
        ''' </summary>
        Public Sub New(ByVal GetPunteggioCandidatiResult As Integer, ByVal ElencoCandidati As String, ByVal NumeroCandidatiPromossi As Integer, ByVal NumeroCandidatiBocciati As Integer)
            MyBase.New
            Me.GetPunteggioCandidatiResult = GetPunteggioCandidatiResult
            Me.ElencoCandidati = ElencoCandidati
            Me.NumeroCandidatiPromossi = NumeroCandidatiPromossi
            Me.NumeroCandidatiBocciati = NumeroCandidatiBocciati
        End Sub
    End Class

    ''' <summary>
    ''' Request for GetCandidatoPunteggio, combining the candidate list string with a single
    ''' TokenCandidato after the header, wsToken and IpClientCommissione.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCandidatoPunteggio", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetCandidatoPunteggioRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ElencoCandidati As String

        ''' <summary>
        ''' TokenCandidato is the last body element (Order 3), and it also appears in the response
        ''' at Order 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3)>  _
        Public TokenCandidato As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments are the header, then the four body strings in Order 0 to 3. All four share the
        ''' String type, so a transposed call still compiles.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ElencoCandidati As String, ByVal TokenCandidato As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ElencoCandidati = ElencoCandidati
            Me.TokenCandidato = TokenCandidato
        End Sub
    End Class

    ''' <summary>
    ''' Reply for GetCandidatoPunteggio. ElencoCandidati and TokenCandidato follow the Integer
    ''' result, one position earlier than in the request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCandidatoPunteggioResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetCandidatoPunteggioResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetCandidatoPunteggioResult As Integer

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ElencoCandidati As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public TokenCandidato As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies the result and the two strings with no checks. Nothing is done with empty or
        ''' Nothing values.
        ''' </summary>
        Public Sub New(ByVal GetCandidatoPunteggioResult As Integer, ByVal ElencoCandidati As String, ByVal TokenCandidato As String)
            MyBase.New
            Me.GetCandidatoPunteggioResult = GetCandidatoPunteggioResult
            Me.ElencoCandidati = ElencoCandidati
            Me.TokenCandidato = TokenCandidato
        End Sub
    End Class

    ''' <summary>
    ''' Request for SendFotoCandidato. It has no myHeader member, so these contracts add no custom
    ''' SOAP header to this call, and the body holds only the two token strings and the photo.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendFotoCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendFotoCandidatoRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ClientToken As String

        ''' <summary>
        ''' Base64 encoding grows the upload by a third, so a 60,000-byte photo is sent as 80,000
        ''' characters of text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores both tokens and a reference to the caller's photo array. Changing that array
        ''' before the message is sent changes what is uploaded.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal ClientToken As String, ByVal Foto() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            Me.Foto = Foto
        End Sub
    End Class

    ''' <summary>
    ''' The only content is the Integer result, so this call returns no data beyond that number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendFotoCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendFotoCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendFotoCandidatoResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal SendFotoCandidatoResult As Integer)
            MyBase.New
            Me.SendFotoCandidatoResult = SendFotoCandidatoResult
        End Sub
    End Class

    ''' <summary>
    ''' Request for SendFotoExternalCandidato. It has the same three members in the same Order as
    ''' SendFotoCandidatoRequest, and only the wrapper element name sends the message to a different
    ''' operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendFotoExternalCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendFotoExternalCandidatoRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ClientToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Foto() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Same assignment pattern as the SendFotoCandidatoRequest constructor, with Foto held by
        ''' reference.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal ClientToken As String, ByVal Foto() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            Me.Foto = Foto
        End Sub
    End Class

    ''' <summary>
    ''' Like the SendFotoCandidato reply, it holds only an Integer result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendFotoExternalCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendFotoExternalCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendFotoExternalCandidatoResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal SendFotoExternalCandidatoResult As Integer)
            MyBase.New
            Me.SendFotoExternalCandidatoResult = SendFotoExternalCandidatoResult
        End Sub
    End Class

    ''' <summary>
    ''' Request for SendAudioCandidato. It carries two base64 byte arrays and a string in one body.
    ''' For example, 90,000 bytes of audio plus a 12,000-byte image become 120,000 plus 16,000
    ''' characters of base64 text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendAudioCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendAudioCandidatoRequest

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public ClientToken As String

        ''' <summary>
        ''' Audio comes before bImageWave (Order 2 and 3), so the service reads the recording first.
        ''' Both use the same base64 encoding.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Audio() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public bImageWave() As Byte

        ''' <summary>
        ''' waveValues is a plain string sent after both arrays. Its contents are not checked here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=4)>  _
        Public waveValues As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Assigns both tokens, both arrays by reference and the string. The two Byte() parameters
        ''' are adjacent, so swapping Audio and bImageWave at a call site compiles but sends each
        ''' under the wrong element.
        ''' </summary>
        Public Sub New(ByVal wsToken As String, ByVal ClientToken As String, ByVal Audio() As Byte, ByVal bImageWave() As Byte, ByVal waveValues As String)
            MyBase.New
            Me.wsToken = wsToken
            Me.ClientToken = ClientToken
            Me.Audio = Audio
            Me.bImageWave = bImageWave
            Me.waveValues = waveValues
        End Sub
    End Class

    ''' <summary>
    ''' Reply holding only the Integer result for the audio upload.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendAudioCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SendAudioCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendAudioCandidatoResult As Integer

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal SendAudioCandidatoResult As Integer)
            MyBase.New
            Me.SendAudioCandidatoResult = SendAudioCandidatoResult
        End Sub
    End Class

    ''' <summary>
    ''' Request for GetElencoAudioCandidato. It sends header, wsToken, IpClientCommissione and
    ''' ClientToken, plus an xmlElencoAudio byte array that the service returns in the response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoAudioCandidato", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetElencoAudioCandidatoRequest

        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As EsameOnline.ServiceReference.myHeader

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public IpClientCommissione As String

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public ClientToken As String

        ''' <summary>
        ''' Despite the name, this member is typed as bytes and base64-encoded, so nothing here
        ''' parses or validates the content as XML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoAudio() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments go header first, then body Order 0 to 3, with xmlElencoAudio stored by
        ''' reference.
        ''' </summary>
        Public Sub New(ByVal myHeader As EsameOnline.ServiceReference.myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal ClientToken As String, ByVal xmlElencoAudio() As Byte)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.ClientToken = ClientToken
            Me.xmlElencoAudio = xmlElencoAudio
        End Sub
    End Class

    ''' <summary>
    ''' Reply for GetElencoAudioCandidato. It returns the Integer result and then its own
    ''' xmlElencoAudio array, separate from the one in the request object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoAudioCandidatoResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetElencoAudioCandidatoResponse

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public GetElencoAudioCandidatoResult As Integer

        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlElencoAudio() As Byte

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the result and a reference to the returned byte array without copying or decoding
        ''' it.
        ''' </summary>
        Public Sub New(ByVal GetElencoAudioCandidatoResult As Integer, ByVal xmlElencoAudio() As Byte)
            MyBase.New
            Me.GetElencoAudioCandidatoResult = GetElencoAudioCandidatoResult
            Me.xmlElencoAudio = xmlElencoAudio
        End Sub
    End Class
End Namespace

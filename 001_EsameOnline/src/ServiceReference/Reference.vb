' Defines the messages for seven wrapped SOAP operations, each as a request class and a response
' class, plus the myHeader type that three of the requests put in the SOAP header. A caller fills
' a request through its full constructor or its public fields. The service-model runtime then
' writes each body field as a child of the wrapper element named in MessageContractAttribute, in
' the sequence set by Order, and reads the reply into the matching response class. Every response
' carries an Integer result, and six of the seven also return a field that has the same name and
' type as one sent in the request, so that slot travels in both directions. Byte-array fields go
' on the wire as base64 text.
Option Strict On
Option Explicit On


Namespace ServiceReference
    
    ''' <summary>
    ''' Header payload shared by ImportIdGEAMRequest, GetIdGEAMRequest and
    ''' GetElencoIdOAMCandidatiRequest. It is serialized as XML in the service namespace given by
    ''' XmlTypeAttribute. Every setter raises PropertyChanged, so subscribers see each assignment
    ''' made after they attach.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9032.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ixnotro.example/")>  _
    Public Class myHeader
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for NomeDB. It is private and changed only through the property setter,
        ''' which is what guarantees a PropertyChanged notification for each assignment.
        ''' </summary>
        Private NomeDBField As String
        
        ''' <summary>
        ''' Receives any XML attributes on the header element that match no declared member. The
        ''' XmlAnyAttribute marker on AnyAttr makes the serializer fill this array when reading and
        ''' write its contents back out when sending, so extra attributes survive a round trip.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NomeDB() As String
            Get
                Return Me.NomeDBField
            End Get
            Set
                ' No comparison with the old value is made, so the event fires on every
                ' assignment, including one that stores the same string again.
                Me.NomeDBField = value
                ' The literal must match the property name exactly. Renaming NomeDB without
                ' changing this string leaves handlers that filter on the new name without
                ' notification.
                Me.RaisePropertyChanged("NomeDB")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                ' The caller's array is stored as is, not copied, so edits to its elements after
                ' this assignment raise no event but still reach the serialized header.
                Me.anyAttrField = value
                ' Same rule as NomeDB: the string passed here must stay in step with the property
                ' name AnyAttr.
                Me.RaisePropertyChanged("AnyAttr")
            End Set
        End Property
        
        ''' <summary>
        ''' Satisfies INotifyPropertyChanged. Handlers receive this header instance as sender and
        ''' the changed property's name in the event arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can report its own properties through the same event.
        ''' RaiseEvent in Visual Basic does nothing when no handler is attached, so the setters can
        ''' run before anyone subscribes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ImportIdGEAM", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class ImportIdGEAMRequest
        
        ''' <summary>
        ''' MessageHeaderAttribute sends this object in the SOAP header instead of inside the
        ''' ImportIdGEAM wrapper. The three body members that follow are written in Order 0, 1, 2:
        ''' wsToken, then IpClientCommissione, then lines.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.example/")>  _
        Public myHeader As myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2)>  _
        Public lines() As String
        
        '''<remarks/>
        Public Sub New()
            ' A parameterless constructor lets the runtime create an empty instance and then set
            ' the public fields one by one. Here every field starts as Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal lines() As String)
            ' Each argument is assigned to the field of the same name. Me is required because the
            ' parameters hide the fields.
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The array reference is kept rather than copied. Changes the caller makes to its
            ' elements before the call is sent appear in the outgoing message.
            Me.lines = lines
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ImportIdGEAMResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class ImportIdGEAMResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public ImportIdGEAMResult As Integer
        
        '''<remarks/>
        Public Sub New()
            ' ImportIdGEAMResult starts at the Integer default of 0 after this constructor. It is
            ' the only body member of this response, so nothing sent in lines comes back.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal ImportIdGEAMResult As Integer)
            MyBase.New
            ' The value is taken unchanged; no range is checked, so negative or zero results are
            ' stored as given.
            Me.ImportIdGEAMResult = ImportIdGEAMResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetIdGEAM", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetIdGEAMRequest
        
        ''' <summary>
        ''' Same header placement as in ImportIdGEAMRequest. The third body member is a single
        ''' string, jsonStringResult, in place of a string array.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.example/")>  _
        Public myHeader As myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2)>  _
        Public jsonStringResult As String
        
        '''<remarks/>
        Public Sub New()
            ' Used when the runtime builds the request from fields; all three strings and the
            ' header start as Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal jsonStringResult As String)
            ' Argument order matches the Order sequence of the body members, with the header
            ' first.
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' GetIdGEAMResponse also has a jsonStringResult member, so the operation sends a value
            ' and receives one under the same element name. The two fields belong to separate
            ' objects, and the returned value must be read from the response.
            Me.jsonStringResult = jsonStringResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetIdGEAMResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetIdGEAMResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public GetIdGEAMResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public jsonStringResult As String
        
        '''<remarks/>
        Public Sub New()
            ' GetIdGEAMResult is 0 and jsonStringResult is Nothing until the runtime or the other
            ' constructor sets them.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetIdGEAMResult As Integer, ByVal jsonStringResult As String)
            MyBase.New
            Me.GetIdGEAMResult = GetIdGEAMResult
            ' The Integer result comes first at Order 0, and the string follows at Order 1,
            ' matching the sequence expected inside the GetIdGEAMResponse wrapper.
            Me.jsonStringResult = jsonStringResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoIdOAMCandidati", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetElencoIdOAMCandidatiRequest
        
        ''' <summary>
        ''' Field for field this request has the same shape as GetIdGEAMRequest. Only the wrapper
        ''' name GetElencoIdOAMCandidati differs, so the two serialize to different root elements.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.ixnotro.example/")>  _
        Public myHeader As myHeader
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2)>  _
        Public jsonStringResult As String
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal jsonStringResult As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The string sent here is independent of the one returned in
            ' GetElencoIdOAMCandidatiResponse, even though both use the element name
            ' jsonStringResult.
            Me.jsonStringResult = jsonStringResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetElencoIdOAMCandidatiResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetElencoIdOAMCandidatiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public GetElencoIdOAMCandidatiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public jsonStringResult As String
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetElencoIdOAMCandidatiResult As Integer, ByVal jsonStringResult As String)
            MyBase.New
            Me.GetElencoIdOAMCandidatiResult = GetElencoIdOAMCandidatiResult
            ' Same two-member reply shape as GetIdGEAMResponse, an Integer at Order 0 and a string
            ' at Order 1, under the GetElencoIdOAMCandidatiResponse wrapper.
            Me.jsonStringResult = jsonStringResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtSWNonConsentiti", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetDtSWNonConsentitiRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public Attivo As Boolean
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlSW() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' This request has no header member and no IpClientCommissione. Attivo is a Boolean,
            ' so it is False unless the full constructor or the caller sets it.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal Attivo As Boolean, ByVal xmlSW() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.Attivo = Attivo
            ' xmlSW is written as base64 because of DataType base64Binary. For example, a 3-byte
            ' array becomes 4 characters and a 4-byte array becomes 8 with padding. The reference
            ' is stored, not copied.
            Me.xmlSW = xmlSW
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDtSWNonConsentitiResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetDtSWNonConsentitiResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public GetDtSWNonConsentitiResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlSW() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' GetDtSWNonConsentitiResult starts at 0 and xmlSW at Nothing, so a caller reading the
            ' reply should check the array before using its length.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetDtSWNonConsentitiResult As Integer, ByVal xmlSW() As Byte)
            MyBase.New
            Me.GetDtSWNonConsentitiResult = GetDtSWNonConsentitiResult
            ' The reply returns bytes under the same xmlSW name and base64 encoding as the
            ' request, but in a separate array.
            Me.xmlSW = xmlSW
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStoricoSessioni", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetStoricoSessioniRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlStoricoSessioni() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Like GetDtSWNonConsentitiRequest, this request has no header. It sends wsToken and
            ' IpClientCommissione before the byte payload at Order 2.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal xmlStoricoSessioni() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The caller's byte array is kept by reference, and its contents are base64-encoded
            ' only when the message is serialized.
            Me.xmlStoricoSessioni = xmlStoricoSessioni
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStoricoSessioniResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetStoricoSessioniResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public GetStoricoSessioniResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlStoricoSessioni() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' After this constructor GetStoricoSessioniResult is 0 and xmlStoricoSessioni is
            ' Nothing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetStoricoSessioniResult As Integer, ByVal xmlStoricoSessioni() As Byte)
            MyBase.New
            Me.GetStoricoSessioniResult = GetStoricoSessioniResult
            ' The result Integer precedes the byte array in Order, and the array is decoded from
            ' base64 into a new Byte array on receipt.
            Me.xmlStoricoSessioni = xmlStoricoSessioni
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStoricoCandidatiXSessione", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetStoricoCandidatiXSessioneRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2)>  _
        Public Nr_Sessione As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=3)>  _
        Public DataOraSessione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlCandidatiXSessioni() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Nr_Sessione is an Integer that defaults to 0. DataOraSessione is a plain string: no
            ' date parsing or formatting happens here, so whatever text the caller supplies goes
            ' on the wire unchanged.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Nr_Sessione As Integer, ByVal DataOraSessione As String, ByVal xmlCandidatiXSessioni() As Byte)
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            ' The session number sits at Order 2 and the date text at Order 3, between
            ' IpClientCommissione and the byte payload at Order 4.
            Me.Nr_Sessione = Nr_Sessione
            Me.DataOraSessione = DataOraSessione
            Me.xmlCandidatiXSessioni = xmlCandidatiXSessioni
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetStoricoCandidatiXSessioneResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetStoricoCandidatiXSessioneResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public GetStoricoCandidatiXSessioneResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlCandidatiXSessioni() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' The reply mirrors the request's xmlCandidatiXSessioni member under the
            ' GetStoricoCandidatiXSessioneResponse wrapper. Both fields start empty here.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetStoricoCandidatiXSessioneResult As Integer, ByVal xmlCandidatiXSessioni() As Byte)
            MyBase.New
            Me.GetStoricoCandidatiXSessioneResult = GetStoricoCandidatiXSessioneResult
            ' The array arrives decoded from base64; an absent element leaves it Nothing.
            Me.xmlCandidatiXSessioni = xmlCandidatiXSessioni
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetRicercaCandidatiXSessione", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetRicercaCandidatiXSessioneRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public wsToken As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1)>  _
        Public IpClientCommissione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=2)>  _
        Public Nr_Sessione As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=3)>  _
        Public DataOraSessione As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=4)>  _
        Public CognomeCa As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=5)>  _
        Public NomeCa As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=6)>  _
        Public CodiceFisc As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlCandidatiXSessioni() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' This request extends GetStoricoCandidatiXSessioneRequest with three strings at Order
            ' 4 to 6, CognomeCa, NomeCa and CodiceFisc. They push the byte payload to Order 7, so
            ' the full sequence runs from wsToken at 0 to xmlCandidatiXSessioni at 7.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal wsToken As String, ByVal IpClientCommissione As String, ByVal Nr_Sessione As Integer, ByVal DataOraSessione As String, ByVal CognomeCa As String, ByVal NomeCa As String, ByVal CodiceFisc As String, ByVal xmlCandidatiXSessioni() As Byte)
            ' Eight arguments in body Order. Swapping two adjacent string arguments at a call site
            ' still compiles under Option Strict, because the types match, but it sends the values
            ' under the wrong elements.
            MyBase.New
            Me.wsToken = wsToken
            Me.IpClientCommissione = IpClientCommissione
            Me.Nr_Sessione = Nr_Sessione
            Me.DataOraSessione = DataOraSessione
            Me.CognomeCa = CognomeCa
            Me.NomeCa = NomeCa
            Me.CodiceFisc = CodiceFisc
            ' The byte array is stored by reference, like the other payload arrays in this
            ' namespace.
            Me.xmlCandidatiXSessioni = xmlCandidatiXSessioni
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetRicercaCandidatiXSessioneResponse", WrapperNamespace:="http://www.ixnotro.example/", IsWrapped:=true)>  _
    Public Class GetRicercaCandidatiXSessioneResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=0)>  _
        Public GetRicercaCandidatiXSessioneResult As Integer
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.ixnotro.example/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public xmlCandidatiXSessioni() As Byte
        
        '''<remarks/>
        Public Sub New()
            ' Same shape as GetStoricoCandidatiXSessioneResponse: an Integer result at Order 0 and
            ' a base64 byte array at Order 1, under the GetRicercaCandidatiXSessioneResponse
            ' wrapper.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal GetRicercaCandidatiXSessioneResult As Integer, ByVal xmlCandidatiXSessioni() As Byte)
            MyBase.New
            Me.GetRicercaCandidatiXSessioneResult = GetRicercaCandidatiXSessioneResult
            ' The returned array is separate from the one sent in the request, even though both
            ' use the element name xmlCandidatiXSessioni.
            Me.xmlCandidatiXSessioni = xmlCandidatiXSessioni
        End Sub
    End Class
    
End Namespace

Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.ComponentModel

Namespace ServiceReference
    
    ''' <summary>
    ''' Holds the reply to the SendResultToOCF call. Because IsWrapped is true, WCF expects a
    ''' SendResultToOCFResponse element and reads its one child into SendResultToOCFResult.
    ''' DebuggerStepThrough makes the debugger step over its members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SendResultToOCFResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class SendResultToOCFResponse
        
        ''' <summary>
        ''' The integer is the only body member. What its values mean is decided by the service, not
        ''' by this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public SendResultToOCFResult As Integer
        
        ''' <summary>
        ''' WCF needs this parameterless constructor to create the instance before it fills the
        ''' field during deserialization.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result in one step, for code that builds a reply by hand.
        ''' </summary>
        Public Sub New(ByVal SendResultToOCFResult As Integer)
            MyBase.New
            Me.SendResultToOCFResult = SendResultToOCFResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for BackupDeleteDataBase. The header and the three body strings are
    ''' serialized into one SOAP envelope, with the strings inside a BackupDeleteDataBase wrapper
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="BackupDeleteDataBase", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class BackupDeleteDataBaseRequest
        
        ''' <summary>
        ''' myHeader goes out as a SOAP header rather than in the body, so it is not part of the
        ''' Order sequence of the body members below.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.ixnotro.it/")>  _
        Public myHeader As myHeader
        
        ''' <summary>
        ''' The Order values 0, 1 and 2 fix the element sequence inside the BackupDeleteDataBase
        ''' wrapper as wsToken, then NSessione, then DataOraSess.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public wsToken As String
        
        ''' <summary>
        ''' The session number is typed as String, so this class does no numeric check on it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=1)>  _
        Public NSessione As String
        
        ''' <summary>
        ''' The session date and time travel as plain text, so no date formatting or parsing happens
        ''' in this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=2)>  _
        Public DataOraSess As String
        
        ''' <summary>
        ''' Used by WCF, and by callers that prefer to set the four fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument straight into the matching field without validation, so Nothing
        ''' values go through unchanged.
        ''' </summary>
        Public Sub New(ByVal myHeader As myHeader, ByVal wsToken As String, ByVal NSessione As String, ByVal DataOraSess As String)
            MyBase.New
            Me.myHeader = myHeader
            Me.wsToken = wsToken
            Me.NSessione = NSessione
            Me.DataOraSess = DataOraSess
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to BackupDeleteDataBase. It has the same shape as SendResultToOCFResponse: one integer
    ''' inside a BackupDeleteDataBaseResponse wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="BackupDeleteDataBaseResponse", WrapperNamespace:="http://www.ixnotro.it/", IsWrapped:=true)>  _
    Public Class BackupDeleteDataBaseResponse
        
        ''' <summary>
        ''' Filled from the single result element of the reply. Its meaning is set by the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.ixnotro.it/", Order:=0)>  _
        Public BackupDeleteDataBaseResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result directly, for building a reply without going through deserialization.
        ''' </summary>
        Public Sub New(ByVal BackupDeleteDataBaseResult As Integer)
            MyBase.New
            Me.BackupDeleteDataBaseResult = BackupDeleteDataBaseResult
        End Sub
    End Class
    
End Namespace

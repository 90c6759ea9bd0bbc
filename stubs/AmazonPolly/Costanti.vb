' Stands in for the value classes of the AWS SDK for Polly (AWSSDK.Polly: Amazon.Polly.VoiceId,
' OutputFormat, LanguageCode, Engine, TextType), which no registry serves. They are ConstantClass
' values of AWSSDK.Core (NuGet), holding the same strings the service uses.
Imports Amazon.Runtime

Namespace Amazon.Polly

    Public Class VoiceId
        Inherits ConstantClass
        Public Shared ReadOnly Bianca As New VoiceId("Bianca")
        Public Sub New(value As String)
            MyBase.New(value)
        End Sub
    End Class

    Public Class OutputFormat
        Inherits ConstantClass
        Public Shared ReadOnly Mp3 As New OutputFormat("mp3")
        Public Sub New(value As String)
            MyBase.New(value)
        End Sub
    End Class

    Public Class LanguageCode
        Inherits ConstantClass
        Public Shared ReadOnly ItIT As New LanguageCode("it-IT")
        Public Sub New(value As String)
            MyBase.New(value)
        End Sub
    End Class

    Public Class Engine
        Inherits ConstantClass
        Public Shared ReadOnly Neural As New Engine("neural")
        Public Sub New(value As String)
            MyBase.New(value)
        End Sub
    End Class

    Public Class TextType
        Inherits ConstantClass
        Public Shared ReadOnly Ssml As New TextType("ssml")
        Public Sub New(value As String)
            MyBase.New(value)
        End Sub
    End Class

End Namespace

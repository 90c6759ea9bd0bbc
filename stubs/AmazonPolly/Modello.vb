' Stands in for the request and response of the AWS SDK for Polly (AWSSDK.Polly:
' Amazon.Polly.Model.SynthesizeSpeechRequest and SynthesizeSpeechResponse), which no registry serves.
Namespace Amazon.Polly.Model

    Public Class SynthesizeSpeechRequest
        Public Property Engine As Engine
        Public Property LanguageCode As LanguageCode
        Public Property OutputFormat As OutputFormat
        Public Property Text As String
        Public Property TextType As TextType
        Public Property VoiceId As VoiceId
    End Class

    Public Class SynthesizeSpeechResponse
        Public Property AudioStream As Stream
    End Class

End Namespace

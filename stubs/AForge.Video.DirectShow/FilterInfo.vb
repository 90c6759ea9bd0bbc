' Stand-in for AForge.Video.DirectShow (AForge.NET): the list of video input devices, which here holds
' the one virtual webcam of VideoCaptureDevice.
Namespace AForge.Video.DirectShow

    Public Class FilterCategory
        ' The DirectShow category of video input devices (CLSID_VideoInputDeviceCategory).
        Public Shared ReadOnly VideoInputDevice As New Guid("860BB310-5D01-11d0-BD3B-00A0C911CE86")
    End Class

    Public Class FilterInfo
        Public Sub New(name As String, monikerString As String)
            Me.Name = name
            Me.MonikerString = monikerString
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property MonikerString As String
    End Class

    Public Class FilterInfoCollection
        Inherits ObjectModel.ReadOnlyCollection(Of FilterInfo)

        Public Sub New(category As Guid)
            MyBase.New(New List(Of FilterInfo))
            If category = FilterCategory.VideoInputDevice Then
                Items.Add(New FilterInfo(VideoCaptureDevice.NomeWebcam, VideoCaptureDevice.MonikerWebcam))
            End If
        End Sub
    End Class

End Namespace

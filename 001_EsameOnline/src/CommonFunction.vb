' Drives the exam workstation's webcam and microphone through shared state, and adds a few string
' and image helpers. The webcam list is loaded into a combo box, a camera is chosen and its
' capture sizes are fixed, and the player is then started, so StartWebCam_AF relies on the fields
' set by LoadCboWebcam_AF and CameraSelect_AF. DevicesIsConnected starts the camera and opens the
' stored microphone to test both, and TakeSnapShot turns the current frame into JPEG bytes that
' IsInvalidImage can check. Audio is recorded through MCI commands on one alias, so
' StartAudioRecord must come before StopAudioRecord, which saves the file.
Option Compare Text

Imports System.IO
Imports AForge.Video.DirectShow
Imports AForge.Video
Imports Microsoft.VisualBasic.CallType
Imports System.Management
Imports System.Drawing.Imaging
Imports System.Globalization

Partial Public Class CommonFunction

    ''' <summary>
    ''' Filled by LoadCboWebcam_AF and indexed by CameraSelect_AF, so the combo box order must match
    ''' this collection's order.
    ''' </summary>
    Private Shared webcam As FilterInfoCollection

    Public Shared videoDevice As VideoCaptureDevice

    ''' <summary>
    ''' Capability arrays taken from the selected device by setcameraImg; StartWebCam_AF applies the
    ''' chosen sizes only when these are non-empty.
    ''' </summary>
    Private Shared supports() As VideoCapabilities
    Private Shared supportSnapshots() As VideoCapabilities
    Public Shared videoResolution As Size
    Public Shared snapshotResolution As Size
    Public Shared VideoSnapShot As Bitmap

    ''' <summary>
    ''' Player currently in use; StartWebCam_AF replaces it and StopWebcam_AF falls back to it when
    ''' no player is passed.
    ''' </summary>
    Public Shared _video As AForge.Controls.VideoSourcePlayer
    ''' <summary>
    ''' Set by the snapshot event handler once a snapshot frame has been copied.
    ''' </summary>
    Private Shared IsSnapShotDone As Boolean
    Public Shared _saveSnapShot As Boolean
    ''' <summary>
    ''' True only while StopWebcam_AF is running; its Finally block resets it.
    ''' </summary>
    Public Shared VideoDevice_InStopping As Boolean

    ''' <summary>
    ''' Evaluated once when the class is first used, so later changes to the audio folder are not
    ''' picked up.
    ''' </summary>
    Public Shared _AudioPath As String = CartellaAudio()

''' <summary>
''' Maps each letter of a fixed sixteen-letter alphabet to one hex digit and silently drops any
''' other character, so the output can be shorter than the input.
''' </summary>
Public Shared Function DecriptaHexString(ByVal Value As String) As String
        Try
            Dim tmp As String = String.Empty

            For Each chr As Char In Value.ToCharArray
                Select Case chr
                    Case "M"c : tmp &= "0"
                    Case "N"c : tmp &= "1"
                    Case "B"c : tmp &= "2"
                    Case "V"c : tmp &= "3"
                    Case "C"c : tmp &= "4"
                    Case "X"c : tmp &= "5"
                    Case "Z"c : tmp &= "6"
                    Case "P"c : tmp &= "7"
                    Case "O"c : tmp &= "8"
                    Case "I"c : tmp &= "9"
                    Case "U"c : tmp &= "A"
                    Case "Y"c : tmp &= "B"
                    Case "T"c : tmp &= "C"
                    Case "R"c : tmp &= "D"
                    Case "W"c : tmp &= "E"
                    Case "Q"c : tmp &= "F"
                End Select
            Next

            Return tmp
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Reduces the string to one hex digit by summing its digits until one remains. Example: "9A"
    ''' gives 9+10=19, Hex "13", then 1+3=4, so "4". A non-hex character makes SommaCifreHex return an
    ''' empty string, which ends the loop.
    ''' </summary>
    Public Shared Function CalcolaCRC(ByVal value As String) As Char
        ' The input is assumed to be hex digits; a length of 0 or 1 skips the loop and is returned
        ' unchanged.
        Try
            Do While value.Length > 1
                value = SommaCifreHex(value)
            Loop

            Return value
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Adds up the hex value of every character and returns the total as uppercase hex without
    ''' leading zeros, e.g. "FF" gives 15+15=30, returned as "1E".
    ''' </summary>
    Private Shared Function SommaCifreHex(ByVal cifre As String) As String
        Try
            Dim chars() As Char = cifre.ToCharArray
            Dim tmp As Integer = 0
            For Each chr As Char In chars
                ' Throws on a non-hex character, which the Catch turns into an empty string.
                tmp = tmp + Int32.Parse(chr, System.Globalization.NumberStyles.HexNumber)
            Next
            Return Hex(tmp)

        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Reports True only when the camera starts with a video source and the stored microphone is
    ''' active with the configured encoder file present; the result is also copied to
    ''' ModMain.DeviceConnected.
    ''' </summary>
    Public Shared Function DevicesIsConnected() As Boolean
        Dim ret = False
        Try
            Dim videoIsRunning As Boolean = False

            Try
                Dim vid As AForge.Controls.VideoSourcePlayer = Nothing
                ' Passing Nothing makes StartWebCam_AF create a new player and store it in _video,
                ' which is what the check below reads.
                StartWebCam_AF(vid)

                ' Lets pending UI messages run so the player can start before its source is
                ' checked.
                Application.DoEvents()

                ' VideoSource is assigned only when a device was selected through CameraSelect_AF,
                ' so no selection counts as no video.
                If _video.VideoSource IsNot Nothing Then videoIsRunning = True
            Catch ex As Exception
                LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            End Try

            Dim audioOK As Boolean = False

            Try
                Dim audioDevice As New Mic
                ' Looks for the microphone id saved in configuration; if no device matches,
                ' foundMicID stays empty and that is passed to InitMic.
                Dim lastMicID As String = getConfigAttrib("WindowsAudioDeviceId", "")
                Dim foundMicID As String = ""
                For i As Integer = 0 To audioDevice.AudioAPI.myDeviceCollection.Count - 1
                    If audioDevice.AudioAPI.myDeviceCollection(i).ID = lastMicID Then
                        foundMicID = audioDevice.AudioAPI.myDeviceCollection(i).ID
                    End If
                Next
                audioDevice.InitMic(foundMicID)
                If audioDevice.IN_DeviceState = CoreAudioApi.EDeviceState.DEVICE_STATE_ACTIVE AndAlso File.Exists(System.IO.Path.Combine(_AudioPath, _LameEncoderFileName)) Then
                    audioOK = True
                End If

            Catch ex As Exception
                LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            End Try

            ' Both checks are independent, and a failure in either leaves its flag False, so one
            ' bad device makes the whole test fail.
            If videoIsRunning And audioOK Then
                ret = True
            End If

        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
        ModMain.DeviceConnected = ret
        Return ret
    End Function

    ''' <summary>
    ''' Adds a placeholder entry when no camera exists so that selecting index 0 is always possible.
    ''' </summary>
    Public Shared Sub LoadCboWebcam_AF(ByRef cbo As ComboBox)
        Try
            webcam = New FilterInfoCollection(FilterCategory.VideoInputDevice)
            If webcam.Count = 0 Then
                cbo.Items.Add("Camera non connessa")
            Else
                For Each device As FilterInfo In webcam
                    cbo.Items.Add(device.Name)
                Next
            End If
            cbo.SelectedIndex = 0
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Needs LoadCboWebcam_AF to have run first so webcam is filled; with no cameras the
    ''' placeholder entry is ignored and no device is created.
    ''' </summary>
    Public Shared Sub CameraSelect_AF(cboCameraSelItem)
        If webcam.Count <> 0 Then
            videoDevice = New VideoCaptureDevice(webcam(cboCameraSelItem.SelectedIndex).MonikerString)
            setcameraImg(videoDevice)
        End If
    End Sub

    ''' <summary>
    ''' Picks the capture sizes: 320x240 if offered, otherwise 480x360, then 640x480, then the
    ''' smallest offered size. Example: offers of 176x144 and 640x480 give 640x480.
    ''' </summary>
    Private Shared Sub setcameraImg(ByVal videoDevice As VideoCaptureDevice)
        Dim minRes As Size = New Size(320, 240)
        Dim exact_minRes As Boolean
        Dim resolutions As New List(Of Size)
        Dim snapshots As New List(Of Size)
        Try
            supports = videoDevice.VideoCapabilities
            exact_minRes = False
            For i As Integer = 0 To supports.Count - 1
                resolutions.Add(supports(i).FrameSize)
                If supports(i).FrameSize.Width = minRes.Width And supports(i).FrameSize.Height = minRes.Height Then exact_minRes = True
                If supports(i).FrameSize.Width <= 320 Then
                    If videoResolution.Width <= supports(i).FrameSize.Width And videoResolution.Height <= supports(i).FrameSize.Height Then
                        videoResolution = supports(i).FrameSize
                    End If
                End If
            Next
            If exact_minRes Then
                videoResolution = minRes
            Else
                ' Sorted by width then height, so First() is the smallest width, with ties broken
                ' by height.
                Dim resolutions_ordered = From item In resolutions Order By item.Width Ascending, item.Height Ascending
                If resolutions_ordered.Contains(New Size(480, 360)) Then
                    videoResolution = New Size(480, 360)
                ElseIf resolutions_ordered.Contains(New Size(640, 480)) Then
                    videoResolution = New Size(640, 480)
                Else
                    videoResolution = resolutions_ordered.First()
                End If
            End If
            ' Snapshot size starts from Size.Empty and takes the widest offer no wider than 320;
            ' 320x240 wins when offered, and if every offer is wider the size stays empty.
            supportSnapshots = videoDevice.SnapshotCapabilities
            exact_minRes = False
            snapshotResolution = Size.Empty
            For i As Integer = 0 To supportSnapshots.Count - 1
                snapshots.Add(supportSnapshots(i).FrameSize)
                If supportSnapshots(i).FrameSize.Width = minRes.Width And supportSnapshots(i).FrameSize.Height = minRes.Height Then exact_minRes = True
                If supportSnapshots(i).FrameSize.Width <= 320 Then
                    If snapshotResolution.Width < supportSnapshots(i).FrameSize.Width And snapshotResolution.Height <= supportSnapshots(i).FrameSize.Height Then
                        snapshotResolution = supportSnapshots(i).FrameSize
                    End If
                End If
            Next
            If exact_minRes Then
                snapshotResolution = minRes
            End If
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stops the current player and any running player passed in, makes the passed or new player
    ''' the current one, then binds it to the selected device with the sizes from setcameraImg.
    ''' </summary>
    Public Shared Sub StartWebCam_AF(Optional ByRef video As AForge.Controls.VideoSourcePlayer = Nothing)
        Try
            If _video IsNot Nothing Then
                If _video.VideoSource IsNot Nothing Then
                    If _video.IsRunning Then
                        StopWebcam_AF(_video)
                    End If
                End If
            End If
            If video Is Nothing Then
                video = New AForge.Controls.VideoSourcePlayer
            End If

            _video = video

            If video IsNot Nothing Then
                If video.IsRunning Then
                    StopWebcam_AF(video)
                End If
            End If

            If videoDevice IsNot Nothing Then

                If supports IsNot Nothing AndAlso supports.Length <> 0 Then videoDevice.DesiredFrameSize = videoResolution

                If supportSnapshots IsNot Nothing AndAlso supportSnapshots.Length <> 0 Then
                    videoDevice.ProvideSnapshots = True
                    videoDevice.DesiredSnapshotSize = snapshotResolution
                    ' The handler is added on each start and removed once per stop in
                    ' StopWebcam_AF, so starts and stops need to stay paired.
                    AddHandler videoDevice.SnapshotFrame, AddressOf VideoSourceSnapShot
                End If

                If video IsNot Nothing Then
                    video.VideoSource = videoDevice
                    ' Nothing is started when no device has been selected; the player is still
                    ' stored in _video.
                    video.Start()
                End If
            End If

        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the snapshot so the bitmap is still usable after the event returns.
    ''' </summary>
    Private Shared Sub VideoSourceSnapShot(ByVal sender As Object, ByVal e As NewFrameEventArgs)
        Try
            Console.WriteLine(e.Frame.Size)
            VideoSnapShot = DirectCast(e.Frame.Clone(), Bitmap)
            IsSnapShotDone = True
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks until the player's capture thread has ended, then detaches the source so the next
    ''' start can set a new one.
    ''' </summary>
    Public Shared Sub StopWebcam_AF(Optional ByRef video As AForge.Controls.VideoSourcePlayer = Nothing)
        VideoDevice_InStopping = True
        Try
            ' With no player passed, the one stored by StartWebCam_AF is stopped.
            If video Is Nothing Then video = _video
            If video.VideoSource IsNot Nothing Then
                If video IsNot Nothing Then
                    video.SignalToStop()
                    video.WaitForStop()
                    video.VideoSource = Nothing
                End If
                ' Removes the snapshot handler only when snapshots were enabled, mirroring the
                ' condition under which StartWebCam_AF added it.
                If videoDevice.ProvideSnapshots Then
                    RemoveHandler videoDevice.SnapshotFrame, AddressOf VideoSourceSnapShot
                End If
            End If
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        Finally
            VideoDevice_InStopping = False
        End Try
    End Sub

    ''' <summary>
    ''' Takes the player's current frame rather than waiting for a device snapshot, and returns it
    ''' as JPEG bytes, or Nothing if the camera is unset, not running or the encoding fails.
    ''' </summary>
    Public Shared Function TakeSnapShot() As Byte()
        Try
            If videoDevice IsNot Nothing Then
                If _video IsNot Nothing AndAlso _video.VideoSource.IsRunning Then
                    ' Disposes the previous bitmap before replacing it, so the shared field holds
                    ' one frame at a time.
                    If VideoSnapShot IsNot Nothing Then VideoSnapShot.Dispose()
                    VideoSnapShot = _video.GetCurrentVideoFrame
                Else
                    LogToFile("Impossibile fare foto[sto fermando camera]")
                    Return Nothing
                End If
                Return SaveCompressedImage(VideoSnapShot)
            Else
                LogToFile("Web cam non inizializzata")
                Return Nothing
            End If
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return Nothing
        End Try
    End Function

    Public Shared Sub ShowCameraPropertiesDialog_AF(ByVal hWnd As IntPtr)
        Try
            If videoDevice IsNot Nothing Then
                videoDevice.DisplayPropertyPage(hWnd)
            End If
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
    End Sub

#Region " Image Compression "
    ''' <summary>
    ''' Save compressed image
    ''' </summary>
    Public Shared Function SaveCompressedImage(ByVal imgsrc As Bitmap) As Byte()
        Try
            ' Quality 50 on the 0-100 JPEG scale, trading detail for smaller byte arrays.
            Dim qualityparam As EncoderParameter = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CType(50, Long))
            Dim jpegparms As EncoderParameters = New EncoderParameters(1)
            jpegparms.Param(0) = qualityparam
            Dim ms As New MemoryStream
            Dim jpegcodecinfo As ImageCodecInfo

            jpegcodecinfo = GetEncoder(System.Drawing.Imaging.ImageFormat.Jpeg)
            imgsrc.Save(ms, jpegcodecinfo, jpegparms)
            Return ms.ToArray ' TYPE Byte



        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Get encoder
    ''' </summary>
    Public Shared Function GetEncoder(ByVal format As ImageFormat) As ImageCodecInfo
        Try
            Dim codecs() As ImageCodecInfo
            ' Looks up the codec whose FormatID equals the format's Guid; returns Nothing when
            ' none matches.
            codecs = ImageCodecInfo.GetImageDecoders()

            Dim codec As ImageCodecInfo
            For Each codec In codecs
                If codec.FormatID = format.Guid Then
                    Return codec
                End If
            Next codec
            Return Nothing
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            Return Nothing
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Rileva immagine sfocata o camera non coperta
    ''' </summary>
    ''' <param name="imgFoto">byte array dell'immagine salvata in memoria (immagine caricata)</param>
    ''' <returns>true se immagine non accettabile, false altritmenti</returns>
    Public Shared Function IsInvalidImage(ByVal imgFoto As Byte())
        ' Marks the image invalid if at least half the pixels equal the top-left pixel, or at
        ' least 60% are gray with each channel at 5 or below. Example: in a 100x100 image, 5000
        ' pixels matching the corner is 50%, so the image is rejected.
        Dim ret = False
        Try
            Dim numeroSemiNero = 0, numeroUguale = 0, numeroTotale = 0

            Using m As New IO.MemoryStream(imgFoto)
                Dim bmp = New Bitmap(m)
                Dim pixelColor As Color
                Dim firstPixel As Color
                For x = 0 To bmp.Width - 1
                    For y = 0 To bmp.Height - 1
                        pixelColor = bmp.GetPixel(x, y)
                        If x = 0 AndAlso y = 0 Then
                            firstPixel = pixelColor
                        End If

                        ' Counts only pixels with equal R, G and B values of 0 to 5, so dark but
                        ' tinted pixels are not counted.
                        If pixelColor.R <= 5 And pixelColor.R = pixelColor.G And pixelColor.R = pixelColor.B Then
                            numeroSemiNero += 1
                        End If

                        If pixelColor = firstPixel Then
                            'se l'immagine è una sola tonalità di coloro
                            numeroUguale += 1
                        End If

                        numeroTotale += 1
                    Next
                Next
                bmp.Dispose()
            End Using

            ' se il numero dei pixel uguali a firstPixel corrisponde al cinquanta percento del totale
            If CDec(numeroUguale / numeroTotale) * 100 >= 50 Then
                LogToFile("Immagine troppo piena di pixel dello stesso colore: " & CDec(numeroUguale / numeroTotale) * 100 & "%")
                ret = True
            End If

            If CDec(numeroSemiNero / numeroTotale) * 100 >= 60 Then
                LogToFile("Rilevata immagine troppo scura: " & CDec(numeroSemiNero / numeroTotale) * 100 & "%")
                ret = True
            End If

        Catch ex As Exception
            ' An image that cannot be read or checked is reported as acceptable, not invalid.
            ret = False
        End Try
        Return ret
    End Function

    Private Shared _AudioFile As String
    Public Shared ReadOnly Property AudioFile() As String
        Get
            Return _AudioFile
        End Get
    End Property

    ''' <summary>
    ''' Encoder file name from the "LamePath" setting, used by DevicesIsConnected to check that the
    ''' file exists in the audio folder.
    ''' </summary>
    Public Shared _LameEncoderFileName As String = getConfigAttrib("LamePath", "lame.exe")
    Private Shared _IsRecordingAudio As Boolean
    Public Shared ReadOnly Property IsRecordingAudio() As Boolean
        Get
            Return _IsRecordingAudio
        End Get
    End Property

    ''' <summary>
    ''' Opens a new waveaudio MCI device under AUDIO_ALIAS and starts recording; IsRecordingAudio
    ''' becomes True only when the record command returns 0, and exceptions are ignored.
    ''' </summary>
    Public Shared Sub StartAudioRecord()
        Try
            Dim CommandString As String = "open new Type waveaudio Alias " & AUDIO_ALIAS
            Dim ErrString As String = ""
            Dim ret As Integer = Audio.mciSendString(CommandString, ErrString, 0, 0)
            CommandString = "record " & AUDIO_ALIAS
            ErrString = ""
            ret = Audio.mciSendString(CommandString, ErrString, 0, 0)
            _IsRecordingAudio = (ret = 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the recording under a name with a second-resolution timestamp, so two saves within the
    ''' same second produce the same file name.
    ''' </summary>
    Public Shared Sub StopAudioRecord()
        Try
            Try
                Dim fn As String = Path.Combine(_AudioPath, "audio_" & Now.ToString("yyyyMMddHHmmss") & ".wav")

                _AudioFile = fn

                Dim CommandString As String = "save " & AUDIO_ALIAS & " """ & _AudioFile & """"
                Dim ErrString As String = ""
                Dim ret As Integer = Audio.mciSendString(CommandString, ErrString, 0, 0)
                ' A failed save leaves AudioFile as Nothing, which callers can check before
                ' playing.
                If ret <> 0 Then _AudioFile = Nothing

            Catch ex As Exception
                _AudioFile = Nothing
            End Try

            ' The alias is closed even when the save fails, so a later StartAudioRecord can open
            ' it again.
            Dim CommandString2 As String = "close " & AUDIO_ALIAS
            Dim ErrString2 As String = ""
            Audio.mciSendString(CommandString2, ErrString2, 0, 0)
            _IsRecordingAudio = False
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Plays the last saved file without blocking the caller; errors, including a Nothing file name
    ''' after a failed save, are passed back to the caller.
    ''' </summary>
    Public Shared Sub PlayAudioRecorded()
        Try
            My.Computer.Audio.Play(_AudioFile, AudioPlayMode.Background)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class

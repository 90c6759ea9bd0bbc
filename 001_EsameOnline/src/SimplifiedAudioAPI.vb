' Wraps the CoreAudioApi library to list capture devices and to read peak levels, volume and mute
' for one chosen capture device and for the default multimedia output device. The constructor
' fills a list of DeviceCollection entries with active and then unplugged capture endpoints,
' numbering them in one sequence. Init must run before GetPeakValue and the volume and mute
' properties, because the two device fields stay Nothing until then. IN_DeviceState is the only
' member that checks for a missing device.
Imports CoreAudioApi
<ComponentModel.Browsable(True)>
<ComponentModel.Description("Simplified Class for using CoreAudioAPI.dll.")>
<System.Runtime.InteropServices.ComVisible(True)>
Public NotInheritable Class SimplifiedAudioAPI
    ''' <summary>
    ''' Capture device picked by Init. Until Init succeeds it is Nothing, and every IN_ member
    ''' except IN_DeviceState dereferences it.
    ''' </summary>
    Friend myMMDevice_IN As MMDevice
    ''' <summary>
    ''' Set in Init to the default render endpoint for the multimedia role, whatever capture ID is
    ''' passed.
    ''' </summary>
    Friend myMMDevice_OUT As MMDevice
    Friend myMMDeviceEnumerator As MMDeviceEnumerator
    ''' <summary>
    ''' Reused by the constructor: it first holds the active capture endpoints, then is replaced by
    ''' the unplugged ones.
    ''' </summary>
    Friend myMMDeviceCollection As MMDeviceCollection
    ''' <summary>
    ''' Built once in the constructor. Active devices come first, then unplugged ones, each with a
    ''' running index that starts at 1.
    ''' </summary>
    Friend myDeviceCollection As List(Of DeviceCollection)
    Friend sDeviceID As String

    ''' <summary>
    ''' Holds one enumerated endpoint. Every value is fixed at construction except Stato, which
    ''' callers may overwrite.
    ''' </summary>
    Public Class DeviceCollection
        Private vTipo As String
        Private vModello As String
        Private vID As String
        Private vStato As EDeviceState
        Private vSort As Integer
        Public ReadOnly Property Tipo As String
            Get
                Return vTipo
            End Get
        End Property
        Public ReadOnly Property Modello As String
            Get
                Return vModello
            End Get
        End Property
        Public ReadOnly Property ID As String
            Get
                Return vID
            End Get
        End Property
        Public Property Stato As EDeviceState
            Get
                Return vStato
            End Get
            Set(value As EDeviceState)
                vStato = value
            End Set
        End Property
        ''' <summary>
        ''' Returns an empty string for any state other than the three mapped ones, for example a
        ''' disabled device.
        ''' </summary>
        Public ReadOnly Property StatoString As String
            Get
                Dim descrizione As String = ""
                Select Case vStato
                    Case EDeviceState.DEVICE_STATE_ACTIVE
                        descrizione = "ATTIVO"
                    Case EDeviceState.DEVICE_STATE_NOTPRESENT
                        descrizione = "NON PRESENTE"
                    Case EDeviceState.DEVICE_STATE_UNPLUGGED
                        descrizione = "SCOLLEGATO"
                End Select

                Return descrizione
            End Get
        End Property
        Public ReadOnly Property NomeCompleto As String
            Get
                Return vTipo & " - " & vModello
            End Get
        End Property
        ''' <summary>
        ''' For example, index 2, type "Mic" and model "USB" with an active state give "2 - Mic -
        ''' USB &lt;ATTIVO&gt;".
        ''' </summary>
        Public ReadOnly Property NomeCompletoConStato As String
            Get
                Return vSort & " - " & vTipo & " - " & vModello & " <" & StatoString & ">"
            End Get
        End Property
        Public ReadOnly Property idx As Integer
            Get
                Return vSort
            End Get
        End Property
        ''' <summary>
        ''' mIdx defaults to 0, so an entry built without it shows 0 as its index.
        ''' </summary>
        Public Sub New(ByVal mID As String, ByVal mTipo As String, ByVal mModello As String, ByVal mStato As EDeviceState, Optional ByVal mIdx As Integer = 0)
            vID = mID
            vTipo = mTipo
            vModello = mModello
            vStato = mStato
            vSort = mIdx
        End Sub
    End Class
    <ComponentModel.Browsable(True)>
    <ComponentModel.Description("Audio Channels.")>
    Public Enum AudioChannels As Integer
        GET_IN_LeftPeak = 1
        GET_IN_RightPeak = 2
        GET_IN_MasterPeak = 3
        GET_OUT_LeftPeak = 4
        GET_OUT_RightPeak = 5
        GET_OUT_MasterPeak = 6
    End Enum
    Public Sub New()
        ' Init MMDEvice Enumerator
        myMMDeviceEnumerator = New MMDeviceEnumerator()
        'Import devices to collection.
        Try
            Dim idx As Integer
            myDeviceCollection = New List(Of DeviceCollection)
            ' Only capture endpoints are listed. Render devices never appear in this list.
            myMMDeviceCollection = myMMDeviceEnumerator.EnumerateAudioEndPoints(EDataFlow.eCapture, EDeviceState.DEVICE_STATE_ACTIVE)

            ' idx is not reset before the second loop, so the numbering carries on. Two active
            ' devices and one unplugged device get 1, 2 and 3.
            idx = 0
            For i As Integer = 0 To myMMDeviceCollection.Count - 1
                ' The index is incremented before Add, so the first entry gets 1, not 0.
                idx += 1
                ' Tipo receives the FriendlyName. Modello receives the string form of the entry at
                ' index 2 of the device's property store.
                myDeviceCollection.Add(New DeviceCollection(myMMDeviceCollection(i).ID, myMMDeviceCollection(i).FriendlyName, myMMDeviceCollection(i).Properties(2).Value.ToString, myMMDeviceCollection(i).State, idx))
            Next
            myMMDeviceCollection = myMMDeviceEnumerator.EnumerateAudioEndPoints(EDataFlow.eCapture, EDeviceState.DEVICE_STATE_UNPLUGGED)

            For i As Integer = 0 To myMMDeviceCollection.Count - 1
                idx += 1
                myDeviceCollection.Add(New DeviceCollection(myMMDeviceCollection(i).ID, myMMDeviceCollection(i).FriendlyName, myMMDeviceCollection(i).Properties(2).Value.ToString, myMMDeviceCollection(i).State, idx))
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Init(ByVal DeviceID As String)
        Try
            sDeviceID = DeviceID
            ' Looks up the capture device by endpoint ID, such as the ID held by a
            ' DeviceCollection entry.
            myMMDevice_IN = myMMDeviceEnumerator.GetDevice(sDeviceID)
            ' The output device is always the current default, chosen at the moment Init runs.
            myMMDevice_OUT = myMMDeviceEnumerator.GetDefaultAudioEndpoint(EDataFlow.eRender, ERole.eMultimedia)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    <ComponentModel.Description("Get Output Value of selected Audio Channel.")>
    <ComponentModel.Browsable(True)>
    Public Function GetPeakValue(ByVal AudioChannel As AudioChannels) As Integer
        Dim peak As Integer
        Select Case AudioChannel
            Case AudioChannels.GET_IN_LeftPeak
                ' Peaks are scaled by 100 and converted with CInt, which rounds. For example,
                ' 0.456 becomes 46.
                peak = CInt(myMMDevice_IN.AudioMeterInformation.PeakValues(0) * 100)

            Case AudioChannels.GET_IN_RightPeak
                ' Reads peak channel index 1 of the capture device.
                peak = CInt(myMMDevice_IN.AudioMeterInformation.PeakValues(1) * 100)

            Case AudioChannels.GET_IN_MasterPeak
                peak = CInt(myMMDevice_IN.AudioMeterInformation.MasterPeakValue * 100)

            Case AudioChannels.GET_OUT_LeftPeak
                peak = CInt(myMMDevice_OUT.AudioMeterInformation.PeakValues(0) * 100)

            Case AudioChannels.GET_OUT_RightPeak
                peak = CInt(myMMDevice_OUT.AudioMeterInformation.PeakValues(1) * 100)

            Case AudioChannels.GET_OUT_MasterPeak
                peak = CInt(myMMDevice_OUT.AudioMeterInformation.MasterPeakValue * 100)
            ' Reached when an integer outside 1 to 6 is cast to AudioChannels.
            Case Else
                Throw New ArgumentOutOfRangeException("AudioChannel", "Audio Channel " & AudioChannel.ToString & " is missing.")
        End Select


        Return peak
    End Function
    ''' <summary>
    ''' Reads and writes the capture device's master volume as the library's scalar value, not in
    ''' decibels.
    ''' </summary>
    Public Property IN_MasterScalar As Single
        Get
            Return myMMDevice_IN.AudioEndpointVolume.MasterVolumeLevelScalar
        End Get
        Set(ByVal value As Single)
            myMMDevice_IN.AudioEndpointVolume.MasterVolumeLevelScalar = value
        End Set
    End Property
    Public Property OUT_MasterScalar As Single
        Get
            Return myMMDevice_OUT.AudioEndpointVolume.MasterVolumeLevelScalar
        End Get
        Set(ByVal value As Single)
            myMMDevice_OUT.AudioEndpointVolume.MasterVolumeLevelScalar = value
        End Set
    End Property
    Public Property IN_MUTE As Boolean
        Get
            Return myMMDevice_IN.AudioEndpointVolume.Mute
        End Get
        Set(ByVal value As Boolean)
            myMMDevice_IN.AudioEndpointVolume.Mute = value
        End Set
    End Property
    Public Property OUT_MUTE As Boolean
        Get
            Return myMMDevice_OUT.AudioEndpointVolume.Mute
        End Get
        Set(ByVal value As Boolean)
            myMMDevice_OUT.AudioEndpointVolume.Mute = value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing before Init instead of failing, so callers can test whether a capture device
    ''' has been chosen.
    ''' </summary>
    Public ReadOnly Property IN_DeviceState As Nullable(Of EDeviceState)
        Get
            If Me.myMMDevice_IN IsNot Nothing Then
                Return myMMDevice_IN.State
            End If
            Return Nothing
        End Get
    End Property
End Class

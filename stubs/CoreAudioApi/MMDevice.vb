' Stand-in for CoreAudioApi.dll (a .NET wrapper of Windows Core Audio): the audio endpoints of this
' machine are one stand-in microphone and one loudspeaker. The microphone hears the WAV file named by
' the appSetting "MicrofonoWav" of the host program, played in real time and looping from the first
' level read (and again from the start when the setting names another file); without it the microphone
' hears silence. Nothing plays on the loudspeaker here.
Namespace CoreAudioApi

    <Flags>
    Public Enum EDeviceState
        DEVICE_STATE_ACTIVE = &H1
        DEVICE_STATE_NOTPRESENT = &H4
        DEVICE_STATE_UNPLUGGED = &H8
    End Enum

    Public Enum EDataFlow
        eRender = 0
        eCapture = 1
    End Enum

    Public Enum ERole
        eMultimedia = 1
    End Enum

    Public Class MMDeviceEnumerator
        ' Shared like the system's endpoints: volume, mute and the microphone's clock outlive an enumerator.
        Private Shared ReadOnly dispositivi As MMDevice() = {
            New MMDevice("{0.0.1.00000000}.{6d1e2a40-0000-4000-8000-00000000aa01}", "Microfono (Microfono virtuale)", "Microfono virtuale", EDataFlow.eCapture),
            New MMDevice("{0.0.0.00000000}.{6d1e2a40-0000-4000-8000-00000000aa02}", "Altoparlanti (Uscita audio virtuale)", "Uscita audio virtuale", EDataFlow.eRender)}

        Public Function EnumerateAudioEndPoints(dataFlow As EDataFlow, dwStateMask As EDeviceState) As MMDeviceCollection
            Return New MMDeviceCollection(dispositivi.Where(Function(d) d.Flusso = dataFlow AndAlso (d.State And dwStateMask) <> 0).ToList())
        End Function

        Public Function GetDevice(id As String) As MMDevice
            Dim d = dispositivi.FirstOrDefault(Function(x) x.ID = id)
            If d Is Nothing Then Throw New Runtime.InteropServices.COMException("Elemento non trovato.", &H80070490)
            Return d
        End Function

        Public Function GetDefaultAudioEndpoint(dataFlow As EDataFlow, role As ERole) As MMDevice
            Return dispositivi.First(Function(d) d.Flusso = dataFlow AndAlso d.State = EDeviceState.DEVICE_STATE_ACTIVE)
        End Function
    End Class

    Public Class MMDeviceCollection
        Private ReadOnly elenco As List(Of MMDevice)

        Friend Sub New(elenco As List(Of MMDevice))
            Me.elenco = elenco
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return elenco.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As MMDevice
            Get
                Return elenco(index)
            End Get
        End Property
    End Class

    Public Class MMDevice
        Friend ReadOnly Flusso As EDataFlow

        Friend Sub New(id As String, friendlyName As String, modello As String, flusso As EDataFlow)
            Me.ID = id
            Me.FriendlyName = friendlyName
            Me.Flusso = flusso
            Properties = New PropertyStore({friendlyName, If(flusso = EDataFlow.eCapture, "Microfono", "Altoparlanti"), modello})
            AudioEndpointVolume = New AudioEndpointVolume()
            AudioMeterInformation = New AudioMeterInformation(AudioEndpointVolume, If(flusso = EDataFlow.eCapture, "MicrofonoWav", Nothing))
        End Sub

        Public ReadOnly Property ID As String
        Public ReadOnly Property FriendlyName As String
        ' 0 friendly name, 1 description, 2 name of the device (the model).
        Public ReadOnly Property Properties As PropertyStore
        Public ReadOnly Property State As EDeviceState = EDeviceState.DEVICE_STATE_ACTIVE
        Public ReadOnly Property AudioEndpointVolume As AudioEndpointVolume
        Public ReadOnly Property AudioMeterInformation As AudioMeterInformation
    End Class

    Public Class PropertyStore
        Private ReadOnly valori As Object()

        Friend Sub New(valori As Object())
            Me.valori = valori
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As PropertyStoreProperty
            Get
                Return New PropertyStoreProperty(valori(index))
            End Get
        End Property
    End Class

    Public Class PropertyStoreProperty
        Friend Sub New(value As Object)
            Me.Value = value
        End Sub

        Public ReadOnly Property Value As Object
    End Class

    Public Class AudioEndpointVolume
        Private livello As Single = 1.0F

        Public Property Mute As Boolean

        Public Property MasterVolumeLevelScalar As Single
            Get
                Return livello
            End Get
            Set(value As Single)
                If value < 0 OrElse value > 1 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                livello = value
            End Set
        End Property
    End Class

    Public Class AudioMeterInformation
        Private ReadOnly volume As AudioEndpointVolume
        Private ReadOnly chiaveWav As String
        Private campioni As Single()
        Private aperto As String
        Private canali, frequenza As Integer
        Private orologio As Stopwatch

        Friend Sub New(volume As AudioEndpointVolume, chiaveWav As String)
            Me.volume = volume
            Me.chiaveWav = chiaveWav
        End Sub

        ' Peak of each of the two channels over the last 50 ms of the input, from 0 to 1.
        Public ReadOnly Property PeakValues As Single()
            Get
                Dim picchi(1) As Single
                If orologio Is Nothing OrElse FileWav() <> aperto Then Apri()
                If campioni.Length = 0 OrElse volume.Mute Then Return picchi
                Dim fotogrammi = campioni.Length \ canali
                Dim fine = CLng(orologio.Elapsed.TotalSeconds * frequenza)
                For f = Math.Max(0, fine - frequenza \ 20) To fine
                    Dim i = CInt(f Mod fotogrammi) * canali
                    For c = 0 To 1
                        picchi(c) = Math.Max(picchi(c), Math.Abs(campioni(i + Math.Min(c, canali - 1))))
                    Next
                Next
                Return picchi
            End Get
        End Property

        Public ReadOnly Property MasterPeakValue As Single
            Get
                Return PeakValues.Max()
            End Get
        End Property

        Private Function FileWav() As String
            Return If(chiaveWav Is Nothing, "", If(Configuration.ConfigurationManager.AppSettings(chiaveWav), ""))
        End Function

        Private Sub Apri()
            Dim file = FileWav()
            aperto = file
            Dim letti As New List(Of Single)
            If Not String.IsNullOrEmpty(file) AndAlso IO.File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file)) Then
                Using r As New WaveFileReader(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file))
                    Dim sp = r.ToSampleProvider()
                    canali = sp.WaveFormat.Channels
                    frequenza = sp.WaveFormat.SampleRate
                    Dim buffer(sp.WaveFormat.SampleRate * canali - 1) As Single
                    Dim n = sp.Read(buffer, 0, buffer.Length)
                    While n > 0
                        letti.AddRange(buffer.Take(n))
                        n = sp.Read(buffer, 0, buffer.Length)
                    End While
                End Using
            End If
            campioni = letti.ToArray()
            orologio = Stopwatch.StartNew()
        End Sub
    End Class

End Namespace

' Wraps a SimplifiedAudioAPI instance to watch the capture device and report changes as events.
' InitMic initialises the API for a device and then starts monitoring. Monitoring records baseline
' values for device state, mute flags, volume scalars and input peak, then starts a 100 ms timer.
' On each tick CheckStatus compares the API's current values with those cached fields and raises
' an event only when one differs, updating the cache first. SetVolumeToMax applies the same input
' settings as start-up and refreshes the cached scalars.
Imports System
Imports System.Management
Imports System.ServiceProcess
Imports System.Security.Cryptography
Imports System.Net.Sockets
Imports WaveAudioGen
Imports CoreAudioApi
Imports System.Drawing.Drawing2D
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Runtime.CompilerServices

Partial Public Class CommonFunction


#Region "MIC"


    Partial Public Class Mic

        Public Event InDeviceStateChanged As InDeviceStateChangedEventHandler

        Private CheckTimer As Timer

        Sub New()
            AudioAPI = New SimplifiedAudioAPI
        End Sub

        ''' <summary>
        ''' The API must be initialised for the device before monitoring starts, because the
        ''' baseline values are read from it.
        ''' </summary>
        Public Sub InitMic(DeviceID As String)

            AudioAPI.Init(DeviceID)

            InitAndStartMonitorThread()

        End Sub

#Region "Monitor"

        Private Sub InitAndStartMonitorThread()

            ' Baseline snapshot that CheckStatus compares against, so the first tick raises events
            ' only for changes made after start-up; the input is unmuted before caching so that
            ' write is not reported.
            IN_DeviceState = AudioAPI.IN_DeviceState.Value

            AudioAPI.IN_MUTE = False

            IN_Muted = AudioAPI.IN_MUTE
            OUT_Muted = AudioAPI.OUT_MUTE

            AudioAPI.IN_MasterScalar = 0.95

            ' Scalars are cached as tenths on a 0 to 10 scale: 0.42 gives CInt(4.2) = 4, so
            ' changes smaller than about a tenth raise no event.
            INvScalarValue = CInt(AudioAPI.IN_MasterScalar * 10)
            OUTvScalarValue = CInt(AudioAPI.OUT_MasterScalar * 10)

            IN_MasterPeakValue = AudioAPI.GetPeakValue(SimplifiedAudioAPI.AudioChannels.GET_IN_MasterPeak)

            CheckTimer = New Timer(New System.ComponentModel.Container)

            ' A Windows Forms timer raises Tick on the UI thread, so handlers of these events run
            ' there too.
            CheckTimer.Interval = 100
            AddHandler CheckTimer.Tick, AddressOf CheckStatus
            CheckTimer.Enabled = True

        End Sub

        Private Sub CheckStatus()
            If IN_DeviceState <> AudioAPI.IN_DeviceState Then
                IN_DeviceState = AudioAPI.IN_DeviceState.Value
                RaiseEvent InDeviceStateChanged(IN_DeviceState)
            End If


            ' Each mute flag raises its event only on a transition, and the cached flag is set
            ' first so handlers see the new state.
            If AudioAPI.IN_MUTE = True And
                IN_Muted = False Then
                IN_Muted = True
                RaiseEvent InMuteValueChanged(IN_Muted)
            ElseIf AudioAPI.IN_MUTE = False And
                IN_Muted = True Then
                IN_Muted = False
                RaiseEvent InMuteValueChanged(IN_Muted)
            End If

            If AudioAPI.OUT_MUTE = True And
                OUT_Muted = False Then
                OUT_Muted = True
                RaiseEvent OutMuteValueChanged(OUT_Muted)
            ElseIf AudioAPI.OUT_MUTE = False And
                OUT_Muted = True Then
                OUT_Muted = False
                RaiseEvent OutMuteValueChanged(OUT_Muted)
            End If


            ' Because of ElseIf, an output volume change on the same tick as an input change is
            ' reported on the following tick.
            If INvScalarValue <> CInt(AudioAPI.IN_MasterScalar * 10) Then
                INvScalarValue = CInt(AudioAPI.IN_MasterScalar * 10)
                RaiseEvent InVolumeScalarChanged(INvScalarValue)
            ElseIf OUTvScalarValue <> CInt(AudioAPI.OUT_MasterScalar * 10) Then
                OUTvScalarValue = CInt(AudioAPI.OUT_MasterScalar * 10)
                RaiseEvent OutVolumeScalarChanged(OUTvScalarValue)
            End If

            ' The peak is read again after the comparison, so the cached and reported value is the
            ' second reading.
            If IN_MasterPeakValue <> AudioAPI.GetPeakValue(SimplifiedAudioAPI.AudioChannels.GET_IN_MasterPeak) Then
                IN_MasterPeakValue = AudioAPI.GetPeakValue(SimplifiedAudioAPI.AudioChannels.GET_IN_MasterPeak)
                RaiseEvent InMasterPeakValueChanged(IN_MasterPeakValue)
            End If
        End Sub

#End Region

        Public Sub SetVolumeToMax()
            Try
                AudioAPI.IN_MUTE = False
                AudioAPI.IN_MasterScalar = 0.95

                ' Refreshing the cached scalars means CheckStatus sees no difference and raises no
                ' volume event for this change; the mute flag is not refreshed, so unmuting still
                ' raises InMuteValueChanged. Errors are swallowed.
                INvScalarValue = CInt(AudioAPI.IN_MasterScalar * 10)
                OUTvScalarValue = CInt(AudioAPI.OUT_MasterScalar * 10)

            Catch ex As Exception

            End Try
        End Sub

        Public Delegate Sub InDeviceStateChangedEventHandler(value As EDeviceState)
        Public Delegate Sub InMasterPeakValueChangedEventHandler(value As Integer)
        Public Delegate Sub InMuteValueChangedEventHandler(value As Boolean)
        Public Delegate Sub InVolumeScalarChangedEventHandler(value As Integer)
        Public Delegate Sub OutMuteValueChangedEventHandler(value As Boolean)
        Public Delegate Sub OutVolumeScalarChangedEventHandler(value As Integer)

    End Class

#End Region

    ''' <summary>
    ''' Pairs a file name with its contents as a byte array.
    ''' </summary>
    Public Structure MyZippedFile
        Public Name As String
        Public arrByte As Byte()
    End Structure

End Class

' Runs a pre-exam connection and device check for a candidate. The constructor trims the
' credentials, copies them into shared settings outside the form and encrypts them for the
' service. Load confirms with the user, validates the user name, prepares the configured
' microphone and then starts bgwTest. Microphone peak events drive the volume bar and, while
' listening, collect levels for the test. Closing during a run asks to cancel, stops webcam and
' recording, and reports OK only when _isTestConnectionFinished is set.
Option Compare Text

Imports AForge.Video.DirectShow
Imports CommonFunction
Imports System.ServiceModel
Imports WMPLib
Imports System.ComponentModel
Imports AForge.Video

Partial Public Class TestConnection
    Inherits System.Windows.Forms.Form

    Private _userName As String
    Private _password As String
    Private _token As String
    Private _wsAddress As String
    ''' <summary>
    ''' Starts as Nothing.
    ''' </summary>
    Dim _wsListaFormati As List(Of Integer) = Nothing
    ' Stato condiviso con il worker: credenziali (cifrate) per il servizio, esito del collegamento,
    ' ultima foto e livelli del microfono raccolti durante la registrazione.
    Private login_id, password_cifrata As String
    Private ConnStatus, SetImpostazioneAudio As Boolean
    Private ImgFullVideoFrame As Byte()
    Private myAudioLevels As List(Of Integer)

#Region "Audio"
    WithEvents Mic As Mic
    Dim _inputStream() As Byte = Nothing
    Dim _listenMic As Boolean = False
    ''' <summary>
    ''' Read in FormClosing to choose between OK and Cancel; reset to False when a running test is
    ''' cancelled.
    ''' </summary>
    Dim _isTestConnectionFinished As Boolean = False
    Public inAccettazione As Boolean = False
    WithEvents Player As New WindowsMediaPlayer
#End Region


    ''' <summary>
    ''' UserName, Password and Token must not be Nothing, because each one is trimmed before use.
    ''' </summary>
    Public Sub New(UserName As String, Password As String, Token As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _userName = UserName.Trim
        _password = Password.Trim
        _token = Token.Trim
        strWebUsername = _userName
        strWebPassword = _password
        strTokenIstanza = _token
        ' Encrypts the trimmed values, so surrounding spaces never reach the service.
        login_id = Encrypt(_userName)
        password_cifrata = Encrypt(_password)
        lblTestAudio.Text = MessaggioTestAudio()
        lblTestAudioBottom.Text = MessaggioTestAudioBottom()
        If ModMain.ExternalWebcamEnabled Then
            pnlExtWebcam.Visible = True
        Else
            pnlExtWebcam.Visible = False
        End If

    End Sub

    Private Sub TestConnection_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If bgwTest.IsBusy Then
            ' Answering No sets e.Cancel, which keeps the form open and the worker running.
            If MsgBox(Messaggio.Tag110, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then 'Test in esecuzione, vuoi annullare ?
                bgwTest.CancelAsync()
                _isTestConnectionFinished = False
                ' Errors from stopping the webcam are ignored so the close can continue.
                Try
                    StopWebcam_AF(vspFoto)
                Catch ex As Exception

                End Try
                If CommonFunction.IsRecordingAudio Then CommonFunction.StopAudioRecord()
            Else
                e.Cancel = True
                Exit Sub
            End If

        End If


        ' A close before the test completes, including one from Load, returns Cancel and is
        ' logged.
        If _isTestConnectionFinished Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            CommonFunction.LogToFile(Messaggio.Tag111)
        End If

    End Sub

    Private Sub TestConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        lblEsito.Text = ""
        pnlTestGenerale.BringToFront()
        Application.DoEvents()
        ' Choosing the cancel button closes the form before any validation or device setup.
        With New frmMsgDialog(MessaggioPreTestConnessione(), Messaggio.Tag5, frmMsgDialog.enTipoDialog.Ok_Annulla, False)
            .Height = 300
            .btnOk.Text = Messaggio.Tag112
            .btnOk.Image = Nothing
            .btnOk.Size = New Size(130, 37)
            .btnOk.Location = New Point(320, .btnOk.Location.Y)
            .btnAnnulla.Text = Messaggio.Tag113
            .btnAnnulla.Image = Nothing
            .btnAnnulla.Size = New Size(250, 37)
            .btnAnnulla.Location = New Point(470, .btnOk.Location.Y)
            If .ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Me.Close()
                Exit Sub
            End If
        End With

        If _userName.Length <= 0 Then
            MsgBox(Messaggio.Tag109, MsgBoxStyle.Information, Messaggio.Tag34)
            Me.Close()
            Exit Sub
        End If
        ' The user name must pass the fiscal code check; otherwise the form closes.
        If Not CommonFunction.ControllaCodiceFiscale(_userName) Then
            MsgBox(Messaggio.Tag131, MsgBoxStyle.Information, Messaggio.Tag10)
            Me.Close()
            Exit Sub
        End If
        TokenEsame = _token
        _wsAddress = GetWsAddress(0)

#Region "DeviceCheck"
        Try
            Mic = New Mic()
            ' Defaults to an empty ID when the setting is absent.
            Dim micID = getConfigAttrib("WindowsAudioDeviceId", "")
            Dim micOk As String = ""
            ' If several devices match, the last one wins. If none matches, micOk stays empty and
            ' that empty ID is passed to InitMic.
            For i As Integer = 0 To Mic.AudioAPI.myDeviceCollection.Count - 1
                If Mic.AudioAPI.myDeviceCollection(i).ID = micID Then
                    'trovato mic, quindi aggiorno il configfile
                    micOk = Mic.AudioAPI.myDeviceCollection(i).ID
                End If
            Next

            Mic.InitMic(micOk)
            ' An inactive device raises a bare exception so that it takes the same message-and-log
            ' path as any setup error.
            If Mic.IN_DeviceState <> CoreAudioApi.EDeviceState.DEVICE_STATE_ACTIVE Then Throw New Exception
            Mic.SetVolumeToMax()
            Try
                CommonFunction.StopAudioRecord()
            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox(Messaggio.Tag2, MsgBoxStyle.Information, Messaggio.Tag5)
            CommonFunction.LogToFile(ex.Message & Messaggio.Tag6 & ex.StackTrace)
            ' On a device error the worker is not started and the form stays open.
            Exit Sub
        End Try
        ' Retry stays disabled while the worker runs.
        btnRiesegui.Enabled = False

#End Region

        bgwTest.RunWorkerAsync()

    End Sub


    ''' <summary>Mostra il livello del microfono (0-100) e, durante la registrazione del test, lo raccoglie.</summary>
    Private Sub AggiornaLivelloMicrofono(livello As Integer)
        ' The bar expects 0 to 100.
        vpbMicVolume.Value = livello
        ' Levels are kept only while SetImpostazioneAudio is True and the list exists.
        If SetImpostazioneAudio AndAlso myAudioLevels IsNot Nothing Then myAudioLevels.Add(livello)
    End Sub

    ''' <summary>
    ''' Exposes bgwTest to callers that need to report progress or check for cancellation.
    ''' </summary>
    Private Function GetWorker() As BackgroundWorker
        Return bgwTest
    End Function

    Private Sub Mic_InMasterPeakValueChanged(value As Single)
        Try

            If _listenMic Then
                ' Peaks are stored in the test's level list scaled by ten and rounded, e.g. 0.37
                ' gives 4; nothing is stored while the list is Nothing.
                If myAudioLevels IsNot Nothing Then myAudioLevels.Add(CInt(value * 10))
                ' The bar shows the master peak read back from the audio API, not the value passed
                ' to the event.
                vpbMicVolume.Value = Mic.AudioAPI.GetPeakValue(SimplifiedAudioAPI.AudioChannels.GET_IN_MasterPeak)
            Else
                ' The bar drops to zero when not listening.
                vpbMicVolume.Value = 0
            End If
        Catch ex As Exception

        End Try

    End Sub


End Class

' Drives a settings dialog where the user picks a webcam and a microphone, previews the camera,
' runs a record-and-check microphone test and saves the chosen devices to configuration. Load
' fills both device lists. Choosing a camera restarts the preview, and choosing a microphone
' initialises Mic, whose peak events feed the level bar and, during a test, the peakSamples list.
' The test walks three panels in order: btnStep1 starts recording and creates the list, btnStep2
' stops it, compresses the WAV to MP3 and judges the peaks, and btnRieseguiTest starts over.
' Closing stops camera, playback and recording and deletes the recorded file.
Option Compare Text
Imports System.Drawing.Printing
Imports EsameOnline.SimplifiedAudioAPI
Imports CoreAudioApi
Imports System.IO

Public Class frmConfig
    ''' <summary>
    ''' Nothing means no test is collecting peaks; a list means a recording is in progress.
    ''' </summary>
    Private peakSamples As List(Of Integer) = Nothing
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to its peak and volume events.
    ''' </summary>
    Private WithEvents Mic As CommonFunction.Mic
    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting at None means the caller sees OK only after btnSaveConfig finds both a camera
        ' and a microphone selected.
        DialogResult = Windows.Forms.DialogResult.None
        Try
            CommonFunction.LoadCboWebcam_AF(comboBoxCameras)
            ConfigMic()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub ConfigMic()
        Try
            ' The Core Audio API needs Windows Vista or later (on Unix, its stand-in). On older systems
            ' Mic stays Nothing and all test panels are hidden.
            If Environment.OSVersion.Version.Major >= 6 OrElse Environment.OSVersion.Platform = PlatformID.Unix Then
                'ELENCO DISPOSITIVI AUDIO INPUT (MICROFONI)
                Mic = New CommonFunction.Mic()
                Dim pos As Integer
                ' Reads the device ID that btnSaveConfig stores under the same key, so the last
                ' saved microphone is preselected.
                Dim defaultDeviceID As String = CommonFunction.getConfigAttrib("WindowsAudioDeviceId", "")
                With cboMic
                    .DisplayMember = "NomeCompletoConStato"
                    .ValueMember = "ID"
                End With
                ' With a saved ID every device is still listed, and only the one whose ID matches
                ' is selected; if none matches, nothing is selected. Setting SelectedIndex raises
                ' cboMic_SelectedIndexChanged, which initialises Mic on that device.
                If defaultDeviceID IsNot Nothing AndAlso defaultDeviceID.Length > 0 Then
                    For var As Integer = 0 To Mic.AudioAPI.myDeviceCollection.Count - 1
                        pos = cboMic.Items.Add(Mic.AudioAPI.myDeviceCollection(var))
                        ' Under Option Compare Text this ID comparison ignores case.
                        If Mic.AudioAPI.myDeviceCollection(var).ID = defaultDeviceID Then
                            cboMic.SelectedIndex = pos
                        End If
                    Next
                Else
                    For var As Integer = 0 To Mic.AudioAPI.myDeviceCollection.Count - 1
                        pos = cboMic.Items.Add(Mic.AudioAPI.myDeviceCollection(var))
                    Next
                    ' With no saved ID a single device is chosen automatically; with zero or
                    ' several the user must pick one.
                    If cboMic.Items.Count = 1 Then cboMic.SelectedIndex = 0 Else cboMic.SelectedIndex = -1
                End If
                pnlTestMic1.Visible = True
                pnlTestMic2.Visible = False
                pnlTestMic3.Visible = False
            Else
                pnlTestMic1.Visible = False
                pnlTestMic2.Visible = False
                pnlTestMic3.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Each shutdown step has its own Try so a failure in one does not skip the others, and
    ''' DoEvents lets pending messages run between steps.
    ''' </summary>
    Private Sub frmConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            CommonFunction.StopWebcam_AF(VideoSourcePlayer1)
        Catch ex As Exception
        End Try
        Application.DoEvents()

        Try
            My.Computer.Audio.Stop()
        Catch ex As Exception

        End Try
        Application.DoEvents()
        Try
            CommonFunction.StopAudioRecord()
            Application.DoEvents()
            Try
                ' The nested Try keeps a failed delete from hiding a failure of StopAudioRecord.
                IO.File.Delete(CommonFunction.AudioFile)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        Try
            CommonFunction.ShowCameraPropertiesDialog_AF(Me.Handle)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub comboBoxCameras_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBoxCameras.SelectedIndexChanged
        Try
            ' The running preview is stopped and pending messages processed before the new camera
            ' is chosen and started.
            CommonFunction.StopWebcam_AF(VideoSourcePlayer1)
            Application.DoEvents()
            CommonFunction.CameraSelect_AF(comboBoxCameras)
            CommonFunction.StartWebCam_AF(VideoSourcePlayer1)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnPlayRecMic_Click(sender As Object, e As EventArgs) Handles btnPlayRecMic.Click
        Try
            CommonFunction.PlayAudioRecorded()
        Catch ex As Exception
            MsgBox("Errore durante l'ascolto dell'audio. Provare a riconfigurare il micofono.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnSaveConfig_Click(sender As Object, e As EventArgs) Handles btnSaveConfig.Click
        Try
            ' esito stays True only when both lists have a selection; a missing one still lets the
            ' other be saved, but the form closes with None.
            Dim esito As Boolean = True
            If comboBoxCameras.SelectedItem IsNot Nothing Then
                'VIDEO
                CommonFunction.setConfigAttrib("WindowsVideoDeviceName", comboBoxCameras.SelectedItem.ToString)
                CommonFunction.LogToFile("""WindowsVideoDeviceName"":" + comboBoxCameras.SelectedItem.ToString)
            Else
                esito = False
            End If
            If cboMic.SelectedItem IsNot Nothing Then
                'AUDIO
                CommonFunction.setConfigAttrib("WindowsAudioDeviceId", DirectCast(cboMic.SelectedItem, SimplifiedAudioAPI.DeviceCollection).ID)
                ' The log line carries both the display name and the ID of the saved microphone.
                CommonFunction.LogToFile("""WindowsAudioDeviceId"":" + DirectCast(cboMic.SelectedItem, SimplifiedAudioAPI.DeviceCollection).NomeCompletoConStato + "ID:""" + DirectCast(cboMic.SelectedItem, SimplifiedAudioAPI.DeviceCollection).ID + """")
            Else
                esito = False
            End If
            If esito Then
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                DialogResult = Windows.Forms.DialogResult.None
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub cboMic_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMic.SelectedIndexChanged
        Try
            Dim element As DeviceCollection = cboMic.SelectedItem
            ' An unplugged device is refused and Mic stays on whatever device it had before.
            If element.Stato = EDeviceState.DEVICE_STATE_UNPLUGGED Then
                MsgBox("Errore, microfono non attivo", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                Mic.InitMic(element.ID)
            End If
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Peaks are scaled by ten and rounded to integers, so 2.37 is stored as 24.
    ''' </summary>
    Private Sub Mic_InMasterPeakValueChanged(peakValue As Single) Handles Mic.InMasterPeakValueChanged
        Try
            If peakSamples IsNot Nothing Then
                ' Samples are collected only while peakSamples is a list, which is from TestMic
                ' until FineTestMic clears it.
                peakSamples.Add(CInt(peakValue * 10))
            End If
            ' The bar reads the level from the audio API directly rather than from the event
            ' argument.
            vpbMicVolume.Value = Me.Mic.AudioAPI.GetPeakValue(AudioChannels.GET_IN_MasterPeak)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Mic_InVolumeScalarChanged(VolumeScalar As Single) Handles Mic.InVolumeScalarChanged

    End Sub

    Private Sub btnStep1_Click(sender As Object, e As EventArgs) Handles btnStep1.Click
        Try
            ' myMMDevice_IN is still Nothing when no microphone has been initialised through
            ' cboMic.
            If Me.Mic.AudioAPI.myMMDevice_IN Is Nothing Then
                MsgBox("Nessun microfono selezionato", MsgBoxStyle.Information, "Attenzione")
                Exit Sub
            End If
            pnlTestMic1.Visible = False
            pnlTestMic2.Visible = True
            pnlTestMic3.Visible = False
            TestMic()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TestMic()
        Try
            CommonFunction.StartAudioRecord()
            ' The list is created after recording starts, so only peaks arriving during the
            ' recording are kept.
            peakSamples = New List(Of Integer)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnStep2_Click(sender As Object, e As EventArgs) Handles btnStep2.Click
        Try
            ' FineTestMic catches its own errors, so the verdict panel is shown even when it exits
            ' early with the failing verdict.
            FineTestMic()
            pnlTestMic1.Visible = False
            pnlTestMic2.Visible = False
            pnlTestMic3.Visible = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FineTestMic()
        Try
            CommonFunction.StopAudioRecord()
            ' Until a recording passes, the last panel shows the failing verdict.
            picMicOK.Visible = False
            txtFineReg.Visible = False
            btnPlayRecMic.Visible = False
            picMicKO.Visible = True
            txtFineRegKO.Visible = True
            Dim file As String
            Dim file2 As String
            ' An empty list means no peak events arrived while recording; the failing verdict set
            ' above remains.
            If peakSamples Is Nothing OrElse peakSamples.Count = 0 Then
                MsgBox("Non è stata registrata nessuna traccia audio", MsgBoxStyle.Information, "Attenzione")
                Exit Sub
            End If
            file = CommonFunction.AudioFile
            ' The MP3 path is the WAV path with its extension swapped, for example rec.wav becomes
            ' rec.mp3.
            file2 = Replace(file, ".wav", ".mp3")
            CommonFunction.CompressToMp3(file, file2)
            ' The result of CompressToMp3 is judged only by whether the MP3 file exists.
            If Not IO.File.Exists(Replace(file, ".wav", ".mp3")) Then
                MsgBox("Non è stata registrata nessuna traccia audio. Errore nella compressione del file.", MsgBoxStyle.Information, "Attenzione")
                ' Errore nella compressione del file Wav e quindi nella creazione del file mp3
                IO.File.Delete(file)
            Else
                Dim len As Long = FileLen(Replace(file, ".wav", ".mp3"))
                ' An MP3 under 1000 bytes is treated as containing no usable audio.
                If len < 1000 Then
                    ' Il file vad eleiminato svuoto e non utilizzato
                    MsgBox("Non è stata registrata nessuna traccia audio. Errore nella compressione del file.", MsgBoxStyle.Information, "Attenzione")
                    IO.File.Delete(file)
                Else : Dim tempList As New List(Of Integer)
                    ' Copying the samples and then setting peakSamples to Nothing stops further
                    ' peak events from changing the data being averaged.
                    tempList.AddRange(peakSamples)
                    peakSamples = Nothing
                    Dim sum_A_V As Integer = 0
                    Dim sum_Count As Integer = 0
                    For Each elem As Integer In tempList
                        ' Only samples above 10 count, and their rounded average must reach 20.
                        ' For samples 5, 15 and 30, the 5 is ignored, the sum is 45 over 2, and
                        ' 22.5 rounds to 22, which passes; for 8, 12 and 25, 37 over 2 gives 18.5,
                        ' which rounds to 18 and fails.
                        If elem > 10 Then
                            sum_A_V += elem
                            sum_Count += 1
                        End If
                    Next
                    ' The sum_Count check avoids dividing by zero when every sample was quiet.
                    If sum_Count > 0 AndAlso CInt(sum_A_V / sum_Count) >= 20 Then
                        picMicOK.Visible = True
                        picMicKO.Visible = False
                        txtFineReg.Visible = True
                        txtFineRegKO.Visible = False
                        btnPlayRecMic.Visible = True
                    Else
                        picMicOK.Visible = False
                        picMicKO.Visible = True
                        txtFineReg.Visible = False
                        txtFineRegKO.Visible = True
                        btnPlayRecMic.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A rerun returns to the recording panel and starts a new recording with a fresh sample list,
    ''' without repeating the device check done in btnStep1.
    ''' </summary>
    Private Sub btnRieseguiTest_Click(sender As Object, e As EventArgs) Handles btnRieseguiTest.Click
        pnlTestMic1.Visible = False
        pnlTestMic2.Visible = True
        pnlTestMic3.Visible = False
        TestMic()
    End Sub

End Class

' Turns the progress reports of a background connection test into form updates, and resets and
' restarts that test on request. The worker's ProgressChanged codes drive the form: 0 sets up the
' bars, and -1 to -5 close the download, upload, web-service call, photo and audio steps in that
' order, each with a grade. -6 and -7 start and stop the webcam preview, -9 ends the audio
' recording, and any other value carries a bar position tagged by a list. Each completion code
' swaps the animated bar or brings the next test panel to the front, so the panels follow the
' order of the reports. The rerun button clears the bars, labels and thumbnails and then starts
' the worker again.
Option Compare Text

Imports System.ComponentModel
Imports AForge.Video.DirectShow
Imports AForge.Controls
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class TestConnection
    Inherits Form

    ''' <summary>
    ''' The code in ProgressPercentage picks the action. For codes -1 to -5, UserState holds a
    ''' grade; for positive values it holds a List(Of Object) whose first item names the target.
    ''' </summary>
    Private Sub Worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwTest.ProgressChanged
        ' Any exception raised while handling a report is swallowed, so a bad report leaves the
        ' form as it stood when the exception occurred.
        Try
            Select Case e.ProgressPercentage
                ' Code -999 is accepted and ignored, which keeps it out of the list parsing in
                ' Case Else.
                Case -999

                Case 0 'inizializzo barre
                    pnlExtWebcam.Visible = ModMain.ExternalWebcamEnabled
                    pbarUpload.Style = ProgressBarStyle.Continuous
                    ' Only the download bar animates at first, since download is the first
                    ' measured step.
                    pbarDownload.Style = ProgressBarStyle.Marquee
                Case -1 'download finito
                    pbarDownload.Style = ProgressBarStyle.Continuous
                    pbarDownload.Value = pbarDownload.Maximum

                    ' The grade maps to a label color: 1 or less gives fail on red, 2 gives the
                    ' middle result on yellow, and 3 gives OK on green. For example, UserState 2
                    ' shows EsitoTestMid in black on yellow. A grade above 3 matches no case, so
                    ' the label keeps its old text but is still made visible. A non-numeric
                    ' UserState makes CLng throw.
                    Select Case CLng(e.UserState)
                        Case Is <= 1
                            lblEsitoDownload.Text = CommonFunction.EsitoTestFail
                            lblEsitoDownload.BackColor = Color.Red
                            lblEsitoDownload.ForeColor = Color.White
                        Case 2
                            lblEsitoDownload.Text = CommonFunction.EsitoTestMid
                            lblEsitoDownload.BackColor = Color.Yellow
                            lblEsitoDownload.ForeColor = Color.Black
                        Case 3
                            lblEsitoDownload.Text = CommonFunction.EsitoTestOk
                            lblEsitoDownload.BackColor = Color.Green
                            lblEsitoDownload.ForeColor = Color.White
                    End Select
                    lblEsitoDownload.Visible = True

                    ' The marquee animation passes to the upload bar, which is the next step to
                    ' run.
                    pbarUpload.Style = ProgressBarStyle.Marquee
                Case -2 'upload finito
                    pbarUpload.Style = ProgressBarStyle.Continuous
                    pbarUpload.Value = pbarUpload.Maximum

                    Select Case CLng(e.UserState)
                        Case Is <= 1
                            lblEsitoUpload.Text = CommonFunction.EsitoTestFail
                            lblEsitoUpload.BackColor = Color.Red
                            lblEsitoUpload.ForeColor = Color.White
                        Case 2
                            lblEsitoUpload.Text = CommonFunction.EsitoTestMid
                            lblEsitoUpload.BackColor = Color.Yellow
                            lblEsitoUpload.ForeColor = Color.Black
                        Case 3
                            lblEsitoUpload.Text = CommonFunction.EsitoTestOk
                            lblEsitoUpload.BackColor = Color.Green
                            lblEsitoUpload.ForeColor = Color.White
                    End Select
                    lblEsitoUpload.Visible = True
                Case -3 'chiamata ws finita
                    ' The web-service bar is filled but not restyled, because only the positive
                    ' BARRACALLWS reports ever move it.
                    pbarCallWs.Value = pbarCallWs.Maximum

                    Select Case CLng(e.UserState)
                        Case Is <= 1
                            lblEsitoAff.Text = CommonFunction.EsitoTestFail
                            lblEsitoAff.BackColor = Color.Red
                            lblEsitoAff.ForeColor = Color.White
                        Case 2
                            lblEsitoAff.Text = CommonFunction.EsitoTestMid
                            lblEsitoAff.BackColor = Color.Yellow
                            lblEsitoAff.ForeColor = Color.Black
                        Case 3
                            lblEsitoAff.Text = CommonFunction.EsitoTestOk
                            lblEsitoAff.BackColor = Color.Green
                            lblEsitoAff.ForeColor = Color.White
                    End Select
                    lblEsitoAff.Visible = True

                    ' This runs on the form's thread, so the form freezes for half a second with
                    ' the three grades shown before the photo panel replaces them.
                    Threading.Thread.Sleep(500)

                    lblFooterFoto.Visible = True
                    pnlTestFoto.BringToFront()
                ' The photo step's end hands over to the audio panel, and the footer that belongs
                ' to the photo panel is hidden.
                Case -4 'test foto finito

                    lblFooterFoto.Visible = False
                    pnlTestAudio.BringToFront()
                    pBarFoto.Value = pBarFoto.Maximum

                    Select Case CLng(e.UserState)
                        Case Is <= 1
                            'incompleto o prosegui automatico
                            If CLng(e.UserState) = -2 Then
                                lblFotoRes.Text = CommonFunction.TestSuccess
                                lblFotoRes.Visible = True
                            End If
                            lblEsitoFoto.Text = CommonFunction.EsitoTestFail
                            lblEsitoFoto.BackColor = Color.Red
                            lblEsitoFoto.ForeColor = Color.White
                        Case 2 'errore
                            lblEsitoFoto.Text = CommonFunction.EsitoTestMid
                            lblEsitoFoto.BackColor = Color.Yellow
                            lblEsitoFoto.ForeColor = Color.Black
                        Case 3 'ok
                            lblEsitoFoto.Text = CommonFunction.EsitoTestOk
                            lblEsitoFoto.BackColor = Color.Green
                            lblEsitoFoto.ForeColor = Color.White
                    End Select
                    lblEsitoFoto.Visible = True

                    lblTimeFoto.Text = ""

                Case -5 'test audio finito
                    pnlTestGenerale.BringToFront()
                    pBarAudio.Style = ProgressBarStyle.Continuous
                    pBarAudio.Value = pbarDownload.Maximum

                    Select Case CLng(e.UserState)
                        Case Is <= 1
                            ' The label shows the enum member's name with underscores turned into
                            ' spaces, so a member named A_B appears as "A B". A value with no
                            ' named member prints as its number.
                            lblAudioRes.Text = CType(e.UserState, ModMain.enDescrTestAudio).ToString.Replace("_", " ")
                            lblAudioRes.Visible = True
                            lblEsitoAudio.Text = CommonFunction.EsitoTestFail
                            lblEsitoAudio.BackColor = Color.Red
                            lblEsitoAudio.ForeColor = Color.White
                        Case 2 'errore
                            lblEsitoAudio.Text = CommonFunction.EsitoTestMid
                            lblEsitoAudio.BackColor = Color.Yellow
                            lblEsitoAudio.ForeColor = Color.Black
                        Case 3 'ok
                            lblEsitoAudio.Text = CommonFunction.EsitoTestOk
                            lblEsitoAudio.BackColor = Color.Green
                            lblEsitoAudio.ForeColor = Color.White
                    End Select
                    lblEsitoAudio.Visible = True

                    lblTimeAudio.Text = ""

                Case -6 'start webcam test foto
                    ' Codes -6 and -7 bracket the photo test: the preview in vspFoto runs only
                    ' between them.
                    CommonFunction.StartWebCam_AF(vspFoto)

                Case -7 'stop webcam
                    CommonFunction.StopWebcam_AF(vspFoto)

                Case -9
                    ' Sets the countdown to zero and centers the end-of-recording message. The
                    ' rerun button undoes both the alignment and the text.
                    lblCountdown.Text = 0
                    lblTestAudio.TextAlign = ContentAlignment.MiddleCenter
                    lblTestAudio.Text = "Registrazione terminata"

                Case Else 'info 
                    'gestione messaggi varia
                    If e.UserState IsNot Nothing Then
                        ' TryCast yields Nothing for any other state type, and then Count throws
                        ' into the Catch, so such a report changes nothing.
                        Dim mListParam As List(Of Object) = TryCast(e.UserState, List(Of Object))
                        If mListParam.Count > 0 Then
                            ' Option Compare Text makes these tag comparisons case-insensitive.
                            If mListParam(0) = "BARRACALLWS" Then
                                pbarCallWs.Value = e.ProgressPercentage 'setto progress bar di progresso
                            ElseIf mListParam(0) = "BARRAFOTO" Then
                                pBarFoto.Value = e.ProgressPercentage 'setto progress bar di progresso
                                lblTimeFoto.Text = pBarFoto.Value & " di " & pBarFoto.Maximum
                                ' For photo reports the progress value is the photo index, so a
                                ' value of 3 targets pbox3. A missing box (the tenth photo) leaves
                                ' mControl Nothing and the report is lost in the Catch.
                                Dim mControl As PictureBox = CType(tlpMiniature.Controls("pbox" & pBarFoto.Value), PictureBox)
                                ' Pumps pending messages so the bar and the "n di max" text
                                ' repaint before the image is decoded. For example, value 4 with
                                ' Maximum 9 shows "4 di 9".
                                Application.DoEvents()

                                If mListParam(1) IsNot Nothing Then
                                    ' The stream is left open, because GDI+ needs an image's
                                    ' source stream for as long as the Image lives. Disposing it
                                    ' here would break the thumbnail.
                                    Dim ms = New MemoryStream(CType(mListParam(1), Byte()))
                                    mControl.Image = System.Drawing.Image.FromStream(ms)
                                Else
                                    mControl.BackColor = Color.Black
                                End If
                            ElseIf mListParam(0) = "COUNTDOWN" Then
                                lblCountdown.Text = e.ProgressPercentage
                            End If
                            ' Runs after every tagged report so that each step repaints at once. A
                            ' bar value outside its Minimum to Maximum range would throw before
                            ' this point.
                            Application.DoEvents()
                        End If
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Everything must be reset before the worker restarts, because the reports only fill in what
    ''' they touch. The external-webcam bar, time label and grade label are cleared here even though
    ''' no report in this handler sets them.
    ''' </summary>
    Private Sub BtnRiesegui_Click(sender As Object, e As EventArgs) Handles btnRiesegui.Click
        Try
            pBarFoto.Value = 0
            pBarFotoExt.Value = 0
            pBarAudio.Value = 0
            pbarDownload.Value = 0
            pbarUpload.Value = 0
            pbarCallWs.Value = 0

            ' Both speed labels get zero in the shared speed format instead of being blanked, so
            ' they keep their layout.
            lblVelDown.Text = String.Format(CommonFunction.LabelVelRes, 0.ToString(CommonFunction.NumberFormatVel))
            lblVelUp.Text = String.Format(CommonFunction.LabelVelRes, 0.ToString(CommonFunction.NumberFormatVel))

            lblDownRes.Text = CommonFunction.TestNotUsed
            lblDownRes.BackColor = Color.Transparent
            lblUpRes.Text = CommonFunction.TestNotUsed
            lblUpRes.BackColor = Color.Transparent
            lblCallWsRes.Text = CommonFunction.TestNotUsed
            lblCallWsRes.BackColor = Color.Transparent
            lblTimeFoto.Text = ""
            lblTimeAudio.Text = ""
            lblTimeFotoExt.Text = ""
            lblFotoRes.Text = CommonFunction.TestNotUsed
            lblFotoRes.BackColor = Color.Transparent
            lblAudioRes.Text = CommonFunction.TestNotUsed
            lblAudioRes.BackColor = Color.Transparent
            lblFotoExtRes.Text = CommonFunction.TestNotUsed
            lblFotoExtRes.BackColor = Color.Transparent

            ' Hides the insufficient-result panel and brings the general panel to the front, so a
            ' rerun always starts from the first view.
            pnlTestInsufficiente.Visible = False
            lblTestAudio.TextAlign = ContentAlignment.TopLeft
            ' Restores the top-left instructions that code -9 replaced with the centered
            ' end-of-recording text.
            lblTestAudio.Text = CommonFunction.MessaggioTestAudio()
            pnlTestGenerale.BringToFront()

            lblEsito.Text = ""

            lblEsitoDownload.Visible = False
            lblEsitoUpload.Visible = False
            lblEsitoAff.Visible = False
            lblEsitoFoto.Visible = False
            lblEsitoAudio.Visible = False
            lblEsitoFotoExt.Visible = False

            ' Repaints the cleared form before the thumbnails are emptied and the worker starts.
            Application.DoEvents()

            Dim mControl As PictureBox

            ' Clears pbox1 to pbox9, the range the photo reports fill. Missing boxes are
            ' skipped.
            For iCounter As Integer = 1 To 9
                mControl = tlpMiniature.Controls("pbox" & iCounter)
                If mControl IsNot Nothing Then
                    mControl.Image = Nothing
                End If
            Next

            ' If the worker is still busy, RunWorkerAsync throws InvalidOperationException and the
            ' Catch ignores it, so a click during a test only resets the display.
            GetWorker().RunWorkerAsync()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form is the only action of this button; no test state is checked first.
    ''' </summary>
    Private Sub BtnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class

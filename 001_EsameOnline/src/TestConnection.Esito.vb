' Finishes the background connection test: it reads the six scores from the worker's result list
' and, when the external webcam is enabled, runs a photo check through a modal dialog and grades
' the photo times. That grade is sent to the web service, and the stored comment is read back and
' compared with the photo times. Any score of 1 or less fails the test; otherwise credentials are
' checked with the service. The outcome is shown in a dialog. The Finally block always uploads the
' log file and closes the service client. The fields below carry the credentials and the overall
' result between these steps.
Option Compare Text

Imports System.Threading
Imports System.ComponentModel
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports WaveAudioGen
Imports System.Net.Mail

Partial Public Class TestConnection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Username, password and instance token are trimmed and encrypted before they reach the photo
    ''' dialog or the service; they are never sent in clear.
    ''' </summary>
    Dim strWebUsername As String
    Dim strWebPassword As String
    Dim strTokenIstanza As String
    ''' <summary>
    ''' Overall outcome, reset to False at each completion; it becomes True only when every score
    ''' passes and the credential check ends with a non-negative code.
    ''' </summary>
    Dim risultato As Boolean
    Private Sub TestConnection_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwTest.RunWorkerCompleted
        risultato = False
        Dim ExameId As Integer
        ' The client is created before the Try so the Finally block can still send the log and
        ' close it on cancellation or error; every call on it times out after 30 seconds.
        Dim wsTestSpeedX As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
        wsTestSpeedX.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 30)
        Try
            ' Reading e.Result on a cancelled run throws, so this check must come first; Exit Sub
            ' still runs Finally, which then sends the log with ExameId still 0.
            If e.Cancelled Then
                Exit Sub
            End If
            Dim testSpeed_Result As List(Of Object)
            ' The result list order is: test id, download, upload, stability, video quality,
            ' audio.
            testSpeed_Result = e.Result
            ExameId = testSpeed_Result(0)

            Dim testBandaDown As Integer = testSpeed_Result(1)
            Dim testBandaUp As Integer = testSpeed_Result(2)
            Dim testStabilita As Integer = testSpeed_Result(3)
            Dim testQualityVideo As Integer = testSpeed_Result(4)
            Dim testAudio As Integer = testSpeed_Result(5)
            ' Photo grade: 0 by default, 1 to 3 from the photo timing, -3 when the read-back
            ' comment does not match, and 4 when no external webcam is used.
            Dim testQualitàVideoFotoExterna As Integer = 0

            Dim returnCode As Integer
            If e.Cancelled Then
                Exit Sub
            End If

            If ModMain.ExternalWebcamEnabled Then

                strTokenIstanza = strTokenIstanza.Trim
                encUsername = CommonFunction.Encrypt(strWebUsername.Trim)
                encPassword = CommonFunction.Encrypt(strWebPassword.Trim)


                Dim fotoExtFrm As New frmAttesaAccettazione(encUsername, encPassword, strTokenIstanza, ExameId)
                fotoExtFrm.StartPosition = FormStartPosition.CenterParent
                fotoExtFrm.BringToFront()
                ' Only OK continues; any other dialog result logs a cancellation and leaves,
                ' skipping the credential check.
                If fotoExtFrm.ShowDialog() = DialogResult.OK Then
                    Dim foto_Ms As String = fotoExtFrm.fotoExt_Ms
                    testQualitàVideoFotoExterna = fotoExtFrm.fotoExt_Esito
                    Dim ExamStatus As Integer = 0
                    Dim ContentData As Byte() = Nothing
                    Dim TotFoto As Integer = 0
                    ' foto_Ms is a comma-separated list of times that are summed; an empty or
                    ' non-numeric entry makes CInt throw, which the outer Catch turns into a
                    ' failed result.
                    Dim tempiFoto As String() = foto_Ms.Split(","c)
                    For Each tempoFoto As String In tempiFoto
                        TotFoto += CInt(tempoFoto)
                    Next

                    ' Grading example: "800,900" sums to 1700, giving 3; "5000,6000" gives 11000,
                    ' giving 2 (the range includes both 2000 and 13000); "5000,9000" gives 14000,
                    ' giving 1. Otherwise the grade is 0.
                    If TotFoto > 0 And testQualitàVideoFotoExterna = 0 Then
                        Select Case TotFoto
                            Case Is < 2000
                                testQualitàVideoFotoExterna = 3
                            Case 2000 To 13000
                                testQualitàVideoFotoExterna = 2
                            Case Is > 13000
                                testQualitàVideoFotoExterna = 1
                        End Select
                    Else
                        testQualitàVideoFotoExterna = 0
                    End If

                    pBarFotoExt.Value = pBarFotoExt.Maximum
                    ' Grades 0 and 1 both fall into the first case and show as not acceptable.
                    Select Case testQualitàVideoFotoExterna
                        Case Is <= 1
                            lblEsitoFotoExt.Text = "NON ACCETTABILE"
                            lblEsitoFotoExt.BackColor = Color.Red
                            lblEsitoFotoExt.ForeColor = Color.White
                        Case 2
                            lblEsitoFotoExt.Text = "BUONA"
                            lblEsitoFotoExt.BackColor = Color.Yellow
                            lblEsitoFotoExt.ForeColor = Color.Black
                        Case 3
                            lblEsitoFotoExt.Text = "OTTIMA"
                            lblEsitoFotoExt.BackColor = Color.Green
                            lblEsitoFotoExt.ForeColor = Color.White
                    End Select
                    lblEsitoFotoExt.Visible = True
                    lblTimeFotoExt.Text = ""
                    Dim ExaminerCommentB As String = Nothing
                    Dim ExamIQC As String = Nothing
                    ExaminerCommentB = Nothing
                    ExamIQC = Nothing
                    ' The grade is sent first; the 2-second pause comes before the status
                    ' read-back, which fills ExaminerCommentB with the comment the service holds.
                    returnCode = wsTestSpeedX.InvioRisultatiTestConnessioneExternal(ExameId, ExamIQC, ExaminerCommentB, testQualitàVideoFotoExterna)
                    System.Threading.Thread.Sleep(2000)
                    returnCode = wsTestSpeedX.GetStatoTestConnessioneExt(CommonFunction.GetWsToken(), ExameId, ExamIQC, ExaminerCommentB, ExamStatus, ContentData)
                    ' Under Option Compare Text this comparison ignores case, and Nothing equals
                    ' an empty string. A mismatch turns the grade into -3 and sends it again, so
                    ' the test fails.
                    If ExaminerCommentB <> foto_Ms Then
                        testQualitàVideoFotoExterna = -3

                        lblEsitoFotoExt.Text = "NON ACCETTABILE"
                        lblEsitoFotoExt.BackColor = Color.Red
                        lblEsitoFotoExt.ForeColor = Color.White
                        lblFotoExtRes.Text = "Test non superato, procedere al test di compatibilità online"
                        CommonFunction.LogToFile("Risposta foto sbagliata: " & ExaminerCommentB)
                        ExaminerCommentB = Nothing
                        ExamIQC = Nothing
                        returnCode = wsTestSpeedX.InvioRisultatiTestConnessioneExternal(ExameId, ExamIQC, ExaminerCommentB, testQualitàVideoFotoExterna)
                    End If
                    CommonFunction.LogToFile("Foto: " & foto_Ms)
                    CommonFunction.LogToFile("Qualità della risposta: " & testQualitàVideoFotoExterna & " -> Numero del totale foto: " & TotFoto)
                Else
                    CommonFunction.LogToFile("Il test di connessione è stato annullato")
                    MsgBox("Il test di connessione è stato annullato", MsgBoxStyle.Information, "Informazione")
                    Exit Sub
                End If
            Else
                ' 4 is above the failure threshold, so a disabled external webcam never blocks the
                ' overall result.
                testQualitàVideoFotoExterna = 4 'Imposto esito a 4 se Webcam Esterna non abilitata.
            End If

            pnlTestGenerale.BringToFront()
            ' Each score must be at least 2; VB's Or evaluates every operand, and one low score is
            ' enough to fail.
            If testBandaUp <= 1 Or testBandaDown <= 1 Or testStabilita <= 1 Or testQualityVideo <= 1 Or testAudio <= 1 Or testQualitàVideoFotoExterna <= 1 Then
                CommonFunction.LogToFile("Verifica dei parametri di Test Speed non validi")
                risultato = False
            Else
                Dim strEncUser As String = CommonFunction.Encrypt(strWebUsername)
                Dim strEncPwd As String = CommonFunction.Encrypt(strWebPassword)

                Dim wsResponse As String = ""
                Dim retCode As Integer = 0
                Try
                    ' Code 0 also marks acceptance as started. Codes 1, -7, -11, -12, -14, -18 and
                    ' -20 are treated as success and mapped to 0. Any other code is kept and
                    ' reported, so a positive code such as 2 still passes the check below, while a
                    ' negative one fails.
                    retCode = wsTestSpeedX.VerificaCredenziali(CommonFunction.GetWsToken(), strEncUser, strEncPwd, ModMain.TokenEsame, wsResponse)
                    If retCode = 0 Then
                        returnCode = 0
                        ModMain.AccettazioneAvviata = True
                    ElseIf retCode = 1 Then
                        returnCode = 0
                    ElseIf retCode = -7 Then
                        returnCode = 0
                    ElseIf retCode = -11 Then
                        returnCode = 0
                    ElseIf retCode = -12 Then
                        returnCode = 0
                    ElseIf retCode = -14 Then
                        returnCode = 0
                    ElseIf retCode = -18 Then
                        returnCode = 0
                    ElseIf retCode = -20 Then
                        returnCode = 0
                    Else
                        returnCode = retCode
                        MsgBox("Errore di inizializzazione [" & returnCode & "], impossibile accedere al WebService!", MsgBoxStyle.Information, "Informazione")
                        CommonFunction.LogToFile("Errore di inizializzazione [" & returnCode & "], impossibile accedere al WebService!")
                    End If
                Catch ex As Exception
                    ' An exception from the call counts as -1, which fails the check below.
                    returnCode = -1
                    CommonFunction.LogToFile("Errore chiamata a VerificaCredenziali!")
                    CommonFunction.LogToFile(ex.Message & vbCrLf & ex.StackTrace)
                    MsgBox("Errore di inizializzazione [" & returnCode & "], impossibile accedere al WebService!", MsgBoxStyle.Information, "Informazione")
                End Try

                If returnCode >= 0 Then
                    CommonFunction.LogToFile("Utente valido: accedo alla prenotazione di lavoro.")
                    risultato = True
                Else
                    CommonFunction.LogToFile("Verifica dei parametri di Test Speed non validi")
                    risultato = False
                End If
            End If

            If e.Cancelled Then
                Exit Sub
            End If

            Try
                ' This empty dialog is replaced in both branches; it only keeps dlg non-null.
                Dim dlg As frmMsgDialog
                dlg = New frmMsgDialog()
                If risultato Then
                    Dim noteTestConn As String
                    noteTestConn = CommonFunction.MessaggioTestConnessione(True)
                    ' Success dialog with OK only, sized to 80% of its height and to the form's
                    ' width.
                    dlg = New frmMsgDialog(noteTestConn, "Esito globale: TEST IDONEO", frmMsgDialog.enTipoDialog.Solo_OK, False)
                    dlg.Height = Int(dlg.Height * 0.8)
                    dlg.Width = Me.Width
                    Me.lblEsito.Text = CommonFunction.DescrEsito(risultato)
                    Me.lblEsito.ForeColor = Color.Green
                    _isTestConnectionFinished = True
                    ' In acceptance mode the form is closed once the test is finished, and the
                    ' dialog below is still shown afterwards.
                    If inAccettazione Then
                        Me.Close()
                    End If
                Else
                    Me.pnlTestInsufficiente.Visible = True
                    Dim noteTestConn As String
                    noteTestConn = CommonFunction.MessaggioTestConnessione(False)
                    ' Failure dialog with OK and Cancel. The Cancel button is resized, moved and
                    ' relabelled so that choosing it opens the online guide.
                    dlg = New frmMsgDialog(noteTestConn, "Esito globale: TEST INSUFFICIENTE", frmMsgDialog.enTipoDialog.Ok_Annulla, False)
                    dlg.Height += 50
                    dlg.Width = Me.Width
                    dlg.btnOk.Location = New Point(150, dlg.btnOk.Location.Y)
                    dlg.btnAnnulla.Text = "Consulta la guida on-line ai test"
                    dlg.btnAnnulla.Image = Nothing
                    dlg.btnAnnulla.Size = New Size(250, 37)
                    dlg.btnAnnulla.Location = New Point(300, dlg.btnAnnulla.Location.Y)
                    Me.lblEsito.Text = CommonFunction.DescrEsito(risultato)
                    Me.lblEsito.ForeColor = Color.Red
                    ' Re-running is enabled only after a failed test.
                    Me.btnRiesegui.Enabled = True
                End If
                ' Lets the label and panel changes paint before the modal dialog blocks the form.
                Application.DoEvents()

                ' Cancel comes only from the relabelled guide button of the failure dialog.
                If dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    System.Diagnostics.Process.Start(CommonFunction.getIstruzioniAddress())
                End If
            Catch ex As Exception
                CommonFunction.LogToFile(ex.Message & vbCrLf & ex.StackTrace)
            End Try
        Catch ex As Exception
            ' Any unexpected error, including a bad result list or photo time, leaves the test
            ' marked as failed.
            risultato = False
            CommonFunction.LogToFile(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If e.Cancelled Then
                CommonFunction.LogToFile("Il test di connessione è stato annullato")
            End If

            Try
                ' The log is uploaded on every exit path, including cancellation; an upload
                ' failure is only logged so that the client is still closed.
                wsTestSpeedX.InvioAllegatoTestConnessione(ExameId, 0, 3, CommonFunction.GetLogFile(False))
            Catch ex As Exception
                CommonFunction.LogToFile(ex.Message)
            End Try
            CommonFunction.ChiudiClient(wsTestSpeedX)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same instructions address as the failure dialog; any error starting the process is
    ''' ignored.
    ''' </summary>
    Private Sub lnkChat_linkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkChat.LinkClicked
        Try
            System.Diagnostics.Process.Start(CommonFunction.getIstruzioniAddress())
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Forwards each microphone peak reading to the level display.
    ''' </summary>
    Private Sub Mic_InMasterPeakValueChanged(ByVal peakValue As Integer) Handles Mic.InMasterPeakValueChanged
        AggiornaLivelloMicrofono(peakValue)
    End Sub

End Class

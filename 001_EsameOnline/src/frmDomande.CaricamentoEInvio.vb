' Loads exam questions into the form and uploads the candidate's recorded answers, with the web
' service calls run on background workers. bgwGetDomanda fetches a question and its stored answer,
' plus the spoken texts when TestoPronunciatoCheck is set, and packs them into a list that its
' completion handler unpacks by position to fill the form. bgwSendAudio copies a recording, can
' analyse it, converts it to MP3 and uploads it. A failed upload offers a retry or ends the
' program. GenerateVoiceWavFromText synthesises each spoken part once, into an MP3 file cached
' under a name built from pFilename, the question number and the part type.
Option Compare Text

#Region "Imports"

Imports Amazon.Polly
Imports Amazon.Polly.Model
Imports Amazon
Imports Amazon.Runtime
Imports System.IO
Imports EsameOnline.frmMsgDialog
Imports Newtonsoft.Json
Imports System.Threading
Imports System.Drawing.Html
Imports System.IO.Compression
Imports EsameOnline.frmMsgDialog.enTipoDialog

#End Region

Partial Public Class frmDomande
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero or less means not yet known. The question worker then fills it from MaxProgDomanda
    ''' before calling the service.
    ''' </summary>
    Dim progDomandaFromDB As Integer   ' progressivo domanda da DB
    ''' <summary>
    ''' Set only after a question loads successfully. It is passed to GestioneNumeroDomanda before
    ''' it is overwritten with the new number.
    ''' </summary>
    Dim progDomanda_Corrente As Integer  'progressivo della domanda corrente corrispondente alla relativa pagina
    Dim FormEsitoShowed As Boolean
    ''' <summary>
    ''' Reused as the height of the retry dialog shown when an audio upload fails.
    ''' </summary>
    Dim vspChatOrigHeight As Integer
    ''' <summary>
    ''' When True, the question worker waits 2 seconds before fetching. The completion handler's
    ''' Finally resets it to False.
    ''' </summary>
    Dim SpuntaEliminato As Boolean
    Dim prevFormCreated As Boolean
    ''' <summary>
    ''' Enables fetching the spoken texts and synthesising their audio in the question worker.
    ''' </summary>
    Dim TestoPronunciatoCheck As Boolean
#Region "Risorse pronunciate"
    ''' <summary>
    ''' These hold the decrypted spoken text of each part. R3 and R4 are set only when the service
    ''' returns those parts, so otherwise they keep their earlier values.
    ''' </summary>
    Dim RisPronunciataDomanda As String  'risorsa della domanda da pronunciare
    Dim RisPronunciataR1 As String
    Dim RisPronunciataR2 As String
    Dim RisPronunciataR3 As String
    Dim RisPronunciataR4 As String


#End Region
    Dim calculatorForm As frmCalcolatrice   '----Calcolatrice

    ''' <summary>
    ''' Prefix of the cached audio files, whose names follow pFilename_progDom_tipo.mp3. With prefix
    ''' "base", question 3 and type R1 the name is "base_3_R1.mp3".
    ''' </summary>
    Public pFilename As String


    ''' <summary>
    ''' Both values go to the speech client created in GenerateVoiceWavFromText.
    ''' </summary>
    Public awsAccessKey As String
    Public awsAccessSecret As String

    ''' <summary>
    ''' Chooses the prosody rate used when the spoken texts are synthesised.
    ''' </summary>
    Dim TmpEnumVelocita As enTipoVelocita


    Private WithEvents Player As WMPLib.WindowsMediaPlayer

#Region "Background Workers"

    Private Sub bgwSendAudio_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwSendAudio.DoWork
        Try

            ' A new service client is created on each run of the worker.
            Dim wsEP As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))

            Dim res As Integer


            Dim argomento As String
            Dim audioCandidatoMsg As Byte() = Nothing
            Dim speechScores As List(Of Single) = Nothing

            If Not e.Argument Is Nothing Then

                argomento = e.Argument.ToString
                ' All later steps read a .wavcopy of the recording. The original .wav is deleted
                ' only after a successful upload, so it is still there when the same AudioFile is
                ' sent again on retry.
                Dim byFile As Byte() = IO.File.ReadAllBytes(argomento)
                File.WriteAllBytes(Replace(argomento, ".wav", ".wavcopy"), byFile)

                If File.Exists(Replace(argomento, ".wav", ".wavcopy")) Then
                    Dim len As Long = FileLen(Replace(argomento, ".wav", ".wavcopy"))
                    ' A copy of 1000 bytes or less counts as too short. It fails without any
                    ' upload.
                    If len > 1000 Then

                        ' getAudioWave fills audioCandidatoMsg and speechScores by reference. When
                        ' analysis is disabled both stay Nothing, and an empty scores string is
                        ' sent.
                        If AudioWaveEnabled Then
                            Dim da As DateTime = Now
                            res = getAudioWave(Replace(argomento, ".wav", ".wavcopy"), audioCandidatoMsg, speechScores)

                            Dim ds As DateTime = Now
                            LogToFile_Timing("getAudioWave", da, ds)
                        End If

                        ' The MP3 path is the original path with .wav replaced. If that file does
                        ' not appear afterwards, the run fails.
                        CommonFunction.CompressToMp3(Replace(argomento, ".wav", ".wavcopy"), Replace(argomento, ".wav", ".mp3"))
                        If Not File.Exists(Replace(argomento, ".wav", ".mp3")) Then
                            e.Result = False
                            LogToFile("Ffmpeg non ha prodotto alcun file")
                            Exit Sub
                        End If

                    Else
                        e.Result = False
                        LogToFile("Registrazione troppo breve: " & len & " bytes")

                        Exit Sub

                    End If
                Else
                    e.Result = False
                    LogToFile("Ffmpeg non ha creato alcun file")
                    Exit Sub
                End If

                Dim bytes As Byte() = IO.File.ReadAllBytes(Replace(argomento, ".wav", ".mp3"))
                If Not bytes Is Nothing Then
                    Dim da As DateTime = Now
                    Dim speechScoresString As String = ""
                    ' The scores are joined with commas, so a list of three scores becomes three
                    ' values separated by two commas.
                    If speechScores IsNot Nothing AndAlso speechScores.Count > 0 Then
                        speechScoresString = String.Join(",", speechScores.ToArray)
                    End If

                    ' A return of 0 means success. Any other code is turned into a description by
                    ' the service and logged.
                    res = wsEP.SendAudioCandidato(CommonFunction.GetWsToken, TokenEsame, bytes, audioCandidatoMsg, speechScoresString)

                    Dim ds As DateTime = Now
                    LogToFile_Timing("SendAudioCandidato", da, ds)
                    ' The original recording is removed only on success, and a failed delete is
                    ' ignored.
                    If res = 0 Then
                        Try
                            'PROBLEMA FILE *.wav NON CANCELLATI NELLA CARTELLA TEMPORANEA Audio_Test
                            System.IO.File.Delete(argomento)
                        Catch ex As Exception

                        End Try
                        e.Result = True
                    Else
                        e.Result = False
                        LogToFile(wsEP.GetDescrizioneErrore(res))

                    End If

                Else
                    e.Result = False
                    Throw New Exception("Il file audio risulta vuoto: " & argomento)

                End If
            Else
                e.Result = False
                Throw New Exception("Il file audio non è pervenuto.")
            End If
        Catch ex As Exception
            ' Any exception ends the run with False, which makes the completion handler show the
            ' retry dialog.
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
            e.Result = False
        End Try

    End Sub

    ''' <summary>
    ''' A Nothing result leaves the exam running. A False result shows the dialog: Riprova sends the
    ''' same recording again, Termina ends the process.
    ''' </summary>
    Private Sub bgwSendAudio_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSendAudio.RunWorkerCompleted
        Try


            If Not (e.Result Is Nothing) Then
                If e.Result = False Then
                    Dim msg As String = CommonFunction.MessaggioProblematicheRiscontrate("ErrInvioAudio")
                    Dim d As New frmMsgDialog(msg, "Invio audio", frmMsgDialog.enTipoDialog.Riprova_Termina, False)
                    ' The dialog is resized and its two buttons relabelled and moved so that OK
                    ' acts as Riprova and Annulla as Termina.
                    d.Height = vspChatOrigHeight
                    d.btnOk.Text = "Riprova"
                    d.btnOk.Location = New System.Drawing.Point(350, d.btnOk.Location.Y)

                    d.btnAnnulla.Text = "Termina"

                    d.btnAnnulla.Size = New System.Drawing.Size(180, 37)

                    d.btnAnnulla.Location = New System.Drawing.Point(510, d.btnOk.Location.Y)
                    ' The timer waits while the dialog is open, so AudioFile is still the recording that failed.
                    tmrSendAudio.Stop()
                    If d.ShowDialog() = DialogResult.OK Then
                        tmrSendAudio.Start()
                        ' Riprova restarts the same worker on AudioFile and skips the shutdown
                        ' below.
                        bgwSendAudio.RunWorkerAsync(AudioFile)
                        Exit Sub
                    End If


                    ' Termina stops the webcam, lets pending messages run, logs, and then End
                    ' stops the process at once without the usual form closing.
                    CommonFunction.StopWebcam_AF(vspChat)
                    Application.DoEvents()
                    LogToFile("Arresto del programma")
                    End

                End If
            End If

        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try

    End Sub


    Private Sub BackgroundWorkerDomande_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwGetDomanda.DoWork
        Try
            Dim da As DateTime = Now

            ' The argument is the question number to show.
            Dim numDomanda As Integer = e.Argument
            Dim wsEP As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))

            Dim domanda As String = String.Empty

            Dim senzaFrmWait As Boolean = False

            Dim numRis As Integer
            Dim idRispostaSelezionata As Integer?
            Dim flagRisposta As Boolean?

            Try
                If SpuntaEliminato Then
                    Threading.Thread.Sleep(2000)
                End If

                ' Covers a worker started before the database progressive is known.
                If progDomandaFromDB <= 0 Then
                    progDomandaFromDB = MaxProgDomanda()
                End If

                Dim dadom As DateTime = Now
                ' GetDomanda returns the encrypted question text through domanda by reference, and
                ' 0 on success.
                numRis = wsEP.GetDomanda(CommonFunction.GetWsToken, TokenEsame, progDomandaFromDB, numDomanda, domanda)
                Dim daris As DateTime = Now

                LogToFile_Timing("GetDomanda", dadom, daris)
                Dim dadomrisp As DateTime = Now
                ' Each later call runs only while the earlier ones succeeded, so numRis keeps the
                ' first failure.
                If numRis = 0 Then numRis = wsEP.GetRisposta(CommonFunction.GetWsToken, progDomandaFromDB, numDomanda, idRispostaSelezionata, flagRisposta)
                Dim darisdomrisp As DateTime = Now
                LogToFile_Timing("GetRisposta", dadomrisp, darisdomrisp)


                ' Spoken texts are fetched only when enabled and both earlier calls succeeded.
                If TestoPronunciatoCheck AndAlso numRis = 0 Then

                    Dim risorsepronunciate As String = String.Empty
                    dadom = Now
                    numRis = wsEP.GetDomandaSpeech(CommonFunction.GetWsToken, TokenEsame, progDomandaFromDB, numDomanda, risorsepronunciate)
                    daris = Now
                    LogToFile_Timing("GetDomanda", dadom, daris)
                    ' The decrypted string is split on "|". Index 0 is the question and 1–2 the
                    ' first two answers, while 3 and 4 are optional. For "D|A|B" only three files
                    ' are generated. Each generate call returns at once if its file already
                    ' exists.
                    Dim RP As String() = Decrypt(risorsepronunciate).Split("|"c)
                    RisPronunciataDomanda = RP(0)
                    GenerateVoiceWavFromText(RP(0), CStr(numDomanda), enTipoDomRisp.D.ToString) 'questo controllo con verificataRisorsa validata per le risorse Ris1,2,3,4 che potrebbero variare  ad ogni diversa domanda
                    RisPronunciataR1 = RP(1)
                    GenerateVoiceWavFromText(RP(1), CStr(numDomanda), enTipoDomRisp.R1.ToString)
                    RisPronunciataR2 = RP(2)
                    GenerateVoiceWavFromText(RP(2), CStr(numDomanda), enTipoDomRisp.R2.ToString)
                    If RP.Length > 3 Then
                        RisPronunciataR3 = RP(3)
                        GenerateVoiceWavFromText(RP(3), CStr(numDomanda), enTipoDomRisp.R3.ToString)
                    End If
                    If RP.Length > 4 Then
                        RisPronunciataR4 = RP(4)
                        GenerateVoiceWavFromText(RP(4), CStr(numDomanda), enTipoDomRisp.R4.ToString)
                    End If

                End If

            Catch ex As Exception
                ' Any failure becomes ErroreServizio, so the completion handler shows an error
                ' instead of filling the form.
                LogToFile(ex)
                numRis = ErroreServizio
            End Try
            ' The client is closed whether or not the calls succeeded.
            ChiudiClient(wsEP)

            ' The completion handler reads these items by index: result, number, text, selected
            ' answer, flag, then senzaFrmWait. Both places must keep the same order.
            Dim RetArgs As New List(Of Object)
            RetArgs.Add(numRis)
            RetArgs.Add(numDomanda)
            RetArgs.Add(domanda)
            RetArgs.Add(idRispostaSelezionata)
            RetArgs.Add(flagRisposta)
            RetArgs.Add(senzaFrmWait)
            e.Result = RetArgs

            Dim dsdom As DateTime = Now

            LogToFile_Timing("frmWait.DoWork", da, dsdom)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundWorkerDomande_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGetDomanda.RunWorkerCompleted
        Try


            Dim domanda As String = String.Empty
            Dim ris As String()
            Dim numDomanda As Integer

            ' If the worker left no result, indexing RetArgs throws. The Catch logs it, and
            ' Finally still re-enables the controls and closes the wait form.
            Dim RetArgs As List(Of Object) = e.Result

            Dim numRis As Integer = RetArgs(0)
            numDomanda = RetArgs(1)
            domanda = RetArgs(2)
            Dim idRispostaSelezionata As Integer? = RetArgs(3)
            Dim flagRisposta As Boolean? = RetArgs(4)
            Dim senzaFrmWait As Boolean = RetArgs(5)


            If numRis = 0 Then
                Dim startTimeFrmCaricato As DateTime = Now
                ' The previous number goes to GestioneNumeroDomanda before progDomanda_Corrente
                ' takes the new one. That is why these three lines run in this order.
                GestioneNumeroDomanda(progDomanda_Corrente)
                GestioneSalvaNumeroDomanda(numDomanda)
                progDomanda_Corrente = numDomanda

                ' Fields split on "|" are subject, question, two answers and up to two optional
                ' answers. With five fields only Risp3 is updated, and Risp4 keeps its previous
                ' content.
                domanda = CommonFunction.Decrypt(domanda)
                ris = domanda.Split("|"c)

                txtMateria.Text = ris(0)

                htxtDomanda.TextHtmlEncoded = ris(1)

                CalcoloAltezzaRispAggiornaFormRispBtn()

                htxtRisp1.TextHtmlEncoded = ris(2)
                htxtRisp2.TextHtmlEncoded = ris(3)
                If ris.Length > 4 Then htxtRisp3.TextHtmlEncoded = ris(4)
                If ris.Length > 5 Then htxtRisp4.TextHtmlEncoded = ris(5)
                lblNumDom.Text = "Domanda " + numDomanda.ToString
                ' A stored answer is coloured only when both its id and its flag are known. True
                ' gives green on white text, False gives yellow with black text. The other answer
                ' buttons are not reset here.
                If Not idRispostaSelezionata Is Nothing AndAlso Not flagRisposta Is Nothing Then
                    Dim BackColor As System.Drawing.Color
                    Dim ForeColor As System.Drawing.Color
                    If flagRisposta = True Then
                        BackColor = Color.Green
                        ForeColor = Color.White
                    Else
                        BackColor = Color.Yellow
                        ForeColor = Color.Black
                    End If

                    Select Case idRispostaSelezionata
                        Case 1
                            btnRisp1.BackColor = BackColor
                            btnRisp1.ForeColor = ForeColor

                        Case 2
                            btnRisp2.BackColor = BackColor
                            btnRisp2.ForeColor = ForeColor

                        Case 3
                            btnRisp3.BackColor = BackColor
                            btnRisp3.ForeColor = ForeColor

                        Case 4
                            btnRisp4.BackColor = BackColor
                            btnRisp4.ForeColor = ForeColor

                    End Select
                End If


                If progDomanda_Corrente = numDomanda Then
                    btnDomPrec.Enabled = True
                    btnDomSucc.Enabled = True
                    ' Next is disabled on the last question and Previous on question 1.
                    If progDomanda_Corrente = numDomandeTotali Then
                        btnDomSucc.Enabled = False
                    ElseIf progDomanda_Corrente = 1 Then
                        btnDomPrec.Enabled = False
                    End If
                End If
                Dim startTimeFrmFine As DateTime = Now
                LogToFile_Timing("Chiusura frmWait", startTimeFrmCaricato, startTimeFrmFine)
            Else
                ' On failure the previous question and progDomanda_Corrente stay as they were.
                MsgBox(GetDescrizioneErrore(numRis), MsgBoxStyle.OkOnly)
            End If


        Catch ex As Exception
            LogToFile(ex)
        Finally
            ' The controls are re-enabled and the wait form closed on success, on error and on
            ' exception alike.
            pnlNumDomande.Enabled = True
            grpDomanda.Enabled = True
            grpButtons.Enabled = True

            frmWaitView.Close()

            SpuntaEliminato = False
        End Try
    End Sub

    ''' <summary>
    ''' Uploads two client logs, GetLogFile(False) as LogClientLeggiDb_ and GetLogFile(True) as
    ''' LogClientSaveDb_, each one only when it is not Nothing. The second upload has its own Try,
    ''' so it is attempted even if reading it fails. Every error is swallowed.
    ''' </summary>
    Private Sub LogDaClient()
        Try
            Dim wsEP As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
            ' Each call on this client may take up to 180 seconds.
            wsEP.InnerChannel.OperationTimeout = New System.TimeSpan(0, 0, 180) 'sono concessi 180 secondi per la chiamata al WS

            Dim logClientLeggiDb As Byte() = CommonFunction.GetLogFile(False)
            If Not logClientLeggiDb Is Nothing Then

                wsEP.SendLogClient(CommonFunction.GetWsToken, TokenEsame, "LogClientLeggiDb_", logClientLeggiDb)
            End If
            Try
                logClientLeggiDb = CommonFunction.GetLogFile(True)

                If Not logClientLeggiDb Is Nothing Then

                    wsEP.SendLogClient(CommonFunction.GetWsToken, TokenEsame, "LogClientSaveDb_", logClientLeggiDb)
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Shown modally, so the exam form waits until the calculator closes. calculatorForm must
    ''' already exist when this runs.
    ''' </summary>
    Private Sub btnCalcolatrice_Click(sender As Object, e As EventArgs) Handles btnCalcolatrice.Click
        calculatorForm.TopMost = True
        calculatorForm.BringToFront()
        calculatorForm.ShowDialog() '--------------------Calcolatrice: Apro la finestra di dialogo
    End Sub

    ''' <summary>
    ''' progDomandaFromDB is read first, so the first question load can use it. Question 1 is loaded
    ''' before the countdown starts.
    ''' </summary>
    Private Sub frmDomande_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Panel1.Size = Me.Size
        progDomandaFromDB = MaxProgDomanda()

        numDomandeMessaggio()

        InizializzaPulsantiNavigazione()

        InizializzaVoceECalcolatrice()

        ImpostaDomandaCorrente(1)

        countdownSeconds()

        btnRispCerta.Select()

    End Sub

    ''' <summary>
    ''' Shows a closing dialog with automatic close, then sets FormEsitoShowed and prevFormCreated
    ''' before closing the form. Any exception is swallowed.
    ''' </summary>
    Private Sub ChiusuraAutomatica()
        Try
            LogToFile_Timing("ChiusuraAutomatica", Now, Now)
            Dim msg As String = "L'esame verrà chiuso."
            Dim d As New frmMsgDialog(msg, "Chiusura esame", frmMsgDialog.enTipoDialog.Solo_OK, False) With {.Height = 300}
            d.SetSecondsAutoClose(8000)
            d.ShowDialog()
            FormEsitoShowed = True
            prevFormCreated = True
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAudioDomanda_Click(sender As Object, e As EventArgs) Handles btnAudioDomanda.Click
        ' Plays the audio of the question part, type D.
        PlayAudioDomanda(enTipoDomRisp.D.ToString)
    End Sub

    Public Sub GenerateVoiceWavFromText(textMessage As String, progDom As String, tipo As String)
        Try

            ' The folder is created on first use.
            If Not Directory.Exists(_AudioTestiPath) Then
                Directory.CreateDirectory(_AudioTestiPath)
            End If

            Dim fileName As String = pFilename + "_" + progDom + "_" + tipo + ".mp3"

            ' An existing file is reused as it is, so a later speed change does not affect parts
            ' already synthesised.
            If File.Exists(fileName) Then
                Return

            End If

            Dim rateStr As String = ""
            ' The speed setting is applied as the prosody rate. A value outside these five cases
            ' leaves rate as an empty string.
            Select Case TmpEnumVelocita
                Case enTipoVelocita.MoltoLento
                    rateStr = "-20%"
                Case enTipoVelocita.Lento
                    rateStr = "-10%"
                Case enTipoVelocita.Normale
                    rateStr = "Medium"
                Case enTipoVelocita.Veloce
                    rateStr = "+10%"
                Case enTipoVelocita.MoltoVeloce
                    rateStr = "+20%"
            End Select

            ' The text is wrapped as SSML. For Lento it becomes <speak> <prosody
            ' rate="-10%">text</prosody></speak>.
            Dim pref As String = "<speak> <prosody rate=""" & rateStr & """>"
            Dim suff As String = "</prosody></speak>"
            textMessage = pref & textMessage & suff

            Dim config1 As New AmazonPollyConfig()

            ' The speech service is always called in the EU Central 1 region.
            config1.RegionEndpoint = RegionEndpoint.EUCentral1

            Dim pollyClient As New AmazonPollyClient(awsAccessKey, awsAccessSecret, config1)
            ' Asks Amazon Polly for an Italian neural voice reading SSML input and returning MP3.
            Dim synRequest As New SynthesizeSpeechRequest() With {
                  .OutputFormat = OutputFormat.Mp3,
                  .VoiceId = VoiceId.Bianca,
                  .Text = textMessage,
                  .LanguageCode = LanguageCode.ItIT,
                  .Engine = Engine.Neural,
                  .TextType = TextType.Ssml
               }

            Dim synthRespoce As SynthesizeSpeechResponse = pollyClient.SynthesizeSpeech(synRequest)
            ' FileMode.Create overwrites any partial file, and the response audio stream is copied
            ' straight into it.
            Using outFile As FileStream = File.Open(fileName, FileMode.Create)
                synthRespoce.AudioStream.CopyTo(outFile)
            End Using

        Catch ex As Exception
            ' On error no file is written, so the next call for the same part tries again.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub


End Class

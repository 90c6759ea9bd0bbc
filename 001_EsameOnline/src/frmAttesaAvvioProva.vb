' Keeps the candidate waiting until the exam starts, then opens the question form. The constructor
' reads the timeout, the start time and the waiting message from the web service, and
' tmrAttesaAvvio then polls HeartBeat_AttesaInizioProva once per tick. Each tick updates the
' remaining time, may switch to the imminent-start message, shows or clears a chat alert and
' checks for disturbing elements, then either opens frmDomande or restarts the timer. Failures go
' through GestoreErrori to ConnessionePersa, which ends the program or resumes polling. Option
' Compare Text makes string tests such as Messaggio = "SHOW_MESSAGE" case-insensitive.
Option Compare Text
Imports EsameOnline.ServiceReference
Imports System.ServiceModel

Public Class frmAttesaAvvioProva

    ''' <summary>
    ''' Timeout in seconds. It stays 12 unless MissionCountTimeout is numeric, and every client
    ''' waits twice this long, so 12 gives a 24-second operation timeout.
    ''' </summary>
    Dim mCount As Integer = 12
    Dim MessaggioAttesaAvvioProva As String = ""
    ''' <summary>
    ''' Set once the imminent-start message is shown, so later ticks do not fetch it again.
    ''' </summary>
    Dim blnMessaggioPreavvisoVisualizzato As Boolean = False
    Dim _frmChat As frmChat
    ''' <summary>
    ''' IdMessage saved from SHOW_MESSAGE, acknowledged to the service when the candidate presses
    ''' btnOk.
    ''' </summary>
    Dim mIdChat As Integer

    Public Sub New(ByVal Candidato As String)

        InitializeComponent()

        pboxLogo.Image = CommonFunction.Logo
        Me.Text = CommonFunction.TitoloForm

        txtNominativo.Text = Candidato

        Dim wsp As New ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
        Dim strValoreImpostazione As String = ""

        ' strValoreImpostazione is reused as the output of each settings call, and mCount changes
        ' only when the value is numeric.
        wsp.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "MissionCountTimeout", strValoreImpostazione)
        If IsNumeric(strValoreImpostazione) Then
            mCount = strValoreImpostazione
        End If
        ' This applies only to the later calls on wsp. The MissionCountTimeout call above runs
        ' with the client's default timeout.
        wsp.InnerChannel.OperationTimeout = New TimeSpan(0, 0, mCount * 2)

        wsp.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "OraInizioMissione", strValoreImpostazione)
        ' The start time is shown only when the setting parses as a date.
        If IsDate(strValoreImpostazione) Then
            txtOraInizioProva.Text = CDate(strValoreImpostazione).ToString("yyyy-MM-dd HH:mm:ss")
        End If

        ' Kept in a field because the tick passes it to GetMessaggioAvvioProvaImminente and uses
        ' it for the local fallback text.
        wsp.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "MESSAGGIO_ATESA_AVVOPROVA", MessaggioAttesaAvvioProva)

        htxtMessaggioAttesa.TextHtmlEncoded = CommonFunction.MessaggioAttesaAvvioProvaHTML(MessaggioAttesaAvvioProva)
        htxtMessaggioAttesa.AutoScroll = False

        '***************************** 
        ' Send usefull log file 
        '***************************** 
        CommonFunction.SendLogFileToServer(TokenEsame)
        '***************************** 

    End Sub

    ''' <summary>
    ''' Stopping here keeps a pending tick from calling the service after the form closes, for
    ''' example once frmDomande is open.
    ''' </summary>
    Private Sub frmAttesaAvvioProva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        tmrAttesaAvvio.Stop()
    End Sub

    Private Sub frmAttesaAvvioProva_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    End Sub

    Private Sub tmrAttesaAvvio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAttesaAvvio.Tick
        Try


            ' The timer is stopped so ticks cannot overlap while the service call and any modal
            ' dialogs run. Each path that keeps waiting restarts it.
            tmrAttesaAvvio.Stop()


            Dim ws As New ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))

            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, mCount * 2)
            Dim TempoMancante As String = Nothing
            Dim isPreAvvio As Boolean

            Dim Messaggio As String = ""

            Dim IdMessage As String = ""

            Dim Res As Integer
            Dim t As DateTime
            Try
                t = Now
                ' Fills TempoMancante, isPreAvvio, IdMessage and Messaggio through output
                ' parameters.
                Res = ws.HeartBeat_AttesaInizioProva(CommonFunction.GetWsToken(), TokenEsame, TempoMancante, isPreAvvio, IdMessage, Messaggio)
                Dim t1 As DateTime
                t1 = Now
                CommonFunction.LogToFile_Timing("HeartBeat_AttesaInizioProva()", t, t1)
            Catch ex As Exception
                ' Only a no-response error is logged with its elapsed time. Every exception still
                ' leads to Res = -1.
                If ex.Message.ToLower.Contains("hasn't received a response from the service") Then
                    Dim t1 As DateTime
                    t1 = Now
                    CommonFunction.LogToFile("Eccezione su HeartBeat_AttesaInizioProva(), dopo " + t1.Subtract(t).TotalSeconds.ToString + " sec, configurato timeout di " + CStr(mCount))
                End If

                ' -1 sends control to the Else branch, which logs the error description, closes
                ' the client and restarts the timer.
                Res = -1
            End Try

            If Res = ResponseCode.ok Then
                If Not TempoMancante Is Nothing Then
                    If TempoMancante = "Done" Then
                        txtTempoMancante.Text = "0min"
                    Else
                        txtTempoMancante.Text = TempoMancante
                    End If

                    If Not blnMessaggioPreavvisoVisualizzato Then
                        ' With "2min", the split on "m" gives "2", which is 3 or less and shows
                        ' the warning. "15min" gives 15, and "Done" is not numeric, so neither
                        ' shows it.
                        Dim vs() As String = TempoMancante.Split("m")
                        If vs.Length >= 1 AndAlso vs(0) IsNot Nothing Then
                            If IsNumeric(vs(0).Trim) Then
                                If CInt(vs(0).Trim) <= 3 Then

                                    Dim Messaggio2 As String = ""
                                    Res = ws.GetMessaggioAvvioProvaImminente(CommonFunction.GetWsToken(), MessaggioAttesaAvvioProva, Messaggio2)
                                    ' If the service returns an empty message, the local HTML
                                    ' built from the waiting message is used.
                                    If Messaggio2.Trim.Length <= 0 Then
                                        Messaggio2 = CommonFunction.MessaggioAvvioProvaImminenteHTML(MessaggioAttesaAvvioProva)
                                    End If

                                    htxtMessaggioAttesa.TextHtmlEncoded = Messaggio2
                                    htxtMessaggioAttesa.AutoScroll = False
                                    blnMessaggioPreavvisoVisualizzato = True
                                End If
                            End If
                        End If

                    End If
                End If

                If Messaggio = "SHOW_MESSAGE" Then
                    ' The visibility test keeps a repeated SHOW_MESSAGE from restarting the
                    ' looping tone or overwriting mIdChat.
                    If pnlAvvisoChat.Visible = False Then
                        mIdChat = IdMessage
                        pnlAvvisoChat.Visible = True

                        ' BackgroundLoop keeps playing until Audio.Stop runs on CLOSE_MESSAGE or
                        ' in btnOk_Click.
                        My.Computer.Audio.Play(My.Resources.BusyTone, AudioPlayMode.BackgroundLoop)
                    End If

                End If

                If Messaggio = "CLOSE_MESSAGE" Then

                    ' The close command is acknowledged first, then any open chat window is closed
                    ' and the alert and tone are cleared.
                    ws.SetCommadDelivered(CommonFunction.GetWsToken(), TokenEsame, IdMessage)


                    If Not _frmChat Is Nothing Then
                        _frmChat.Close()
                        _frmChat.Dispose()
                    End If


                    If pnlAvvisoChat.Visible = True Then
                        pnlAvvisoChat.Visible = False
                        My.Computer.Audio.Stop()
                    End If

                End If
                ' The client is closed before the disturbance check, which can block for a long
                ' time on modal dialogs.
                ChiudiClient(ws)


                Dim DettaglioDisturbo As String = ""
                ' The first check passes False. Inside the loop, Not PrimoGiro passes False on the
                ' first pass and True on every retry.
                If CommonFunction.VerificaElementiDisturbo(DettaglioDisturbo, False) Then
                    Dim msg As String
                    msg = CommonFunction.MessaggioProblematicheRiscontratePreAccettazione("E' stato rilevato il seguente problema:<br><b>" & DettaglioDisturbo & vbCrLf)


                    ' The stock buttons are relabelled: btnAnnulla becomes "Riprova" and btnOk
                    ' becomes "Abbandona".
                    Dim dlg As New frmMsgDialog(msg, "VerificaElementiDisturbo", frmMsgDialog.enTipoDialog.Riprova_Termina, False)
                    dlg.Height = 600
                    dlg.btnAnnulla.Text = "Riprova"
                    dlg.btnAnnulla.Image = Nothing
                    dlg.btnAnnulla.Size = New Size(270, 37)
                    dlg.btnAnnulla.Location = New Point(280, dlg.btnOk.Location.Y)

                    dlg.btnOk.Text = "Abbandona"
                    dlg.btnOk.Image = Nothing
                    dlg.btnOk.Size = New Size(100, 37)
                    dlg.btnOk.Location = New Point(600, dlg.btnOk.Location.Y)

                    Dim PrimoGiro As Boolean = True
                    Dim Disturbo As Boolean = True
                    Dim _FormWait As New frmWait

                    ' The first pass sends the log file and rechecks without a wait window. Later
                    ' passes show frmWait during the check. The loop runs until no disturbance is
                    ' found or the candidate abandons.
                    While (Disturbo)
                        If Not PrimoGiro Then
                            _FormWait = New frmWait
                            _FormWait.lblMessage.Text = "Attendi. Verifica del sistema in corso..."
                            _FormWait.Show()
                            _FormWait.BringToFront()
                        Else
                            Try
                                '***************************** 
                                ' Send usefull log file 
                                '***************************** 
                                CommonFunction.SendLogFileToServer(TokenEsame)
                                '***************************** 
                            Catch ex As Exception
                                CommonFunction.LogToFile("Exception su CommonFunction.SendLogFileToServer():" + ex.Message + vbCrLf + ex.StackTrace)
                            End Try
                        End If

                        Disturbo = CommonFunction.VerificaElementiDisturbo(DettaglioDisturbo, Not PrimoGiro)
                        _FormWait.Close()

                        If Disturbo = False Then Exit While

                        dlg.lblMessaggio.Text = CommonFunction.MessaggioProblematicheRiscontratePreAccettazione("E' stato rilevato il seguente problema:<br><b>" & DettaglioDisturbo & vbCrLf)
                        ' OK comes from "Abbandona". It closes this form and leaves the timer
                        ' stopped. Any other result tries again.
                        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                            dlg.Dispose()
                            Me.Close()
                            Exit Sub
                        End If

                        PrimoGiro = False
                    End While
                    dlg.Dispose()
                End If

                ' When isPreAvvio is true, waiting ends and the question form takes over.
                ' Otherwise the next heartbeat is scheduled.
                If isPreAvvio Then

                    Dim frm As New frmDomande
                    frm.Show()
                    Me.Close()
                Else
                    tmrAttesaAvvio.Start()
                End If

            Else
                CommonFunction.LogToFile(ws.GetDescrizioneErrore(Res))
                ChiudiClient(ws)
                tmrAttesaAvvio.Start()
            End If


        Catch ex As Exception
            GestoreErrori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Logs the exception, ignoring any failure while logging, then always shows the
    ''' lost-connection dialog.
    ''' </summary>
    Private Sub GestoreErrori(Optional ByVal ex As Exception = Nothing)
        Try


            If Not ex Is Nothing Then
                CommonFunction.LogToFile(ex)
            End If

        Catch exc As Exception
        End Try

        ConnessionePersa()

    End Sub

    Private Sub ConnessionePersa()

        Try


            Dim frm As New frmConnessionePersa(False, True)

            ' Cancel ends the whole process with End. Any other result resumes polling.
            If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Application.DoEvents()
                End
            Else
                tmrAttesaAvvio.Start()
            End If

        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try


    End Sub

    ''' <summary>
    ''' Acknowledges the chat request stored in mIdChat, stops the tone and opens the chat in
    ''' Accettazione state. The window is kept in _frmChat so a later CLOSE_MESSAGE can close it.
    ''' Exceptions here are ignored.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Dim ws As New ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))

            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, mCount * 2)

            pnlAvvisoChat.Visible = False

            My.Computer.Audio.Stop()

            ws.SetCommadDelivered(CommonFunction.GetWsToken(), TokenEsame, mIdChat)

            _frmChat = New frmChat(frmChat.enStatoProva.Accettazione)
            _frmChat.StartPosition = FormStartPosition.CenterScreen
            _frmChat.Show()

        Catch ex As Exception

        End Try

    End Sub
End Class

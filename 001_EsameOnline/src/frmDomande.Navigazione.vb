' Builds and drives the numbered question grid of the exam form, and manages the four answer
' buttons. CreaPulsantiDomande asks the web service for the question count and the number of
' answers per question, then lays out two or three rows of numbered buttons and a hidden red
' selection panel. AggiornaStatoDomande and AggiornaStatoDomanda colour the buttons from answer
' states read back from the service, and EvidenziaDomandaCorrente moves the red panel behind the
' current question. Clicking a number loads that question through CaricaDomanda, which disables
' the grid and starts the bgwGetDomanda worker. Each service call opens its own client with the
' heartbeat timeout and closes it before the result is used.
Option Compare Text

Partial Public Class frmDomande
    Inherits Form

    ''' <summary>
    ''' Question count that sizes the grid. btnNumDomanda_Click compares against it to disable the
    ''' next button on the last question.
    ''' </summary>
    Private numDomandeTotali As Integer
    ''' <summary>
    ''' Answers per question, read as a numeric setting. It stays 0 when the value is not numeric,
    ''' and then both optional answer rows are collapsed.
    ''' </summary>
    Private numRispostePerDomanda As Integer
    ''' <summary>
    ''' Wait form shown while bgwGetDomanda loads a question. This file closes it only when starting
    ''' the load fails.
    ''' </summary>
    Private frmWaitView As frmWait
    ''' <summary>
    ''' Single switch for all audio controls, applied by ImpostaVisibilitaAudio.
    ''' </summary>
    Private _flagAudioAvailable As Boolean

    Private Sub CreaPulsantiDomande()
        Dim ws As ServiceReference.ProveValutativeWSSoapClient
        Dim risultato As Integer
        Try
            ' A fresh client per call. The operation timeout is the heartbeat value in seconds, so
            ' a slow service raises an exception that GestisciErroreWs handles instead of blocking
            ' the form indefinitely.
            ws = New ServiceReference.ProveValutativeWSSoapClient("", CommonFunction.GetWsAddress(0))
            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)
            Try
                risultato = ws.GetNumeroDomande(CommonFunction.GetWsToken(), progDomandaFromDB, numDomandeTotali)
                Dim valore As String = ""
                ' The setting is read only when the count call returned 0, so a failure of the
                ' first call is not overwritten by the second.
                If risultato = 0 Then risultato = ws.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "", valore)
                If IsNumeric(valore) Then
                    numRispostePerDomanda = CInt(valore)
                End If
            Catch ex As Exception
                GestisciErroreWs(ex)
                ' Forces a nonzero code so the grid is not built from a partial result.
                risultato = ErroreServizio
            End Try
            ChiudiClient(ws)
            ' The buttons are built only when both calls succeed; otherwise the first failure is
            ' shown.
            If risultato = 0 Then
                Dim maxColonne As Integer = 20
                Dim numColonne, resto, numRighe As Integer
                ' More than 20 questions switch to three rows. For example, 45 questions give 3
                ' rows of 15 columns, while 20 questions stay on 2 rows of 10.
                If numDomandeTotali > 20 Then
                    numRighe = 3
                Else
                    numRighe = 2
                End If
                ' Enough columns for every question: 15 questions on 2 rows give 8 columns, 1 to 8
                ' on the top row and 9 to 15 below; numbers past the total get no button.
                numColonne = CInt(Math.Ceiling(numDomandeTotali / numRighe))
                Dim btn As Button
                Dim sinistra As Integer = 10
                Dim alto As Integer = 8
                Dim dimensione As Size = New Size(34, 24)
                Dim cursore As Cursor = Cursors.Hand
                Dim carattere As Font = New Font(Me.Font.FontFamily.Name, 10.0F, FontStyle.Bold)
                ' Past 20 columns, only 20 are drawn and a 20 px wide arrow button at the left
                ' edge pushes the first column to x = 36. For example, 70 questions on 3 rows give
                ' 24 columns, so 60 numbers are shown.
                If numColonne > maxColonne Then
                    sinistra = 36
                    btn = New Button()
                    btn.Name = ""
                    btn.Text = ""
                    btn.Size = New Size(20, 61)
                    btn.Left = 10
                    btn.Top = alto
                    btn.Cursor = cursore
                    btn.BackColor = Color.White
                    btn.Font = New Font(Me.Font.FontFamily.Name, 18.0F, FontStyle.Bold)
                    btn.BackgroundImageLayout = ImageLayout.None
                    btn.FlatStyle = FlatStyle.Flat
                    btn.Margin = New Padding(0)
                    btn.TextAlign = ContentAlignment.TopCenter
                    btn.UseVisualStyleBackColor = True
                    AddHandler btn.Click, AddressOf btnScorriSinistra_Click
                    pnlNumDomande.Controls.Add(btn)
                End If
                Dim numColonneVisibili As Integer
                If numColonne > maxColonne Then
                    numColonneVisibili = maxColonne
                Else
                    numColonneVisibili = numColonne
                End If
                Dim pnlSelezione As Panel
                ' Each pass fills one column top to bottom. Row n shows i plus (n-1) times the
                ' visible column count, so with 15 columns, column 3 holds 3, 18 and 33.
                For i As Integer = 1 To numColonneVisibili
                    btn = New Button()
                    ' The button name is built with the same prefix that the Controls.Find lookups
                    ' use, so the name must keep following the question number for the colouring
                    ' and highlighting to find it.
                    btn.Name = "" & CStr(i)
                    btn.Text = CStr(i)
                    btn.Size = dimensione
                    btn.Left = sinistra
                    btn.Top = alto
                    btn.Cursor = cursore
                    btn.Font = carattere
                    btn.BackColor = Color.White
                    btn.BackgroundImageLayout = ImageLayout.None
                    btn.FlatStyle = FlatStyle.Flat
                    btn.Margin = New Padding(0)
                    btn.TextAlign = ContentAlignment.TopCenter
                    btn.UseVisualStyleBackColor = True
                    AddHandler btn.Click, AddressOf btnNumDomanda_Click
                    pnlNumDomande.Controls.Add(btn)
                    btn = New Button()
                    If numColonne <= maxColonne Then
                        btn.Name = "" & CStr(i + numColonneVisibili + resto)
                        btn.Text = CStr(i + numColonneVisibili + resto)
                    Else
                        btn.Name = "" & CStr(i + numColonneVisibili)
                        btn.Text = CStr(i + numColonneVisibili)
                    End If
                    btn.Size = dimensione
                    btn.Left = sinistra
                    ' Rows are 32 px apart (24 px height plus an 8 px gap), so the second row sits
                    ' at y = 40 and the third at y = 72.
                    btn.Top = alto + (dimensione.Height + alto)
                    btn.Cursor = cursore
                    btn.Font = carattere
                    btn.BackColor = Color.White
                    btn.BackgroundImageLayout = ImageLayout.None
                    btn.FlatStyle = FlatStyle.Flat
                    btn.Margin = New Padding(0)
                    btn.TextAlign = ContentAlignment.TopCenter
                    btn.UseVisualStyleBackColor = True
                    AddHandler btn.Click, AddressOf btnNumDomanda_Click
                    If CInt(btn.Text) <= numDomandeTotali Then pnlNumDomande.Controls.Add(btn)
                    If numRighe = 3 Then
                        btn = New Button()
                        If numColonne <= maxColonne Then
                            btn.Name = "" & CStr(i + numColonneVisibili * 2 + resto)
                            btn.Text = CStr(i + numColonneVisibili * 2 + resto)
                        Else
                            btn.Name = "" & CStr(i + numColonneVisibili * 2)
                            btn.Text = CStr(i + numColonneVisibili * 2)
                        End If
                        btn.Size = dimensione
                        btn.Left = sinistra
                        btn.Top = alto + (dimensione.Height + alto) * 2
                        btn.Cursor = cursore
                        btn.Font = carattere
                        btn.BackColor = Color.White
                        btn.BackgroundImageLayout = ImageLayout.None
                        btn.FlatStyle = FlatStyle.Flat
                        btn.Margin = New Padding(0)
                        btn.TextAlign = ContentAlignment.TopCenter
                        btn.UseVisualStyleBackColor = True
                        AddHandler btn.Click, AddressOf btnNumDomanda_Click
                        If CInt(btn.Text) <= numDomandeTotali Then pnlNumDomande.Controls.Add(btn)
                    End If
                    ' Columns are 40 px apart: a 34 px button plus 6 px of space, which leaves
                    ' room for the 3 px selection frame.
                    sinistra = sinistra + 40
                    If i = maxColonne Then
                        Exit For
                    End If
                Next
                If numColonne <= maxColonne AndAlso resto > 0 Then
                    btn = New Button()
                    btn.Name = "" & CStr(numColonneVisibili + 1)
                    btn.Text = CStr(numColonne + 1)
                    btn.Size = dimensione
                    btn.Left = sinistra
                    btn.Top = alto
                    btn.Cursor = cursore
                    btn.Font = carattere
                    btn.BackColor = Color.White
                    btn.BackgroundImageLayout = ImageLayout.None
                    btn.FlatStyle = FlatStyle.Flat
                    btn.Margin = New Padding(0)
                    btn.TextAlign = ContentAlignment.TopCenter
                    btn.UseVisualStyleBackColor = True
                    AddHandler btn.Click, AddressOf btnNumDomanda_Click
                    pnlNumDomande.Controls.Add(btn)
                    sinistra = sinistra + 40
                End If
                ' The right arrow goes just after the last visible column. With 20 columns
                ' starting at 36, that is x = 836.
                If numColonne > maxColonne Then
                    btn = New Button()
                    btn.Name = ""
                    btn.Text = ""
                    btn.Size = New Size(20, 61)
                    btn.Left = sinistra
                    btn.Top = alto
                    btn.Cursor = cursore
                    btn.BackColor = Color.White
                    btn.Font = New Font(Me.Font.FontFamily.Name, 18.0F, FontStyle.Bold)
                    btn.BackgroundImageLayout = ImageLayout.None
                    btn.FlatStyle = FlatStyle.Flat
                    btn.Margin = New Padding(0)
                    btn.TextAlign = ContentAlignment.TopCenter
                    btn.UseVisualStyleBackColor = True
                    AddHandler btn.Click, AddressOf btnScorriDestra_Click
                    pnlNumDomande.Controls.Add(btn)
                End If
                ' Added after all buttons, so it lies behind them in the z-order. Being 6 px
                ' larger in both directions than a 34x24 button, it shows as a 3 px red frame once
                ' EvidenziaDomandaCorrente moves it.
                pnlSelezione = New Panel()
                pnlSelezione.Name = ""
                pnlSelezione.BackColor = Color.Red
                pnlSelezione.Size = New Size(40, 30)
                pnlSelezione.Left = 7
                pnlSelezione.Top = 7
                pnlSelezione.Visible = False
                pnlNumDomande.Controls.Add(pnlSelezione)
                ' The last table row holds the fourth answer and the one before it holds the
                ' third. Setting the height to 0 with an absolute size type hides each row without
                ' removing it.
                If numRispostePerDomanda < 4 Then
                    tlpDomanda.RowStyles(tlpDomanda.RowCount - 1).SizeType = SizeType.Absolute
                    tlpDomanda.RowStyles(tlpDomanda.RowCount - 1).Height = 0.0F
                End If
                If numRispostePerDomanda < 3 Then
                    tlpDomanda.RowStyles(tlpDomanda.RowCount - 2).SizeType = SizeType.Absolute
                    tlpDomanda.RowStyles(tlpDomanda.RowCount - 2).Height = 0.0F
                End If
            Else
                MsgBox(GetDescrizioneErrore(risultato), MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Catches failures outside the service calls, such as creating the client or the
            ' controls, and reports them to the user as well as to the log.
            CommonFunction.LogToFile(ex)
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the audio strip and all five audio buttons together, so question and answer
    ''' audio are never partly available.
    ''' </summary>
    Private Sub ImpostaVisibilitaAudio()
        Try
            If _flagAudioAvailable Then
                tsAudio.Visible = True
                btnAudioDomanda.Visible = True
                btnAudioRisp1.Visible = True
                btnAudioRisp2.Visible = True
                btnAudioRisp3.Visible = True
                btnAudioRisp4.Visible = True
            Else
                tsAudio.Visible = False
                btnAudioDomanda.Visible = False
                btnAudioRisp1.Visible = False
                btnAudioRisp2.Visible = False
                btnAudioRisp3.Visible = False
                btnAudioRisp4.Visible = False
            End If
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

    Private Sub btnNumDomanda_Click(sender As Object, e As EventArgs)
        Try
            ' The question number is the button's text.
            Dim numDomanda As Integer = CInt(TryCast(sender, Button).Text)
            ' Clicking the current question does nothing, avoiding a reload that would discard the
            ' on-screen selection.
            If numDomanda = progDomanda_Corrente Then
                Return
            End If
            ' Only asks when unsaved answers exist. Choosing No keeps the current question and
            ' skips loading.
            If ContaRisposteNonSalvate() > 0 AndAlso MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "") = MsgBoxResult.No Then
                Return
            End If
            CaricaDomanda(numDomanda)
            ' Enables the previous and next buttons from the chosen number: the first question
            ' disables previous, the last disables next, and any other enables both.
            If numDomanda = 1 Then
                btnDomPrec.Enabled = False
                btnDomSucc.Enabled = True
            ElseIf numDomanda = numDomandeTotali Then
                btnDomPrec.Enabled = True
                btnDomSucc.Enabled = False
            Else
                btnDomPrec.Enabled = True
                btnDomSucc.Enabled = True
            End If
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

    Private Sub btnScorriSinistra_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnScorriDestra_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Recolours every grid button from one service call and logs both the call time and the total
    ''' time.
    ''' </summary>
    Private Sub AggiornaStatoDomande()
        Dim inizio As DateTime
        Dim ws As ServiceReference.ProveValutativeWSSoapClient
        Dim risposte As String
        Dim risultato As Integer
        Try
            inizio = Now
            ws = New ServiceReference.ProveValutativeWSSoapClient("", CommonFunction.GetWsAddress(0))
            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)
            risposte = String.Empty
            Dim fine As DateTime
            Try
                Dim inizioWs As DateTime = Now
                risultato = ws.GetRisposteDomande(CommonFunction.GetWsToken(), progDomandaFromDB, risposte)
                Dim fineWs As DateTime = Now
                CommonFunction.LogToFile_Timing("", inizioWs, fineWs)
            Catch ex As Exception
                GestisciErroreWs(ex)
            End Try
            ChiudiClient(ws)
            If risultato = 0 Then
                ' The service answers with an encrypted string. Once decrypted, it is a
                ' pipe-separated list read in triples: question number, an unused middle field,
                ' and the answer state.
                risposte = CommonFunction.Decrypt(risposte)
                Dim valori() As String = risposte.Split("|"c)
                Dim controlli() As Control
                Dim btn As Button
                For i As Integer = 0 To valori.Length - 1 Step 3
                    controlli = Nothing
                    btn = Nothing
                    ' Numbers that have no button, such as columns past the 20 visible ones, are
                    ' skipped without error.
                    controlli = pnlNumDomande.Controls.Find("" & valori(i), False)
                    If controlli IsNot Nothing AndAlso controlli.Length > 0 Then
                        btn = TryCast(controlli(0), Button)
                    End If
                    If btn IsNot Nothing Then
                        ' These colours must match those in AggiornaStatoDomanda: the state is the
                        ' answer's TipoRisposta, green for certain, yellow for to review, white when empty.
                        Dim certa As Boolean? = If(valori(i + 2) = "", New Boolean?, CBool(valori(i + 2)))
                        If certa = True Then
                            btn.BackColor = Color.Green
                            btn.ForeColor = Color.White
                        ElseIf certa = False Then
                            btn.BackColor = Color.Yellow
                            btn.ForeColor = Color.Black
                        Else
                            btn.BackColor = Color.White
                            btn.ForeColor = Color.Black
                        End If
                    End If
                Next
            Else
                MsgBox(GetDescrizioneErrore(risultato), MsgBoxStyle.OkOnly)
            End If
            fine = Now
            CommonFunction.LogToFile_Timing("", inizio, fine)
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many questions have no answer state, or -1 on any failure, so callers must treat
    ''' a negative value as an error rather than as a count.
    ''' </summary>
    Private Function ContaDomandeNonRisposte() As Integer
        Dim conteggio As Integer = -1
        Dim ws As ServiceReference.ProveValutativeWSSoapClient
        Dim risposte As String
        Dim risultato As Integer
        Try
            ws = New ServiceReference.ProveValutativeWSSoapClient("", CommonFunction.GetWsAddress(0))
            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)
            risposte = String.Empty
            Try
                risultato = ws.GetRisposteDomande(CommonFunction.GetWsToken(), progDomandaFromDB, risposte)
            Catch ex As Exception
                GestisciErroreWs(ex)
            End Try
            ChiudiClient(ws)
            If risultato = 0 Then
                risposte = CommonFunction.Decrypt(risposte)
                Dim valori() As String = risposte.Split("|"c)
                conteggio = 0
                ' Counts each triple whose third field equals the same literal that
                ' AggiornaStatoDomande maps to a white button. For example, 30 triples with 4 such
                ' fields return 4.
                For i As Integer = 0 To valori.Length - 1 Step 3
                    If valori(i + 2) = "" Then
                        conteggio = conteggio + 1
                    End If
                Next
            Else
                ' A failed call also shows the service error to the user before returning -1.
                conteggio = -1
                MsgBox(GetDescrizioneErrore(risultato), MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
            conteggio = -1
        End Try
        Return conteggio
    End Function

    ''' <summary>
    ''' Starts the asynchronous load of one question. If the worker is still busy, the request is
    ''' dropped silently rather than queued.
    ''' </summary>
    Private Sub CaricaDomanda(numDomanda As Integer)
        Try
            ' bgwGetDomanda runs one job at a time, so this check keeps RunWorkerAsync from being
            ' called while a load is in progress.
            If Not bgwGetDomanda.IsBusy Then
                Try
                    Player.controls.stop()
                    GestioneLbl("")
                Catch ex As Exception
                    ' Rethrown so that the outer handler logs it and restores the controls.
                    Throw ex
                End Try
                ' The grid, question and buttons are disabled before the worker starts, so no
                ' second navigation can begin. This method re-enables them only when starting
                ' fails.
                pnlNumDomande.Enabled = False
                grpDomanda.Enabled = False
                grpButtons.Enabled = False
                frmWaitView = New frmWait()
                frmWaitView.lblMessage.Text = ""
                frmWaitView.Show()
                frmWaitView.BringToFront()
                ' The question number is passed as the worker argument.
                bgwGetDomanda.RunWorkerAsync(numDomanda)
            End If
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
            pnlNumDomande.Enabled = True
            grpDomanda.Enabled = True
            grpButtons.Enabled = True
            If frmWaitView IsNot Nothing Then
                frmWaitView.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the colour of one question button after its answer has been read back with
    ''' GetRisposta. The colours follow the same rule as AggiornaStatoDomande.
    ''' </summary>
    Private Sub AggiornaStatoDomanda(numDomanda As Integer)
        Dim inizio As DateTime
        Dim ws As ServiceReference.ProveValutativeWSSoapClient
        Dim risultato As Integer
        Dim idRisposta As Integer? = Nothing
        Dim corretta As Boolean? = Nothing
        Try
            inizio = Now
            ws = New ServiceReference.ProveValutativeWSSoapClient("", CommonFunction.GetWsAddress(0))
            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)
            Dim fine As DateTime
            Try
                Dim inizioWs As DateTime = Now
                risultato = ws.GetRisposta(CommonFunction.GetWsToken(), progDomandaFromDB, numDomanda, idRisposta, corretta)
                Dim fineWs As DateTime = Now
                CommonFunction.LogToFile_Timing("", inizioWs, fineWs)
            Catch ex As Exception
                GestisciErroreWs(ex)
                ' Forces the error path so a failed call shows a message instead of colouring from
                ' empty outputs.
                risultato = ErroreServizio
            End Try
            ChiudiClient(ws)
            If risultato = 0 Then
                Dim controlli() As Control = Nothing
                Dim btn As Button = Nothing
                controlli = pnlNumDomande.Controls.Find("" & CStr(numDomanda), False)
                If controlli IsNot Nothing AndAlso controlli.Length > 0 Then
                    btn = TryCast(controlli(0), Button)
                End If
                If btn IsNot Nothing Then
                    ' No value means no answer (white), True means green and False means yellow.
                    ' idRisposta is filled but not used here.
                    If Not corretta.HasValue Then
                        btn.BackColor = Color.White
                        btn.ForeColor = Color.Black
                    ElseIf corretta Then
                        btn.BackColor = Color.Green
                        btn.ForeColor = Color.White
                    ElseIf Not corretta Then
                        btn.BackColor = Color.Yellow
                        btn.ForeColor = Color.Black
                    End If
                End If
            Else
                MsgBox(GetDescrizioneErrore(risultato), MsgBoxStyle.OkOnly)
            End If
            fine = Now
            CommonFunction.LogToFile_Timing("", inizio, fine)
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Places the red frame behind the button of the given question. If that number has no visible
    ''' button, the frame stays where it was.
    ''' </summary>
    Private Sub EvidenziaDomandaCorrente(numDomanda As Integer)
        Try
            Dim controlli() As Control = Nothing
            Dim btn As Button = Nothing
            controlli = pnlNumDomande.Controls.Find("" & CStr(numDomanda), False)
            If controlli IsNot Nothing AndAlso controlli.Length > 0 Then
                btn = TryCast(controlli(0), Button)
            End If
            If btn IsNot Nothing Then
                ' The selection panel added in CreaPulsantiDomande is the only panel of the grid.
                Dim pnlSelezione As Panel = pnlNumDomande.Controls.OfType(Of Panel)().First()
                pnlSelezione.Visible = True
                ' Offsetting by 3 px centres the 40x30 panel on the 34x24 button.
                pnlSelezione.Top = btn.Top - 3
                pnlSelezione.Left = btn.Left - 3
            End If
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Single-choice selection shared by the four answer buttons. A dark grey background marks the
    ''' chosen one.
    ''' </summary>
    Private Sub btnRisp_Click(sender As Object, e As EventArgs) Handles btnRisp3.Click, btnRisp2.Click, btnRisp1.Click, btnRisp4.Click
        Try
            Dim btn As Button = DirectCast(sender, Button)
            Dim selezionabile As Boolean = False
            ' Clicking the already chosen answer leaves it selected, so an answer cannot be
            ' cleared by clicking it again.
            If btn.BackColor = Color.DarkGray Then
                selezionabile = False
            Else
                selezionabile = True
            End If
            If selezionabile Then
                ' All four are reset before the clicked one is marked, so at most one button
                ' carries the dark grey colour and a Tag of True.
                ResetPulsantiRisposta()
                btn.BackColor = Color.DarkGray
                btn.ForeColor = Color.White
                ' The Tag holds the selection as a Boolean, so other code can read the chosen
                ' answer without comparing colours.
                btn.Tag = True
            End If
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns all four answer buttons to white with a Tag of False. Any exception is swallowed
    ''' without logging.
    ''' </summary>
    Private Sub ResetPulsantiRisposta()
        Try
            btnRisp1.BackColor = Color.White
            btnRisp1.ForeColor = Color.Black
            btnRisp1.Tag = False
            btnRisp2.BackColor = Color.White
            btnRisp2.ForeColor = Color.Black
            btnRisp2.Tag = False
            btnRisp3.BackColor = Color.White
            btnRisp3.ForeColor = Color.Black
            btnRisp3.Tag = False
            btnRisp4.BackColor = Color.White
            btnRisp4.ForeColor = Color.Black
            btnRisp4.Tag = False
        Catch ex As Exception
        End Try
    End Sub

End Class

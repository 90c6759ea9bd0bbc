Partial Public Class frmDomande

    ' Conto alla rovescia del tempo della prova, in secondi.
    Private WithEvents tmrCountdown As New Timer With {.Interval = 1000}
    ''' <summary>
    ''' Counted down by tmrCountdown_Tick, one per second; the exam ends when it reaches zero or
    ''' below.
    ''' </summary>
    Private secondiRimanenti As Integer
    ''' <summary>
    ''' Result code for calls that throw: the callers start from this value, so a call that never
    ''' returns leads to their error branch and not their success path.
    ''' </summary>
    Private Const ErroreServizio As Integer = -1

    ''' <summary>
    ''' Each call site builds a fresh client with the operation timeout set to TimeoutHeartbeat
    ''' seconds, and closes it with ChiudiClient after the call.
    ''' </summary>
    Private Function Servizio() As ServiceReference.ProveValutativeWSSoapClient
        Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
        ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)
        Return ws
    End Function

    ''' <summary>
    ''' Service exceptions are only logged, so each caller decides failure from its own result code.
    ''' </summary>
    Private Sub GestisciErroreWs(ex As Exception)
        LogToFile(ex)
    End Sub

    ''' <summary>Il numero del questionario del candidato, 0 se il servizio non lo dà.</summary>
    Private Function MaxProgDomanda() As Integer
        ' Stays 0 when the call throws; a non-zero result code is logged, but whatever value
        ' numero holds is still returned.
        Dim numero As Integer
        Try
            Dim ws = Servizio()
            Dim risultato As Integer = ws.GetNumeroQuestionario(GetWsToken(), TokenEsame, numero)
            ChiudiClient(ws)
            If risultato <> 0 Then LogToFile("GetNumeroQuestionario: " & GetDescrizioneErrore(risultato))
        Catch ex As Exception
            GestisciErroreWs(ex)
        End Try
        Return numero
    End Function

    Private Sub numDomandeMessaggio()
        Try
            Dim ws = Servizio()
            ' The result code is not checked: if the call fails, numDomandeTotali keeps its
            ' previous value and the caption shows that value.
            ws.GetNumeroDomande(GetWsToken(), progDomandaFromDB, numDomandeTotali)
            ChiudiClient(ws)
        Catch ex As Exception
            GestisciErroreWs(ex)
        End Try
        grpNumDomande.Text = "Domande: " & numDomandeTotali
    End Sub

    Private Sub InizializzaPulsantiNavigazione()
        ' The buttons must exist before AggiornaStatoDomande runs, because it finds them by name
        ' to colour them.
        CreaPulsantiDomande()
        AggiornaStatoDomande()
        btnDomPrec.Enabled = False
        btnDomSucc.Enabled = numDomandeTotali > 1
    End Sub

    Private Sub ImpostaDomandaCorrente(numDomanda As Integer)
        CaricaDomanda(numDomanda)
    End Sub

    ''' <summary>La durata della prova (impostazione DURATA_ESAME, minuti, più DurataEsameExtra); allo scadere la prova termina.</summary>
    Private Sub countdownSeconds()
        Dim valore As String = ""
        Try
            Dim ws = Servizio()
            ws.GetValoreImpostazione(Nothing, GetWsToken(), "DURATA_ESAME", valore)
            ChiudiClient(ws)
        Catch ex As Exception
            GestisciErroreWs(ex)
        End Try
        ' A non-numeric or missing setting keeps the current DurataEsame. For example, 60 minutes
        ' with 10 extra gives 4200 seconds.
        If IsNumeric(valore) Then DurataEsame = CInt(valore)
        secondiRimanenti = (DurataEsame + DurataEsameExtra) * 60
        lblTempoTotaleProva.Text = (DurataEsame + DurataEsameExtra) & " min"
        components.Add(tmrCountdown)
        ' With a total of zero or less, the timer never starts and the exam does not end by time.
        If secondiRimanenti > 0 Then tmrCountdown.Start()
    End Sub

    Private Sub tmrCountdown_Tick(sender As Object, e As EventArgs) Handles tmrCountdown.Tick
        secondiRimanenti -= 1
        ' Clamped at zero so the label never shows a negative time; 4199 seconds shows as
        ' 01:09:59.
        lblTempoRimanente.Text = TimeSpan.FromSeconds(Math.Max(secondiRimanenti, 0)).ToString("hh\:mm\:ss")
        If secondiRimanenti <= 0 Then
            TempoEsaurito = True
            ' TerminaProva stops the timer first, so expiry triggers it only once, even if ending
            ' the exam then fails.
            TerminaProva()
        End If
    End Sub

    ''' <summary>La domanda lasciata: il suo pulsante prende il colore della risposta salvata.</summary>
    Private Sub GestioneNumeroDomanda(numDomanda As Integer)
        ' Zero or less means there was no previous question, so no button is recoloured.
        If numDomanda > 0 Then AggiornaStatoDomanda(numDomanda)
    End Sub

    ''' <summary>La domanda mostrata: evidenziata nella griglia.</summary>
    Private Sub GestioneSalvaNumeroDomanda(numDomanda As Integer)
        EvidenziaDomandaCorrente(numDomanda)
    End Sub

    ''' <summary>Prima di mostrare una domanda: nessuna risposta scelta, e vuote le risposte 3 e 4 che la domanda potrebbe non avere.</summary>
    Private Sub CalcoloAltezzaRispAggiornaFormRispBtn()
        ResetPulsantiRisposta()
        htxtRisp3.TextHtmlEncoded = ""
        htxtRisp4.TextHtmlEncoded = ""
    End Sub

    Private Function PulsantiRisposta() As Button()
        Return {btnRisp1, btnRisp2, btnRisp3, btnRisp4}
    End Function

    ''' <summary>Le risposte scelte (Tag True) e non ancora salvate.</summary>
    Private Function ContaRisposteNonSalvate() As Integer
        ' btnRisp_Click resets every answer before marking one, so this returns 0 or 1.
        Return PulsantiRisposta().Count(Function(b) CBool(b.Tag))
    End Function

    Private Sub btnDomPrecSucc_Click(sender As Object, e As EventArgs) Handles btnDomPrec.Click, btnDomSucc.Click
        ' Come un clic sul numero della domanda accanto nella griglia.
        btnNumDomanda_Click(New Button With {.Text = CStr(progDomanda_Corrente + If(sender Is btnDomSucc, 1, -1))}, e)
    End Sub

    ''' <summary>Salva la risposta scelta come certa o da rivedere, poi passa alla domanda successiva (l'ultima si ricarica).</summary>
    Private Sub btnRispCerta_Click(sender As Object, e As EventArgs) Handles btnRispCerta.Click, btnRispDaRivedere.Click
        If ContaRisposteNonSalvate() = 0 Then
            MsgBox("Scegliere una risposta.", MsgBoxStyle.Information)
            Return
        End If
        Dim risultato As Integer = ErroreServizio
        Try
            ' FindIndex is zero-based, so btnRisp3 gives answer 3. The last argument is True for
            ' the certain button and False for the review button.
            Dim risposta As Integer = Array.FindIndex(PulsantiRisposta(), Function(b) CBool(b.Tag)) + 1
            Dim ws = Servizio()
            risultato = ws.SetRisposta(GetWsToken(), TokenEsame, progDomandaFromDB, progDomanda_Corrente, risposta, sender Is btnRispCerta)
            ChiudiClient(ws)
        Catch ex As Exception
            GestisciErroreWs(ex)
        End Try
        If risultato = 0 Then
            ' Math.Min keeps the number in range: after saving question 10 of 10, question 10 is
            ' loaded again.
            CaricaDomanda(Math.Min(progDomanda_Corrente + 1, numDomandeTotali))
        Else
            MsgBox(GetDescrizioneErrore(risultato), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub btnTerminaProva_Click(sender As Object, e As EventArgs) Handles btnTerminaProva.Click
        ' Returns -1 on failure, which fails the check below, so the plain confirmation is shown.
        Dim mancanti As Integer = ContaDomandeNonRisposte()
        Dim msg As String = "Terminare la prova?"
        If mancanti > 0 Then msg = "Non hai risposto a " & mancanti & " domande su " & numDomandeTotali & ". " & msg
        If MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Termina prova") = MsgBoxResult.Yes Then TerminaProva()
    End Sub

    ''' <summary>Termina la prova presso il servizio e mostra l'esito.</summary>
    Private Sub TerminaProva()
        ' Stopped before the service call so no tick arrives while it runs; on failure the form
        ' stays open with the timer stopped.
        tmrCountdown.Stop()
        Dim risultato As Integer = ErroreServizio
        Try
            Dim ws = Servizio()
            risultato = ws.SetTerminaEsameCandidato(GetWsToken(), TokenEsame)
            ChiudiClient(ws)
        Catch ex As Exception
            GestisciErroreWs(ex)
        End Try
        If risultato <> 0 Then
            MsgBox(GetDescrizioneErrore(risultato), MsgBoxStyle.OkOnly)
            Return
        End If
        FormEsitoShowed = True
        Dim esito As New frmEsito(numDomandeTotali)
        esito.Show()
        Me.Close()
    End Sub

End Class

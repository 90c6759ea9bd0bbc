Option Compare Text

Public Class frmAccesso

    ''' <summary>
    ''' Un accesso salvato oggi (e ancora valido per il servizio) viene ripreso senza doverlo ridigitare.
    ''' </summary>
    Private Sub frmAccesso_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim username As String = "", password As String = "", token As String = ""
        LeggiDatiAccettazione(username, password, token)
        If username <> "" Then
            txtUsername.Text = username
            txtPassword.Text = password
            txtToken.Text = token
            btnAccedi.PerformClick()
        End If
    End Sub

    Private Sub btnAccedi_Click(sender As Object, e As EventArgs) Handles btnAccedi.Click
        Dim esito As String = Accedi()
        If esito <> "" Then
            MsgBox(esito, MsgBoxStyle.Exclamation, Me.Text)
        Else
            ProseguiAccettazione()
        End If
    End Sub

    ''' <summary>
    ''' Controlla il codice fiscale, poi le credenziali e il token presso il servizio (che imposta TokenEsame
    ''' e le credenziali cifrate) e salva l'accesso del giorno. Restituisce "" se l'accesso è riuscito,
    ''' altrimenti il messaggio per il candidato.
    ''' </summary>
    Friend Function Accedi() As String
        If Not ControllaCodiceFiscale(txtUsername.Text.Trim) Then Return "Il codice fiscale inserito non è valido."
        Me.Cursor = Cursors.WaitCursor
        Dim esito As Integer = CheckAccettazione(txtUsername.Text.Trim, txtPassword.Text, txtToken.Text.Trim)
        Me.Cursor = Cursors.Default
        LogToFile("Accesso di " & txtUsername.Text.Trim & ": esito " & esito)
        If esito < 0 Then Return GetDescrizioneErrore(esito)
        SalvaDatiAccettazione(txtUsername.Text.Trim, txtPassword.Text, txtToken.Text.Trim)
        Return ""
    End Function

    ''' <summary>
    ''' Il seguito dell'accesso: i passi dell'accettazione del candidato.
    ''' </summary>
    Private Sub ProseguiAccettazione()
        Me.Text = "Accesso eseguito"
        txtUsername.Enabled = False
        txtPassword.Enabled = False
        txtToken.Enabled = False
        btnAccedi.Enabled = False
        ' 1. Configurazione di webcam e microfono.
        Using config As New frmConfig
            config.ShowDialog(Me)
        End Using
        ' 2. Test di connessione: si prosegue solo se è idoneo.
        Using test As New TestConnection(txtUsername.Text.Trim, txtPassword.Text, txtToken.Text.Trim) With {.inAccettazione = True}
            If test.ShowDialog() <> DialogResult.OK Then Exit Sub
        End Using
        ' 3. accettazione: la foto col telefono (QR) o con la webcam del PC, poi la sala d'attesa
        Dim nominativo As String = ""
        If ExternalWebcamEnabled Then
            Dim attesa As New frmAttesaAccettazione(encUsername, encPassword, TokenEsame)
            If attesa.ShowDialog() <> DialogResult.OK Then Return
            nominativo = attesa.NominativoCandidato
        Else
            Dim esito As Integer
            Do
                If New frmFoto().ShowDialog() <> DialogResult.OK Then Return
                esito = LoginAccettazioneFoto(nominativo)
                If esito <> 0 Then MsgBox(GetDescrizioneErrore(esito), MsgBoxStyle.Exclamation, Me.Text)
            Loop Until esito = 0
        End If
        Dim sala As New frmAttesaAvvioProva(nominativo)
        sala.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Manda al servizio la foto scattata in frmFoto (AccFotoCandidato) con le credenziali dell'accesso: 0 se il
    ''' candidato è accettato (e nominativo è il suo nome), altrimenti il codice d'errore.
    ''' </summary>
    Friend Shared Function LoginAccettazioneFoto(ByRef nominativo As String) As Integer
        Try
            Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
            Dim esito As Integer = ws.LoginAccettazione(GetWsToken(), encUsername, encPassword, AccFotoCandidato, TokenEsame, nominativo)
            ChiudiClient(ws)
            Return esito
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
            Return -1
        End Try
    End Function

End Class

' Polls a SOAP web service on a timer while the candidate uses an external device, then shows the
' photo the device sends. Whether an idTest is given picks the mode: acceptance mode polls for a
' photo and logs in with it when OK is pressed, and connection-test mode polls for a test status
' and closes with OK once a message arrives. Shown builds the QR code from the credentials and
' starts the right 500 ms timer. Each tick stops its timer during the call and starts it again
' afterwards, so calls never overlap.
Imports System.IO

Public Class frmAttesaAccettazione
    ''' <summary>
    ''' The three credentials go into the QR code built in Shown and, in acceptance mode, are sent
    ''' again to LoginAccettazioneExternal from btnOK.
    ''' </summary>
    Private _username As String
    Private _password As String
    Private _token As String
    ''' <summary>
    ''' Set in Shown just before polling starts; the acceptance tick ignores any photo whose
    ''' registration time is earlier, so a photo registered before this dialog opened is never
    ''' shown.
    ''' </summary>
    Private _OraRichiesta As DateTime
    ''' <summary>
    ''' Nothing selects acceptance mode and a value selects connection-test mode; Load, btnOK, Shown
    ''' and the Catch in btnOK all branch on HasValue.
    ''' </summary>
    Private _idTest As Integer? = Nothing
    ''' <summary>
    ''' The acceptance tick sets this only together with the photo on screen; the test tick clears
    ''' it and refills it on every poll.
    ''' </summary>
    Private fotoExt_IMG() As Byte = Nothing
    Private fotoExt_IMGRegistrazione() As Byte = Nothing
    ''' <summary>
    ''' Set by btnOK in test mode once results are sent; the test tick then closes the dialog after
    ''' more than 30 seconds, e.g. set at 10:00:00, first closing tick at 10:00:31 or later.
    ''' </summary>
    Private fotoExt_DataOraConsegna As Date? = Nothing
    Private _fotoExt_Esito As String
    Private _fotoExt_Ms As String

#Region "  New  "

    ''' <summary>
    ''' Filled by the test tick's service call; a non-empty message is what ends test mode with
    ''' DialogResult.OK, so callers can read both values after that result.
    ''' </summary>
    Public ReadOnly Property fotoExt_Esito() As String
        Get
            Return _fotoExt_Esito
        End Get
    End Property

    Public ReadOnly Property fotoExt_Ms() As String
        Get
            Return _fotoExt_Ms
        End Get
    End Property

    ''' <summary>
    ''' Il nominativo che il servizio restituisce all'accettazione riuscita (per la sala d'attesa).
    ''' </summary>
    Public ReadOnly Property NominativoCandidato As String

    ''' <summary>
    ''' Acceptance mode: no test id, so Shown starts the acceptance timer.
    ''' </summary>
    Public Sub New(ByVal username As String, ByVal password As String, ByVal token As String)
        InitializeComponent()
        _idTest = Nothing
        _username = username
        _password = password
        _token = token
    End Sub

    ''' <summary>
    ''' Connection-test mode: the test id is sent on every status poll and with the results.
    ''' </summary>
    Public Sub New(ByVal username As String, ByVal password As String, ByVal token As String, ByVal idTest As Integer)
        InitializeComponent()
        _username = username
        _password = password
        _token = token
        _idTest = idTest
        ' Il codice QR (200 x 200) intero nel riquadro, che è più basso.
        picQRCodeCredenziali.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

#End Region

#Region "  frmAttesaAccettazione_Load  "

    Private Sub frmAttesaAccettazione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Starting height; both ticks shrink it to 193 when a photo arrives to make room for
            ' the photo controls.
            htxtIstruzioni.Height = 273
            If Not _idTest.HasValue Then
                htxtIstruzioni.Text = t(46108) & NomeAppEsterna() & t(46230) & NomeAppEsterna() & t(46478)
                lblStato.Text = t(45160)
                btnOK.Text = t(45662)
            Else
                htxtIstruzioni.Text = t(46108) & NomeAppEsterna() & t(48046) & NomeAppEsterna() & t(48286)
                lblStato.Text = t(45160)
                btnOK.Text = t(49860)
            End If

        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "  btnAnnulla_Click  "

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Try
            ' Both timers are stopped first, so no tick starts a service call while the form is
            ' closing.
            tmrAttesaAccettazioneExternal.Stop()
            tmrAttesaTestConnessioneExternal.Stop()
            Me.DialogResult = Windows.Forms.DialogResult.None
            Me.Close()
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "  tmrAttesaAccettazioneExternal_Tick  "

    Private Sub tmrAttesaAccettazioneExternal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAttesaAccettazioneExternal.Tick
        Try
            ' Stopping here and restarting in Finally means calls never overlap, even if a call
            ' takes up to its 10-second timeout, and polling resumes after any exception.
            tmrAttesaAccettazioneExternal.Stop()

            Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
            ' A call slower than 10 seconds throws; the Catch logs it and Finally resumes polling.
            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 10)

            Dim DataOra_registrazione As Date? = Nothing
            ' Read into a local and kept only with the photo shown, so btnOK always sends the
            ' bytes of the photo on screen, also after a failed call.
            Dim foto() As Byte = Nothing
            ' The registration time and photo bytes come back as ByRef outputs.
            Dim chiamataWS = ws.GetTimeFotoAccettazioneCandidatoExternal(Nothing, GetWsToken, _token, DataOra_registrazione, foto)
            ChiudiClient(ws)

            If chiamataWS = ServiceReference.ResponseCode.ok Then
                ' If the service leaves the registration time as Nothing, the lifted comparison
                ' yields Nothing, which If treats as False, so no photo is shown.
                If DataOra_registrazione >= _OraRichiesta Then
                    Me.fotoExt_IMG = foto
                    Me.htxtIstruzioni.Height = 193
                    htxtIstruzioni.Text = t(49884)
                    Me.picRecording.Visible = True
                    Me.picFotoExt.Visible = True
                    Me.lblImgDevice.Visible = True
                    Me.picEsempioPosizione.Visible = True
                    Me.lblPosizioneDevice.Visible = True

                    Me.picQRCodeCredenziali.SizeMode = PictureBoxSizeMode.Zoom
                    Me.picQRCodeCredenziali.Location = New System.Drawing.Point(91, 438)
                    lblbTitoloQR.Visible = False

                    If Me.fotoExt_IMG IsNot Nothing Then
                        ' The old image is disposed only after the new one is assigned, so each
                        ' poll frees the previous image's resources without leaving the picture
                        ' box holding a disposed image.
                        Dim precedente As Image = Me.picFotoExt.Image
                        Using ms As New MemoryStream(Me.fotoExt_IMG)
                            Me.picFotoExt.Image = Image.FromStream(ms)
                        End Using
                        If precedente IsNot Nothing Then precedente.Dispose()
                        Me.picFotoExt.SizeMode = PictureBoxSizeMode.Zoom
                    Else
                        Me.picFotoExt.Image = Nothing
                    End If

                    lblStato.Text = t(51538)
                End If
            End If
            ' Shown hides the QR code in acceptance mode; it becomes visible after the first tick
            ' whatever the call returned.
            Me.picQRCodeCredenziali.Visible = True
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' Polling continues even after a photo is shown, so a newer photo from the device
            ' replaces the one on screen.
            Me.tmrAttesaAccettazioneExternal.Start()
        End Try
    End Sub

#End Region

#Region "  tmrAttesaTestConnessioneExternal_Tick  "

    Private Sub tmrAttesaTestConnessioneExternal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAttesaTestConnessioneExternal.Tick
        Try
            tmrAttesaTestConnessioneExternal.Stop()

            Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
            ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 10)
            Dim valore As String = ""

            'pulisco
            Me.fotoExt_IMG = Nothing
            _fotoExt_Ms = ""
            _fotoExt_Esito = ""
            'leggo
            Dim chiamataWS = ws.GetStatoTestConnessioneExt(GetWsToken, _idTest.Value, valore, _fotoExt_Ms, _fotoExt_Esito, Me.fotoExt_IMG)
            ChiudiClient(ws)
            If chiamataWS = ServiceReference.ResponseCode.ok Then
                ' Three outcomes: a value with no message shows the photo and keeps polling, a
                ' message means the test is done and closes with OK, and anything else keeps
                ' polling.
                If valore.Length > 0 And _fotoExt_Ms.Length = 0 Then
                    htxtIstruzioni.Height = 193
                    htxtIstruzioni.Text = t(49884)
                    If Me.fotoExt_IMG IsNot Nothing Then
                        Me.picFotoExt.Visible = True
                        Me.picRecording.Visible = True
                        Application.DoEvents()
                        Me.lblImgDevice.Visible = True
                        Me.picEsempioPosizione.Visible = True
                        Me.lblPosizioneDevice.Visible = True
                        Me.picQRCodeCredenziali.SizeMode = PictureBoxSizeMode.Zoom
                        Me.picQRCodeCredenziali.Location = New System.Drawing.Point(91, 438)
                        Me.lblCodiceTest.Location = New System.Drawing.Point(91, 642)
                        lblbTitoloQR.Visible = False


                        Dim precedente As Image = Me.picFotoExt.Image
                        Using ms As New MemoryStream(Me.fotoExt_IMG)
                            Me.picFotoExt.Image = Image.FromStream(ms)
                        End Using
                        If precedente IsNot Nothing Then precedente.Dispose()
                    Else
                        Me.picFotoExt.Image = Nothing
                    End If
                    ' The timer restarts on every path except the one that closes with OK.
                    Me.tmrAttesaTestConnessioneExternal.Start()

                ElseIf _fotoExt_Ms.Length > 0 Then
                    lblStato.Text = t(51630)
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                Else
                    Me.tmrAttesaTestConnessioneExternal.Start()
                End If
            Else
                Me.tmrAttesaTestConnessioneExternal.Start()
            End If

            ' Runs after the status handling, so a message arriving within 30 seconds still closes
            ' with OK first.
            If Me.fotoExt_DataOraConsegna.HasValue Then
                If Now.Subtract(Me.fotoExt_DataOraConsegna.Value).TotalSeconds > 30 Then
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
            ' Restarted here because this handler has no Finally.
            Me.tmrAttesaTestConnessioneExternal.Start()
        End Try
    End Sub

#End Region

#Region "  btnOK_Click  "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Both modes require a photo on screen before OK does anything; otherwise a message
            ' box is shown.
            If Me.picFotoExt.Image IsNot Nothing Then
                If Not _idTest.HasValue Then
                    ' Stopped so no tick replaces the photo bytes during login; restarted on
                    ' rejection or on an exception.
                    tmrAttesaAccettazioneExternal.Stop()
                    Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
                    ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 10)
                    Dim valore As String = ""
                    Dim chiamataWS = ws.LoginAccettazioneExternal(GetWsToken, _username, _password, Me.fotoExt_IMG, _token, valore)
                    If chiamataWS = ServiceReference.ResponseCode.ok Then
                        ' On success the returned value is the candidate's name, exposed through
                        ' NominativoCandidato.
                        _NominativoCandidato = valore
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    Else
                        ' Rifiutato: si torna ad attendere la foto, così il candidato può riprovare.
                        tmrAttesaAccettazioneExternal.Start()
                    End If
                Else
                    Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
                    ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 10)


                    ' In test mode the status timer keeps running while results are posted.
                    Dim chiamataWS = ws.InvioRisultatiTestConnessioneExternal(_idTest.Value, Nothing, Nothing, "Resto sempre in attesa")

                    If chiamataWS >= ServiceReference.ResponseCode.ok Then
                        ' Records when results were sent and disables the button so they are sent
                        ' only once; the status tick closes the dialog 30 seconds later unless a
                        ' message arrives.
                        Me.fotoExt_DataOraConsegna = Now
                        lblStato.Text = t(51744)
                        btnOK.Enabled = False
                        Application.DoEvents()
                    End If
                End If

            Else
                MsgBox(t(51858))
            End If
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
            ' Only the acceptance timer is restarted, because the test branch never stops its
            ' timer.
            If Not _idTest.HasValue Then tmrAttesaAccettazioneExternal.Start()
        End Try
    End Sub

#End Region

#Region "  frmAttesaAccettazione_Shown  "

    Private Sub frmAttesaAccettazione_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Dim chUrl As String = ""
            ' Photo controls stay hidden until a tick receives a photo.
            picFotoExt.Visible = False
            picEsempioPosizione.Visible = False
            lblPosizioneDevice.Visible = False
            lblImgDevice.Visible = False
            If Not _idTest.HasValue Then
                ' The QR content is a format string filled with the credentials and token; test
                ' mode adds the test code as a fourth value.
                chUrl = String.Format(t(51924), _username, _password, _token)
                Me.picQRCodeCredenziali.Image = GetQRCodeCredenziali(chUrl)
                lblCodiceTest.Visible = False
                lblbTitoloQR.Visible = True
                lblbTitoloQR.BackColor = System.Drawing.Color.DarkGreen
                lblbTitoloQR.ForeColor = System.Drawing.Color.White
                lblbTitoloQR.Text = t(37994)
                Me.picQRCodeCredenziali.Visible = False
                ' Taken just before polling starts, so the acceptance tick only accepts photos
                ' registered after this moment.
                _OraRichiesta = Now
                Me.tmrAttesaAccettazioneExternal.Interval = 500
                Me.tmrAttesaAccettazioneExternal.Start()
            Else
                lblCodiceTest.Text = String.Format(t(51950), _idTest)
                lblCodiceTest.Visible = True
                lblbTitoloQR.Visible = True
                lblbTitoloQR.BackColor = System.Drawing.Color.Khaki
                lblbTitoloQR.ForeColor = System.Drawing.Color.Black
                lblbTitoloQR.Text = t(51986)
                ' Reads the label set a few lines above, so the code in the QR matches the one
                ' displayed.
                chUrl = String.Format(t(52028), _username, _password, _token, lblCodiceTest.Text.Trim())
                Me.picQRCodeCredenziali.Image = GetQRCodeCredenziali(chUrl)
                Me.picQRCodeCredenziali.Visible = True
                Me.tmrAttesaTestConnessioneExternal.Interval = 500
                Me.tmrAttesaTestConnessioneExternal.Start()
            End If
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Stops and disposes both timers however the form closed, so no tick fires on a closed form.
    ''' </summary>
    Private Sub frmAttesaAccettazione_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Try
            Me.tmrAttesaAccettazioneExternal.Stop()
            Me.tmrAttesaTestConnessioneExternal.Stop()
            Me.tmrAttesaAccettazioneExternal.Dispose()
            Me.tmrAttesaTestConnessioneExternal.Dispose()
        Catch ex As Exception
            LogToFile(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' I testi di questa finestra sono nascosti: t(n) ne è solo il riferimento e non li ricostruisce.
    ''' </summary>
    Private Shared Function t(n As Integer) As String
        Return ""
    End Function
End Class

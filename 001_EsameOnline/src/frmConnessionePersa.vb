' A modal dialog shown when the connection to the exam web service is lost, offering either a
' reconnection attempt or ending the test. The constructor stores whether the chat is closed and
' whether the student is still waiting for the test to start, and the retry handler uses these
' flags to choose which heartbeat call to send. A successful heartbeat closes the dialog with OK,
' and ending the test closes it with Cancel, so the caller reads DialogResult to decide what
' happens next.
Imports System.ServiceModel
Imports System.Runtime.CompilerServices

Public Class frmConnessionePersa
    ''' <summary>
    ''' Set from the constructor's inChat; when True, the heartbeat is sent with aggTimer False.
    ''' </summary>
    Private ChatChiusa As Boolean = False
    Private AttesaInizioProva As Boolean = False

    <MethodImpl(MethodImplOptions.NoInlining)> _
    Public Sub New(ByVal inChat As Boolean, Optional ByVal AttesaInizioProva As Boolean = False)
    MyBase.New()

    'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        Me.Text = CommonFunction.TitoloForm
        pboxLogo.Image = CommonFunction.Logo

        Me.ChatChiusa = inChat

        Me.AttesaInizioProva = AttesaInizioProva

    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> _
    Private Sub btnRiConnetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRiConnetti.Click

        Dim wsProve As ServiceReference.ProveValutativeWSSoapClient

        Try
            txtRiconnessioneKO.Visible = False

            Me.Cursor = Cursors.WaitCursor
            Windows.Forms.Application.DoEvents()

            ' A new client is built for each attempt, with the operation timeout set to
            ' ModMain.TimeoutHeartbeat seconds, so an unreachable server fails within that limit
            ' instead of blocking the dialog.
            wsProve = New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
            wsProve.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)

            ' Starts at -1, so any path that gets no reply from the server counts as a failed
            ' reconnection.
            Dim _Result As Integer = -1
            Dim _TempoMancante As String = Nothing
            Dim _msg As String = ""
            Dim _IdMessage As String = ""
            Dim _UrlOggetto As Object = Nothing
            Dim _PreAvvio As Boolean

            Try
                Dim aggTimer As Boolean = True
                If Me.ChatChiusa Then
                    aggTimer = False
                End If


                Dim t1 As DateTime = Now
                If Me.AttesaInizioProva Then
                    _Result = wsProve.HeartBeat_AttesaInizioProva(CommonFunction.GetWsToken, TokenEsame, _TempoMancante, _PreAvvio, _IdMessage, _msg)
                Else
                    _Result = wsProve.HeartBeat(CommonFunction.GetWsToken, TokenEsame, aggTimer, _TempoMancante, _IdMessage, _msg, _UrlOggetto)
                End If
                Dim t2 As DateTime = Now
                CommonFunction.LogToFile_Timing("frmConnessionePersa.btnRiConnetti ProveValutativeWSSoapClient.HeartBeat-HeartBeat_AttesaInizioProva", t1, t2)

            Catch ex As Exception
                ' Any exception from the call, including a timeout, is treated as a failed attempt
                ' and shows the error label instead of the message box.
                _Result = -1
            End Try

            If _Result = ServiceReference.ResponseCode.ok Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                txtRiconnessioneKO.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message & ControlChars.CrLf & ex.StackTrace)
        Finally
            ' Runs on both success and failure, so the client is closed and the cursor restored.
            If wsProve IsNot Nothing Then CommonFunction.ChiudiClient(wsProve)
            Me.Cursor = Cursors.Default
            Windows.Forms.Application.DoEvents()
        End Try
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> _
    Private Sub btnTerminaProva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminaProva.Click
        ' Cancel tells the caller that the user chose to end the test.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)> _
    Private Sub frmConnessionePersa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
        txtMessaggio.Text = CommonFunction.MessaggioConnessionePersa
    End Sub

End Class

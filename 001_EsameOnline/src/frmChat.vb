Imports EsameOnline.ServiceReference

''' <summary>
''' La chat con la commissione: mostra i messaggi della commissione (GetChatMsgCommissioneNonLetti) e manda
''' quelli del candidato (SendChatMsgToCommissione). La chiude chi l'ha aperta.
''' </summary>
Public Class frmChat

    Public Enum enStatoProva
        Accettazione
    End Enum

    ''' <summary>
    ''' StatoProva is set once by the constructor and is used only to label the chat title.
    ''' </summary>
    Dim StatoProva As enStatoProva

    Public Sub New(ByVal Stato As enStatoProva)

        InitializeComponent()

        StatoProva = Stato
        Me.Text = CommonFunction.TitoloForm
        ' The enum name is appended to the designer's title, e.g. " (Accettazione)".
        lblChatTitle.Text &= " (" & StatoProva.ToString & ")"

    End Sub

    ''' <summary>
    ''' Each call gets a new client whose operation timeout is TimeoutHeartbeat seconds; callers
    ''' close it through ChiudiClient.
    ''' </summary>
    Private Function Servizio() As ProveValutativeWSSoapClient
        Dim ws As New ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
        ws.InnerChannel.OperationTimeout = New TimeSpan(0, 0, ModMain.TimeoutHeartbeat)
        Return ws
    End Function

    Private Sub Scrivi(ByVal Mittente As String, ByVal Messaggio As String)
        ' Lines are stamped with local hours and minutes, e.g. "14:05 Commissione: text".
        rtbChat.AppendText(Format(Now, "HH:mm") & " " & Mittente & ": " & Messaggio & vbCrLf)
    End Sub

    Private Sub tmrChat_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrChat.Tick
        ' The timer stays stopped during the request so ticks cannot overlap; it restarts after
        ' the Try even when the call fails.
        tmrChat.Stop()
        Try
            Dim Messaggi() As String = Nothing
            Dim ws = Servizio()
            ' Messaggi is filled through the third argument; a non-ok code or a Nothing array
            ' writes nothing.
            If ws.GetChatMsgCommissioneNonLetti(CommonFunction.GetWsToken(), TokenEsame, Messaggi) = ResponseCode.ok AndAlso Messaggi IsNot Nothing Then
                For Each m As String In Messaggi
                    Scrivi("Commissione", m)
                Next
            End If
            CommonFunction.ChiudiClient(ws)
        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        End Try
        tmrChat.Start()
    End Sub

    Private Sub btnSendMsgChat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSendMsgChat.Click
        Dim Messaggio As String = txtMessage.Text.Trim
        ' Blank or whitespace-only input is never sent.
        If Messaggio.Length = 0 Then Exit Sub
        Try
            Dim ws = Servizio()
            ' Only an ok reply echoes the message and clears the box, so a failed send keeps the
            ' text for another try.
            If ws.SendChatMsgToCommissione(CommonFunction.GetWsToken(), TokenEsame, Messaggio) = ResponseCode.ok Then
                Scrivi("Candidato", Messaggio)
                txtMessage.Clear()
            End If
            CommonFunction.ChiudiClient(ws)
        Catch ex As Exception
            ' Errors are logged only; the user sees no message.
            CommonFunction.LogToFile(ex)
        End Try
    End Sub

End Class

Imports System.ServiceModel
Imports System.Drawing.Printing
Imports System.IO.Compression
Imports System.Drawing.Imaging

Public Class frmEsito
    ''' <summary>
    ''' Question count received by the constructor; it is used only as the total in the result
    ''' message, while the correct count comes from the service.
    ''' </summary>
    Dim _numeroDomande As Integer = 0
    Sub New(NumeroDomande As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _numeroDomande = NumeroDomande

        ' Logo and title are set after InitializeComponent, because the controls exist only once
        ' it has run.
        pboxLogo.Image = CommonFunction.Logo()
        Me.Text = CommonFunction.TitoloForm()

    End Sub
    Private Sub frmEsito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim ws As New ServiceReference.ProveValutativeWSSoapClient(
                "ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
            Dim NumeroDomandeCorrette As Integer
            Dim EsameSuperato As Boolean
            Dim RetCode As Integer
            Try
                ' The service fills NumeroDomandeCorrette and EsameSuperato through output
                ' parameters, and a return code of 0 marks success.
                RetCode = ws.GetPunteggioCandidato(CommonFunction.GetWsToken(), TokenEsame, NumeroDomandeCorrette, EsameSuperato)
            Catch ex As Exception
                ' Any call failure becomes -1, so it takes the same path as a service error code.
                RetCode = -1
            End Try
            ' The client is closed before anything is displayed, whether the call succeeded or
            ' failed.
            ChiudiClient(ws)


            If RetCode = 0 Then

                lblstatus.Text = "Hai risposto correttamente a " + CStr(NumeroDomandeCorrette) +
                                 " su  un totale di " + CStr(_numeroDomande) + " domande "
                lblstatus.Text += "su quelle che hanno un punteggio maggiore di 0." + vbNewLine
                lblstatus.Text += "Non è prevista la valanga di risposte pensate o indovinate e non sarà necessario sostenere una " +
                                 "prova d'esame del codice della strada."
                txtEsito.Text = If(EsameSuperato, "Prova superata", "Prova non superata")
                ' Clears the selection so none of txtEsito's text shows highlighted.
                txtEsito.SelectionStart = 0
                txtEsito.SelectionLength = 0
            Else

                ' For a non-zero code, a second service call fetches its text. For example, a
                ' failed call gives -1 and shows the description of -1.
                MsgBox(Esito(RetCode))
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ControlChars.NewLine & ex.StackTrace)
        End Try
    End Sub

    Private Function Esito(codiceErrore As Integer) As String
        Try
            Dim ws As New ServiceReference.ProveValutativeWSSoapClient(
                "ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
            ' A fresh client is opened here because the one in the Load handler is already closed.
            Dim s = ws.GetDescrizioneErrore(codiceErrore)
            ChiudiClient(ws)
            Return s
        Catch ex As Exception
            ' Without the service's description the error box still shows the code.
            Return "Servizio non raggiungibile (errore " & codiceErrore & ")"
        End Try


    End Function

End Class

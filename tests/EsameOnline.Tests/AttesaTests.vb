Imports System.Windows.Forms

<Collection("Servizio")>
Public Class AttesaTests

    Private ReadOnly fixture As ServizioFixture
    Private ReadOnly dati As String

    Public Sub New(servizio As ServizioFixture)
        fixture = servizio
        dati = servizio.Cartella
        ' The waiting form works on this token; the service's received log is named after it.
        ModMain.TokenEsame = "ESAME-0001"
    End Sub

    ''' <summary>L'ora di inizio della sessione nei dati del servizio.</summary>
    Private Sub Inizio(ora As Date)
        ' Uses the same format the form shows, so the text box can be compared with the same date
        ' formatted again.
        fixture.Imposta("OraInizioMissione", Format(ora, "yyyy-MM-dd HH:mm:ss"))
    End Sub

    <Fact>
    Public Sub AttesaMostraIlTempoMancanteEAllOraDiInizioApreLaProva()
        Dim ora As Date = Now.AddMinutes(10)
        Inizio(ora)
        Dim f As New frmAttesaAvvioProva("Mario Rossi")
        f.Show()
        Assert.Equal(Format(ora, "yyyy-MM-dd HH:mm:ss"), f.txtOraInizioProva.Text)
        ' Showing the waiting form makes the service receive a log file for this token.
        Assert.True(File.Exists(Path.Combine(dati, "ricevuti", "log_ESAME-0001.log")))
        ' With the start 10 minutes ahead and some seconds already gone, the countdown must read 9
        ' minutes and some seconds.
        Assert.True(Attendi(Function() f.txtTempoMancante.Text.StartsWith("9min")))

        ' A start one second in the past makes the waiting form close itself and open the exam
        ' form. The exam form is closed here so it does not linger for later tests.
        Inizio(Now.AddSeconds(-1))
        Assert.True(Attendi(Function() f.IsDisposed))
        Dim prova As Form = Application.OpenForms.OfType(Of frmDomande).Single()
        prova.Close()
    End Sub

    <Fact>
    Public Sub ProgrammaInElencoInEsecuzioneTrovatoQuelliFuoriElencoNo()
        Dim elenco As String = Path.Combine(dati, "software_non_consentiti.txt")
        Dim originale As String = File.ReadAllText(elenco)
        ' /bin/sleep provides a real running process; the list does not yet name it, so the check
        ' finds nothing.
        Dim p As Process = Process.Start("/bin/sleep", "30")
        Dim msg As String = ""
        Try
            ' Clearing the cached list makes VerificaElementiDisturbo read the file again;
            ' otherwise the line added below would not be seen.
            ModMain.dtSWNonConsentiti = Nothing
            Assert.False(VerificaElementiDisturbo(msg))

            ' Each line is process name|label: the process named sleep is matched, and its label
            ' Sleep comes back in msg.
            File.AppendAllText(elenco, "sleep|Sleep" & vbLf)
            ModMain.dtSWNonConsentiti = Nothing
            Assert.True(VerificaElementiDisturbo(msg))
            Assert.Equal("Sleep", msg)
        Finally
            p.Kill()
            File.WriteAllText(elenco, originale)
            ModMain.dtSWNonConsentiti = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub SenzaServizioConnessionePersaRiconnettiTornaAllAttesa()
        Inizio(Now.AddMinutes(10))
        Dim f As New frmAttesaAvvioProva("Mario Rossi")
        Dim persa As frmConnessionePersa = Nothing
        Dim primoTentativoFallito, riconnesso As Boolean
        ' Dentro la finestra modale: riconnette senza servizio, poi con il servizio tornato.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of frmConnessionePersa).FirstOrDefault()
                               If d Is Nothing OrElse Not d.Visible Then Return
                               t.Stop()
                               persa = d
                               d.btnRiConnetti.PerformClick()
                               ' The first try, with the service off, must show the failure text.
                               primoTentativoFallito = d.txtRiconnessioneKO.Visible
                               fixture.Acceso(True)
                               d.btnRiConnetti.PerformClick()
                               riconnesso = d.DialogResult = DialogResult.OK
                               ' If the second try did not succeed, Abort closes the dialog, so
                               ' the test fails instead of hanging.
                               If Not riconnesso Then d.DialogResult = DialogResult.Abort
                           End Sub
        Try
            fixture.Acceso(False)
            t.Start()
            f.Show()
            Assert.True(Attendi(Function() persa IsNot Nothing AndAlso Not persa.Visible))
            Assert.True(primoTentativoFallito)
            Assert.True(riconnesso)
            ' Clearing the countdown makes the next check see a value written after the
            ' reconnection.
            f.txtTempoMancante.Clear()
            Assert.True(Attendi(Function() f.txtTempoMancante.Text.StartsWith("9min")))
        Finally
            ' The tick turns the service back on, so it is still off only when the dialog never
            ' appeared.
            If persa Is Nothing Then fixture.Acceso(True)
            t.Dispose()
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProgrammaVietatoAbbandonaChiudeLaSalaSenzaAprireLaProva()
        ' The start time is already past, so only the forbidden program can stop the exam from
        ' opening.
        Inizio(Now.AddSeconds(-1))
        Dim elenco As String = Path.Combine(dati, "software_non_consentiti.txt")
        Dim originale As String = File.ReadAllText(elenco)
        Dim p As Process = Process.Start("/bin/sleep", "60")
        ' Dentro la finestra modale: sceglie Abbandona.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of frmMsgDialog).FirstOrDefault(Function(x) x.Visible)
                               ' OK on this message is the Abandon choice.
                               If d IsNot Nothing Then d.btnOk.PerformClick()
                           End Sub
        Dim f As frmAttesaAvvioProva = Nothing
        Try
            File.AppendAllText(elenco, "sleep|Sleep" & vbLf)
            ModMain.dtSWNonConsentiti = Nothing
            f = New frmAttesaAvvioProva("Mario Rossi")
            t.Start()
            f.Show()
            Assert.True(Attendi(Function() f.IsDisposed))
            ' For 3 seconds, no exam form may open after the waiting form has closed.
            Assert.False(Attendi(Function() Application.OpenForms.OfType(Of frmDomande).Any(), 3))
        Finally
            t.Dispose()
            p.Kill()
            File.WriteAllText(elenco, originale)
            ModMain.dtSWNonConsentiti = Nothing
            ' Closes any exam form anyway, so a failure leaves nothing open for the next test.
            For Each prova In Application.OpenForms.OfType(Of frmDomande).ToList()
                prova.Close()
            Next
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
        End Try
    End Sub

End Class

Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>La prova (frmDomande) e il suo esito (frmEsito), con il servizio sostitutivo.</summary>
<Collection("Servizio")>
Public Class EsameTests
    Implements IDisposable

    Private ReadOnly servizio As ServizioFixture
    ''' <summary>
    ''' Captures the context that is current when the test instance is built, so Dispose can put it
    ''' back after ApriProva has installed a Windows Forms context on this thread.
    ''' </summary>
    Private ReadOnly contesto As SynchronizationContext = SynchronizationContext.Current

    ''' <summary>
    ''' Runs before every test, because xUnit builds a new instance for each one, while the fixture
    ''' and its folder are shared by the whole "Servizio" collection.
    ''' </summary>
    Public Sub New(fixture As ServizioFixture)
        servizio = fixture
        ' Removes risposte.txt from the shared copy of the service data, so each test starts
        ' without answers left by earlier tests; the reopen check below expects unanswered
        ' questions to still be white.
        File.Delete(Path.Combine(servizio.Cartella, "risposte.txt"))
        ' Terminati is static state on the service side, so it is cleared here or it would carry
        ' over between tests.
        ProveValutativeWS.ProveValutativeWS.Terminati.Clear()
        ModMain.TokenEsame = "ESAME-0002"
        _AudioPath = Path.Combine(servizio.Cartella, "AudioApp")
        _AudioTestiPath = Path.Combine(servizio.Cartella, "AudioTesti")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SynchronizationContext.SetSynchronizationContext(contesto)
    End Sub

    ''' <summary>La prova aperta come la apre la sala d'attesa, con la prima domanda caricata.</summary>
    Friend Shared Function ApriProva() As frmDomande
        ' The BackgroundWorker posts its completion to the current SynchronizationContext; with
        ' this context, bgwGetDomanda's completion runs on the test thread during the DoEvents
        ' calls in Attendi.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim f As New frmDomande
        f.Show()
        Attendi(f)
        Return f
    End Function

    ''' <summary>Fa girare l'interfaccia finché la domanda chiesta è caricata.</summary>
    Friend Shared Sub Attendi(f As frmDomande)
        ' Waits at most 30 seconds; a timeout returns without error, so the assertions that follow
        ' are what fail.
        Dim limite As Date = Now.AddSeconds(30)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop Until (Not f.bgwGetDomanda.IsBusy AndAlso f.grpButtons.Enabled) OrElse Now > limite
    End Sub

    Private Shared Function Chiama(f As frmDomande, metodo As String) As Object
        ' Calls a private parameterless instance method; the result is boxed (an Integer for
        ' ContaDomandeNonRisposte) or Nothing for a Sub.
        Return GetType(frmDomande).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
    End Function

    Private Shared Function Numero(f As frmDomande, n As Integer) As Button
        ' Single throws if no button, or more than one button, has that number as its text, so
        ' this also checks that the number is unique.
        Return f.pnlNumDomande.Controls.OfType(Of Button)().Single(Function(b) b.Text = CStr(n))
    End Function

    ''' <summary>
    ''' Selects an answer, saves it with the given button, then waits until the next question has
    ''' loaded.
    ''' </summary>
    Private Shared Sub Rispondi(f As frmDomande, risposta As Button, salva As Button)
        risposta.PerformClick()
        salva.PerformClick()
        Attendi(f)
    End Sub

    <Fact>
    Public Sub RisposteCerteEDaRivedereTornanoConStatoEColori()
        Using f = ApriProva()
            Assert.Equal("Segnaletica", f.txtMateria.Text)
            Rispondi(f, f.btnRisp2, f.btnRispCerta)
            Rispondi(f, f.btnRisp3, f.btnRispDaRivedere)
            ' Two saves move from question 1 to question 3. Certa shows as green, da rivedere as
            ' yellow, and the still-unanswered question as white.
            Assert.Equal("Domanda 3", f.lblNumDom.Text)
            Assert.Equal({Color.Green, Color.Yellow, Color.White}, {Numero(f, 1).BackColor, Numero(f, 2).BackColor, Numero(f, 3).BackColor})
            f.btnDomPrec.PerformClick()
            Attendi(f)
            ' Going back to question 2 highlights the chosen answer in the colour of its save
            ' state.
            Assert.Equal(Color.Yellow, f.btnRisp3.BackColor)
            Numero(f, 1).PerformClick()
            Attendi(f)
            Assert.Equal(Color.Green, f.btnRisp2.BackColor)
            ' 12 questions in the data, minus the 2 answered, leaves 10.
            Assert.Equal(10, Chiama(f, "ContaDomandeNonRisposte"))
        End Using
        ' Riaperta, la prova rilegge gli stati dal servizio.
        Using f = ApriProva()
            Assert.Equal({Color.Green, Color.Yellow, Color.White}, {Numero(f, 1).BackColor, Numero(f, 2).BackColor, Numero(f, 3).BackColor})
        End Using
    End Sub

    <Fact>
    Public Sub UnaDomandaNonCaricataLasciaLaDomandaMostrataEDiceLErrore()
        ' Both files live in the shared folder, so their original lines are kept here and written
        ' back in the Finally block.
        Dim impostazioni As String = Path.Combine(servizio.Cartella, "impostazioni.txt")
        Dim domande As String = Path.Combine(servizio.Cartella, "domande.txt")
        Dim originaliImpostazioni As String() = File.ReadAllLines(impostazioni)
        Dim originaliDomande As String() = File.ReadAllLines(domande)
        Dim messaggi As Integer = 0
        ' The timer ticks on this thread during Attendi's DoEvents. Each tick closes one visible
        ' form whose type is named MessageBoxForm and counts it, so a modal message cannot block
        ' the test.
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm")
                               If m Is Nothing Then Return
                               messaggi += 1
                               m.Close()
                           End Sub
        ' Senza la lettura dei testi, la domanda viene da GetDomanda e GetRisposta soltanto.
        servizio.Imposta("SPEECH_ATTIVO", "False")
        Try
            t.Start()
            Using f = ApriProva()
                ' La domanda 2 non c'è più: GetDomanda la rifiuta, GetRisposta no.
                File.WriteAllLines(domande, originaliDomande.Where(Function(r) Not r.StartsWith("2|")))
                ' The request for question 2 now fails, which should show a message and keep
                ' question 1 on screen.
                f.btnDomSucc.PerformClick()
                Attendi(f)
                ' Restores question 2 at once, so the second message comes only from the stopped
                ' service.
                File.WriteAllLines(domande, originaliDomande)
                ' Il servizio non risponde.
                servizio.Acceso(False)
                Try
                    f.btnDomSucc.PerformClick()
                    Attendi(f)
                Finally
                    ' Restarts the service even if the wait throws, because the later tests in the
                    ' collection need it.
                    servizio.Acceso(True)
                End Try
                ' La risposta va alla domanda 1, quella ancora mostrata.
                Rispondi(f, f.btnRisp2, f.btnRispCerta)
                ' Only question 1 turns green, and question 2 stays white.
                Assert.Equal({Color.Green, Color.White}, {Numero(f, 1).BackColor, Numero(f, 2).BackColor})
                ' Two messages are expected: one for the missing question and one for the
                ' unreachable service.
                Assert.Equal(2, messaggi)
            End Using
        Finally
            t.Dispose()
            ' Undoes the SPEECH_ATTIVO line written by Imposta.
            File.WriteAllLines(impostazioni, originaliImpostazioni)
            File.WriteAllLines(domande, originaliDomande)
        End Try
    End Sub

    <Fact>
    Public Sub TerminaProvaMostraIlPunteggioDelleRisposteSalvate()
        Using f = ApriProva()
            Rispondi(f, f.btnRisp2, f.btnRispCerta)       ' giusta
            Rispondi(f, f.btnRisp2, f.btnRispDaRivedere)  ' giusta, da rivedere
            Rispondi(f, f.btnRisp1, f.btnRispCerta)       ' sbagliata
            ' Calls the private TerminaProva directly through reflection.
            Chiama(f, "TerminaProva")
        End Using
        ' TerminaProva is expected to leave exactly one frmEsito open, and Single fails if there
        ' is none or more than one.
        Dim esito As frmEsito = Application.OpenForms.OfType(Of frmEsito)().Single()
        ' Questions 1 and 2 are correct and question 3 is wrong, so the count is 2 of 12. The
        ' double space matches the label text as it is built.
        Assert.StartsWith("Hai risposto correttamente a 2 su  un totale di 12 domande", esito.lblstatus.Text)
        Assert.Equal("Prova non superata", esito.txtEsito.Text)
        ' Closed here so that a later Single over the open forms does not find this one.
        esito.Close()
    End Sub

    <Fact>
    Public Sub OgniDomandaHaIlSuoPulsanteNellaGriglia()
        Dim domande As String = Path.Combine(servizio.Cartella, "domande.txt")
        Dim originali As String() = File.ReadAllLines(domande)
        Using f = ApriProva()
            Try
                ' For each n from 1 to 60, domande.txt is rewritten with n lines of the form
                ' "i|m|d|a|b|c|d|1". The grid must then hold exactly the buttons 1..n, each at its
                ' own location (for example, 60 distinct locations when n = 60).
                For n As Integer = 1 To 60
                    File.WriteAllLines(domande, Enumerable.Range(1, n).Select(Function(i) i & "|m|d|a|b|c|d|1"))
                    ' The panel is emptied first, so buttons from the previous n do not stay
                    ' behind and skew the counts.
                    f.pnlNumDomande.Controls.Clear()
                    Chiama(f, "CreaPulsantiDomande")
                    Dim pulsanti = f.pnlNumDomande.Controls.OfType(Of Button)().ToList()
                    Assert.Equal(Enumerable.Range(1, n), pulsanti.Select(Function(b) CInt(b.Text)).OrderBy(Function(i) i))
                    Assert.Equal(n, pulsanti.Select(Function(b) b.Location).Distinct().Count())
                Next
            Finally
                File.WriteAllLines(domande, originali)
            End Try
        End Using
    End Sub

End Class

Option Compare Text

Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Reflection

Imports System.Drawing.Imaging
Imports System.Security.Cryptography

Imports iTextSharp.text.pdf.qrcode


Partial Public Class CommonFunction

#Region "DESCRIZIONI"

    Public Shared Function DescrizioneCredenziali() As String
        Return "Certificato per la verifica delle credenziali per le prove valutative"
    End Function

    Public Shared Function MessaggioTestAudio() As String
        Return "Il Test Audio è utilizzato per testare il corretto funzionamento " & vbNewLine &
               "del cuffione e del microfono prima dell'inizio della prova." & vbNewLine &
               "Selezionare ""Prova Cuffione"" di seguito e indossare la cuffia" & vbNewLine &
               "quindi pronunciate le parole che sentite ripetutamente dalle cuffie." &
               vbNewLine &
               vbNewLine &
               "Scollegare le cuffie per controllare il corretto funzionamento della scheda audio." & vbNewLine &
               "Selezionare ""Prova Altoparlanti"" di seguito e collegare le cuffie al PC. " & vbNewLine &
               "Il PC inizierà a riprodurre nelle cuffie e sullo schermo un brano, " & vbNewLine &
               "assicurarsi che il volume sia quanto più simile possibile in entrambi i lati."
    End Function
    Public Shared Function MessaggioTestAudioBottom() As String
        Return "Alternativamente se non sentite alternativamente la richiesta da parte della voce (femminile) di pronunciare le parole SX e DX deve verificare il corretto funzionamento della scheda audio e delle cuffie. "
    End Function

    Public Shared Function MessaggioTestConnessioneNonRilevato() As String
        Return "Verifica della velocità della rete non completata. Premere ""Prova connessione"" per permettere al server di verificare la configurazione della rete"
    End Function
    Public Shared Function MessaggioPreTestConnessione() As String
        Return "Queue missing, wait until the server is ready for TEST traffic"
    End Function
    ''' <summary>
    ''' Esito only selects one of two fixed texts. Both quote the same minimum and recommended
    ''' upload speeds, so a change to those figures must be made in both branches.
    ''' </summary>
    Public Shared Function MessaggioTestConnessione(Esito As Boolean) As String
        Dim messaggio As String = ""
        If Esito Then
            messaggio = "Configurazione della Rete correttamente verificata. Velocità di upload adatta (MIN 5Mb, CONSIGLIATO 20Mb)."
        Else
            messaggio = "Configurazione della rete con problematiche (MIN 5Mb, CONSIGLIATO 20Mb)."
        End If
        Return messaggio
    End Function

    Public Shared Function MessaggioPreAccettazione() As String
        Return "Invio delle credenziali al Server per ottenere i dettagli degli esami in programma " &
        "del candidato."
    End Function

    Public Shared Function MessaggioCredenzialiErrate() As String
        Return "Autenticazione fallita." &
               vbNewLine &
               "Assicurarsi che non ci siano spazi bianchi prima o dopo né le stringhe non siano state modificate."
    End Function

    Public Shared Function MessaggioPrenotazionePerSessioneDifferente(Sessione As String) As String
        Return "Autenticazione Ok." &
               vbNewLine &
               "La prenotazione è prevista nella sessione " & Sessione &
               "." & vbNewLine & "Ripetere l'accesso nella sessione prevista."
    End Function

    ''' <summary>
    ''' Under Option Compare Text the = test ignores case, so "sbpatenti" also selects the
    ''' driving-exam text. Any other value, including an empty string, gets the generic text.
    ''' </summary>
    Public Shared Function MessaggioAttesaAvvioProvaHTML(TipoEsame As String) As String
        Dim messaggio As String = ""

        If (TipoEsame = "SBPATENTI") Then
            messaggio = "<html><body><h2>Attesa avvio prova</h2><p>La prova d'esame inizierà a breve. Attendere senza chiudere il Client.</p></body></html>"
        Else
            messaggio = "<html><body><h2>Attesa avvio prova</h2><p>Attendere l'avvio della prova valutativa da parte del Server.</p></body></html>"
        End If

        Return messaggio
    End Function

    ''' <summary>
    ''' TipoEsame follows the same case-insensitive "SBPATENTI" rule as
    ''' MessaggioAttesaAvvioProvaHTML, so the waiting and imminent-start screens stay consistent for
    ''' one exam type.
    ''' </summary>
    Public Shared Function MessaggioAvvioProvaImminenteHTML(TipoEsame As String) As String
        Dim messaggio As String = ""
        If (TipoEsame = "SBPATENTI") Then
            messaggio = "<html><body><h2>Avvio prova imminente</h2><p>Indossare il cuffione e prepararsi all'inizio della prova d'esame.</p></body></html>"
        Else
            messaggio = "<html><body><h2>Avvio prova imminente</h2><p>La prova valutativa sta per iniziare.</p></body></html>"
        End If
        Return messaggio

    End Function

#End Region

#Region "DESCRIZIONI PROBLEMATICHE"

    ''' <summary>
    ''' The three Problematiche builders share one header and put msgProblematica, unchanged,
    ''' between blank lines. Only the closing advice differs, so the header text must be edited in
    ''' all three.
    ''' </summary>
    Public Shared Function MessaggioProblematicheRiscontrate(msgProblematica As String) As String
        Return "Problematiche individuate" & vbNewLine & vbNewLine & msgProblematica & vbNewLine & vbNewLine & "E' necessario risolvere le problematiche per permettere al Server di autorizzare lo svolgimento della prova d'esame."
    End Function

    Public Shared Function MessaggioProblematicheRiscontratePreAccettazione(msgProblematica As String) As String
        Return "Problematiche individuate" & vbNewLine & vbNewLine & msgProblematica & vbNewLine & vbNewLine & "E' necessario risolvere le problematiche per permettere al Server di autorizzare lo svolgimento della prova d'esame." & vbNewLine & vbNewLine & "É consigliato richiudere e rilanciare il Client LINEAR"
    End Function
    Public Shared Function MessaggioProblematicheRiscontrateTestConnessione(msgProblematica As String) As String
        Return "Problematiche individuate" & vbNewLine & vbNewLine & msgProblematica & vbNewLine & vbNewLine & "Una volta risolte correttamente le problematiche è necessario riprovare la prova di connessione"
    End Function

    Public Shared Function MessaggioRiavvioClientAbilitato() As String
        Return "É consigliato richiudere e rilanciare il Client LINEAR"
    End Function

    Public Shared Function MessaggioConnessionePersa() As String
        Return "La connessione con il Server è stata Persa." & vbNewLine &
               "Riprovare l'accesso con delle credenziali valide appena la rete è di nuovo funzionante." & vbNewLine &
               "E' possibile che le informazioni della sessione d'esame non vengano salvate."
    End Function

#End Region


#Region "COMMON"


    ''' <summary>
    ''' Returns a 200x200 bitmap drawn one pixel per matrix cell, or Nothing when encoding or
    ''' drawing throws. Callers must therefore check for Nothing before showing the image.
    ''' </summary>
    Public Shared Function GetQRCodeCredenziali(ByVal testo As String) As Bitmap
        Dim dimensione As Integer = 200

        Dim bmp As New Bitmap(dimensione, dimensione)

        Try
            Dim writer As New QRCodeWriter()
            ' Both loops below use matrix.Length as the bound, which assumes the encoded matrix is
            ' square. Rows are read as matrix(y) and columns as matrix(y)(x).
            Dim matrix As SByte()() = writer.Encode(testo, dimensione, dimensione).GetArray()

            Dim gf As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
            gf.Clear(Drawing.Color.White)

            ' Every cell is painted explicitly. Cells beyond the matrix size but inside the
            ' 200-pixel bitmap keep the white from Clear.
            For x As Integer = 0 To matrix.Length - 1
                For y As Integer = 0 To matrix.Length - 1
                    ' if the matrix has entry 0, then draw a black pixel
                    If matrix(y)(x) = 0 Then
                        gf.FillRectangle(Brushes.Black, x, y, 1, 1)
                        ' if the matrix has entry 1, draw a white pixel
                    Else
                        gf.FillRectangle(Brushes.White, x, y, 1, 1)
                    End If
                Next y
            Next x
            gf.Dispose()

        Catch ex As Exception
            ' Dropping the partly drawn bitmap means callers never receive a half-rendered code.
            bmp = Nothing
        End Try

        Return bmp
    End Function

    ''' <summary>
    ''' Returns True only when the 16th character equals the check letter computed from the first
    ''' 15. Any exception gives False.
    ''' </summary>
    Public Shared Function ControllaCodiceFiscale(ByVal CodiceFiscale As String) As Boolean
        Dim ControlloCF As Boolean = False

        Try
            Dim ch As String
            Dim somma As Integer
            Dim i As Integer

            ' The input is upper-cased and forced to exactly 16 characters. Shorter input is
            ' padded with spaces and longer input is cut, so Mid never reads past the end.
            CodiceFiscale = Left(UCase(CodiceFiscale) & Space(16), 16)

            ' CONTROLLO: Sommo i valori pari ai valori delle lettere e alle cifre
            i = 2
            ' Even positions 2, 4 through 14, seven characters in all, add their 1-based place in
            ' the alphabet or digit string. For example, "C" adds InStr = 3. A character outside
            ' both ranges adds nothing.
            Do While i <= 14
                ch = Mid(CodiceFiscale, i, 1)
                Select Case ch
                    Case "A" To "Z"
                        somma = somma + InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", ch)
                    Case "0" To "9"
                        somma = somma + InStr("0123456789", ch)
                End Select
                i = i + 2
            Loop

            ' CONTROLLO: Aggiungo i valori delle lettere e delle cifre
            i = 1
            ' Odd positions 1 through 15, eight characters in all, add their 1-based position in
            ' the two lookup strings. InStr returns 0 for a character that is not found, so such a
            ' character adds nothing.
            Do While i <= 15
                ch = Mid(CodiceFiscale, i, 1)
                Select Case ch
                    Case "A" To "Z"
                        somma = somma + InStr("BAKPLCQDREVOSFTGUHMINJWZYX", ch)
                    Case "0" To "9"
                        somma = somma + InStr("10   2 3 4   5 6 7 8 9    ", ch)
                End Select
                i = i + 2
            Loop

            ' CONTROLLO: Calcolo il carattere di controllo da confrontare con la sedicesima posizione
            somma = (somma - 15) Mod 26 + 1 + 64
            ' The subtraction of 15 above removes the extra 1 that InStr gives each of the 15
            ' matched characters. Adding 1 + 64 then maps a remainder of 0 to Chr(65) "A". For
            ' example, somma 40 gives (25 Mod 26) + 65 = 90, which is "Z".
            Dim ch1 As String
            ch1 = Chr(somma)
            ch = Mid(CodiceFiscale, 16, 1)
            If ch1 = ch Then
                ControlloCF = True
            Else
                ControlloCF = False
            End If
        Catch ex As Exception
            ControlloCF = False
        End Try
        Return ControlloCF
    End Function

    ''' <summary>
    ''' An empty username skips the call entirely. A Nothing username throws, and the exception is
    ''' only logged.
    ''' </summary>
    Public Shared Sub SendLogClient(username As String)
        Try

            If username.Length > 0 Then
                Dim clientWSPV = New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))

                ' ServicePointManager.ServerCertificateValidationCallback is process-wide, so
                ' setting it here affects every later HTTPS call, not just this client.
                If CommonFunction.GetWsAddress(0).StartsWith("https") Then
                    System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf CertificateHandler)
                End If

                ' TimeSpan(0, 1, 30) allows 90 seconds for the log upload.
                clientWSPV.InnerChannel.OperationTimeout = New TimeSpan(0, 1, 30)
                clientWSPV.SendLogClientCandidato(username, CommonFunction.GetLogFile(False))
                ChiudiClient(clientWSPV)
            End If

        Catch en As Exception
            CommonFunction.LogToFile(en)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps one file per day, named by today's date, in the application folder. Any existing file
    ''' is replaced, so only the latest credentials survive.
    ''' </summary>
    Public Shared Sub SalvaDatiAccettazione(username As String, password As String, token As String)
        Try

            Dim namefile = System.IO.Path.Combine(Application.StartupPath, Format(Now(), "yyyy-MM-dd") + ".am3a")

            If File.Exists(namefile) Then
                File.Delete(namefile)
            End If

            ' The three values are joined with "|" and LeggiDatiAccettazione splits on it. A "|"
            ' inside any value would therefore shift the fields read back.
            Dim enc As String = Encrypt(username + "|" + password + "|" + token)

            My.Computer.FileSystem.WriteAllText(namefile,
            enc,
            False)

        Catch en As Exception
            CommonFunction.LogToFile(en)
        End Try
    End Sub

    ''' <summary>
    ''' The outputs are cleared first, so every early exit, such as no file, an expired file or a
    ''' decrypt failure, returns empty strings. An exception while indexing the split fields can
    ''' still leave earlier fields filled.
    ''' </summary>
    Public Shared Sub LeggiDatiAccettazione(ByRef username As String, ByRef password As String, ByRef token As String)
        Try
            username = ""
            password = ""
            token = ""

            ' The name depends on today's date, so after midnight the previous day's file is no
            ' longer found.
            Dim namefile = System.IO.Path.Combine(Application.StartupPath, Format(Now(), "yyyy-MM-dd") + ".am3a")

            If File.Exists(namefile) Then
                Dim last As DateTime = File.GetLastWriteTime(namefile)

                Dim diff = Now().Subtract(last)

                ' 60 * 2.5 = 150 minutes. A file last written more than 150 minutes ago is deleted
                ' and nothing is returned.
                If diff.TotalMinutes > (60 * 2.5) Then
                    File.Delete(namefile)
                Else
                    Dim decriptedString = Decrypt(My.Computer.FileSystem.ReadAllText(namefile))
                    Dim datiSplitted = decriptedString.Split("|"c)
                    username = datiSplitted(0)
                    password = datiSplitted(1)
                    token = datiSplitted(2)

                    ' Re-checks the stored credentials with the server. That call also sets the
                    ' ModMain token and encrypted credentials as a side effect.
                    Dim res As Integer = CommonFunction.CheckAccettazione(username, password, token)

                    ' Only results -14 and -7 discard the saved data. Other codes, including -1
                    ' from a failed call, keep the values and the file.
                    If res = -14 Or res = -7 Then
                        username = ""
                        password = ""
                        token = ""
                        File.Delete(namefile)
                    End If
                End If
            End If

        Catch en As Exception
            CommonFunction.LogToFile(en)
        End Try
    End Sub

    ''' <summary>
    ''' Removes only today's file. Files left from earlier dates are not touched.
    ''' </summary>
    Public Shared Sub EliminaDatiAccettazione()
        Try

            Dim namefile = System.IO.Path.Combine(Application.StartupPath, Format(Now(), "yyyy-MM-dd") + ".am3a")

            If File.Exists(namefile) Then
                File.Delete(namefile)
            End If

        Catch en As Exception
            CommonFunction.LogToFile(en)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the server's verification code, or -1 when creating the client or making the call
    ''' throws. The msg output from the service is discarded.
    ''' </summary>
    Public Shared Function CheckAccettazione(username As String, password As String, token As String) As Integer
        Dim verificaAcc As Integer

        Try
            Dim clientWSPV As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))

            If CommonFunction.GetWsAddress(0).StartsWith("https") Then
                System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf CertificateHandler)
            End If

            clientWSPV.InnerChannel.OperationTimeout = New TimeSpan(0, 3, 0) 'Impostato a 3 minuti il tempo massimo di attesa della risposta

            Dim msg As String = ""

            ' These shared ModMain values are set before the call, so they hold the new
            ' credentials even when verification fails or throws.
            ModMain.TokenEsame = token
            ModMain.encUsername = Encrypt(username)
            ModMain.encPassword = Encrypt(password)

            verificaAcc = clientWSPV.VerificaCredenziali(GetWsToken(), ModMain.encUsername, ModMain.encPassword, ModMain.TokenEsame, msg)
            ChiudiClient(clientWSPV)
        Catch
            verificaAcc = -1
        End Try

        Return verificaAcc
    End Function

#End Region

#Region "TEST HW"

#Region "MICROFONO"

    Partial Public Class Mic

        ''' <summary>
        ''' Mic only exposes state as public fields and events. The In and Out members mirror each
        ''' other for the input and output devices.
        ''' </summary>
        Public AudioAPI As SimplifiedAudioAPI

        Public IN_Muted As Boolean
        Public OUT_Muted As Boolean

        Public IN_MasterPeakValue As Integer
        Public INvScalarValue As Integer
        Public OUTvScalarValue As Integer

        Public IN_DeviceState As CoreAudioApi.EDeviceState

        Private TimerMonitor As System.Windows.Forms.Timer

        Public Event InVolumeScalarChanged As InVolumeScalarChangedEventHandler

        Public Event OutVolumeScalarChanged As OutVolumeScalarChangedEventHandler

        Public Event InMuteValueChanged As InMuteValueChangedEventHandler

        Public Event OutMuteValueChanged As OutMuteValueChangedEventHandler

        Public Event InMasterPeakValueChanged As InMasterPeakValueChangedEventHandler

    End Class

#End Region


#End Region

End Class

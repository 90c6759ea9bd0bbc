Imports System.Reflection

' RunUpdater del form Updater, sulla cartella dell'updater (quella di questo test): updater.ini lì
' indica la sorgente, una cartella o un server FTP su 127.0.0.1 (python3-pyftpdlib di Debian).
' Le righe "\" della sorgente cartella vogliono MONO_IOMAP=all sotto Mono (test.sh lo imposta).
Public Class AggiornamentoTests

    ''' <summary>
    ''' Locale is the folder that holds the Updater assembly. The updater works on this folder, and
    ''' the files written here stay there between tests.
    ''' </summary>
    Private Shared ReadOnly Locale As String = Path.GetDirectoryName(GetType(Global.Updater.Updater).Assembly.Location)

    ''' <summary>
    ''' Sets the private Applicazione field, which selects the [app] section of updater.ini. It then
    ''' runs RunUpdater synchronously on the test thread rather than through the worker.
    ''' </summary>
    Private Shared Sub Aggiorna(app As String)
        Dim u As New Global.Updater.Updater
        Dim t As Type = GetType(Global.Updater.Updater), nascosto As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        t.GetField("Applicazione", nascosto).SetValue(u, app)
        ' With WorkerReportsProgress off, a ReportProgress call would throw
        ' InvalidOperationException, so it is turned on before RunUpdater runs.
        CType(t.GetProperty("BackgroundWorker1", nascosto).GetValue(u), ComponentModel.BackgroundWorker).WorkerReportsProgress = True
        t.GetMethod("RunUpdater", nascosto).Invoke(u, Nothing)
        u.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a fresh temporary source folder. Even positions of nomiETesti are file names and odd
    ''' ones their contents, so an odd count throws. For example, ("a.txt", "x") gives a.txt
    ''' containing "x".
    ''' </summary>
    Private Shared Function Sorgente(ini As String, ParamArray nomiETesti As String()) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "sorgente-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For i As Integer = 0 To nomiETesti.Length - 1 Step 2
            File.WriteAllText(Path.Combine(dir, nomiETesti(i)), nomiETesti(i + 1))
        Next
        ' The ini is written last, with every "@" replaced by the folder path, so an "updater.ini"
        ' pair would be overwritten.
        File.WriteAllText(Path.Combine(dir, "updater.ini"), ini.Replace("@", dir))
        Return dir
    End Function

    <Fact>
    Public Sub DaCartellaCopiaIlFileCambiatoENonQuelloInvariato()
        ' Una riga "server=" nella sezione vale per i file che la seguono.
        Dim altro As String = Sorgente("", "altro.txt", "dal secondo server")
        ' The local ini points at src. The source ini lists cambiato.txt and invariato.txt from
        ' src, then switches the server to the folder altro for altro.txt. In updater.last, each
        ' listed file has "x" after the bar.
        Dim src As String = Sorgente("[Updater]" & vbLf & "server=@" & vbLf & "[Cliente.exe]" & vbLf & "cambiato.txt" & vbLf & "invariato.txt" & vbLf & "server=" & altro & vbLf & "altro.txt" & vbLf,
                                     "cambiato.txt", "nuovo", "invariato.txt", "sorgente", "updater.last", "cambiato.txt|x" & vbLf & "invariato.txt|x")
        File.WriteAllText(Path.Combine(Locale, "cambiato.txt"), "vecchio")
        File.Delete(Path.Combine(Locale, "altro.txt"))
        ' Local setup: cambiato.txt differs from the source, altro.txt is missing, and
        ' invariato.txt differs only in content.
        File.WriteAllText(Path.Combine(Locale, "invariato.txt"), "locale")
        ' Stessa ora di modifica (e nessuna versione): per la regola della cartella il file non è cambiato.
        File.SetLastWriteTime(Path.Combine(src, "invariato.txt"), #1/2/2024 10:00:00 AM#)
        File.SetLastWriteTime(Path.Combine(Locale, "invariato.txt"), #1/2/2024 10:00:00 AM#)
        File.WriteAllText(Path.Combine(Locale, "updater.ini"), "[Updater]" & vbLf & "server=" & src & vbLf)

        Aggiorna("Cliente.exe")

        Assert.Equal("nuovo", File.ReadAllText(Path.Combine(Locale, "cambiato.txt")))
        Assert.Equal("locale", File.ReadAllText(Path.Combine(Locale, "invariato.txt")))
        Assert.Equal("dal secondo server", File.ReadAllText(Path.Combine(Locale, "altro.txt")))
        ' The local updater.ini must end up identical to the source's.
        Assert.Equal(File.ReadAllText(Path.Combine(src, "updater.ini")), File.ReadAllText(Path.Combine(Locale, "updater.ini")))
    End Sub

    <Fact>
    Public Sub SenzaUpdaterLastNellaSorgenteNonCopiaNulla()
        Dim src As String = Sorgente("[Updater]" & vbLf & "server=@" & vbLf & "[Cliente.exe]" & vbLf & "senzalast.txt" & vbLf, "senzalast.txt", "nuovo")
        File.WriteAllText(Path.Combine(Locale, "senzalast.txt"), "vecchio")
        File.WriteAllText(Path.Combine(Locale, "updater.ini"), "[Updater]" & vbLf & "server=" & src & vbLf)

        Aggiorna("Cliente.exe")

        ' Without updater.last in the source, the old local file stays.
        Assert.Equal("vecchio", File.ReadAllText(Path.Combine(Locale, "senzalast.txt")))
    End Sub

    <Fact>
    Public Sub DaFtpConCredenzialiCifrateDecideLMd5DiUpdaterLast()
        ' Utente e password come li scrive "updater.exe encryptstring"; la password contiene "=".
        Crypto.EncryptString("esame") : Dim utente As String = Crypto.Content
        Crypto.EncryptString("Pw=segreta!") : Dim password As String = Crypto.Content
        Dim porta As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' Binding to port 0 lets the system pick a free port, which is read and then released for
        ' the FTP server.
        l.Start() : porta = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        Dim credenziali As String = "[Updater]" & vbLf & "server=ftp://127.0.0.1:" & porta & vbLf & "username=" & utente & vbLf & "password=" & password & vbLf
        ' updater.last holds the MD5 of each server file. "nuovo" differs from the local
        ' "vecchio", while "uguale" matches the local content.
        Dim src As String = Sorgente(credenziali & "[Cliente.exe]" & vbLf & "ftpcambiato.txt" & vbLf & "ftpinvariato.txt" & vbLf,
                                     "ftpcambiato.txt", "nuovo", "ftpinvariato.txt", "uguale",
                                     "updater.last", "ftpcambiato.txt|" & Crypto.ComputeHash(Text.Encoding.UTF8.GetBytes("nuovo"), Crypto.HashMethod.MD5) & vbLf &
                                                     "ftpinvariato.txt|" & Crypto.ComputeHash(Text.Encoding.UTF8.GetBytes("uguale"), Crypto.HashMethod.MD5))
        ' I file del server sono più vecchi di quelli locali: solo l'MD5 di updater.last può far copiare.
        For Each f As String In {"ftpcambiato.txt", "ftpinvariato.txt"}
            ' Server copies are one hour old and local copies one minute old.
            File.SetLastWriteTime(Path.Combine(src, f), Now.AddHours(-1))
            File.WriteAllText(Path.Combine(Locale, f), If(f = "ftpcambiato.txt", "vecchio", "uguale"))
            File.SetLastWriteTime(Path.Combine(Locale, f), Now.AddMinutes(-1))
        Next
        ' Kept to show that ftpinvariato.txt is never rewritten, not even with the same content.
        Dim invariatoOra As Date = File.GetLastWriteTime(Path.Combine(Locale, "ftpinvariato.txt"))
        File.WriteAllText(Path.Combine(Locale, "updater.ini"), credenziali)

        ' Serves src over FTP with the same user and password that are encrypted in the ini.
        Using ftp As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & porta & " -d """ & src & """ -u esame -P ""Pw=segreta!""") With {.UseShellExecute = False, .RedirectStandardError = True})
            Try
                ' Tries to connect up to 50 times, 100 ms apart (about 5 seconds), until the
                ' server accepts. The update runs even if it never does.
                For i As Integer = 1 To 50
                    Try
                        Using c As New Net.Sockets.TcpClient("127.0.0.1", porta)
                        End Using
                        Exit For
                    Catch ex As Net.Sockets.SocketException
                        Threading.Thread.Sleep(100)
                    End Try
                Next
                Aggiorna("Cliente.exe")
            Finally
                ftp.Kill()
            End Try
        End Using

        Assert.Equal("nuovo", File.ReadAllText(Path.Combine(Locale, "ftpcambiato.txt")))
        Assert.Equal(invariatoOra, File.GetLastWriteTime(Path.Combine(Locale, "ftpinvariato.txt")))
    End Sub

    <Fact>
    Public Sub DaFtpUnoScaricamentoInterrottoLasciaIlFileLocaleIntatto()
        ' Un server FTP minimo: updater.ini e updater.last arrivano interi, lo scaricamento di interrotto.txt
        ' si interrompe a metà (la connessione dati si chiude con un reset).
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Dim porta As Integer = CType(server.LocalEndpoint, Net.IPEndPoint).Port
        ' The same encrypted value is used for both user and password, since the server below
        ' accepts any USER and PASS.
        Crypto.EncryptString("esame")
        Dim ini As String = "[Updater]" & vbLf & "server=ftp://" & Net.IPAddress.Loopback.ToString() & ":" & porta & vbLf & "username=" & Crypto.Content & vbLf & "password=" & Crypto.Content & vbLf
        ' interrotto.txt on the server is only a part of the local "versione completa", as a
        ' cut-off download would leave it.
        Dim testi As New Collections.Generic.Dictionary(Of String, String) From {{"updater.ini", ini & "[Cliente.exe]" & vbLf & "interrotto.txt" & vbLf}, {"updater.last", "interrotto.txt|x"}, {"interrotto.txt", "versione nu"}}
        Dim servi As New Threading.Thread(
            Sub()
                Try
                    ' Serves one control connection after another. An IOException ends only that
                    ' connection, while the exception from AcceptTcpClient after server.Stop
                    ' leaves the outer loop and ends the thread.
                    Do
                        Try
                            Using c As Net.Sockets.TcpClient = server.AcceptTcpClient(), r As New StreamReader(c.GetStream()), w As New StreamWriter(c.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                                Dim dati As Net.Sockets.TcpListener = Nothing
                                w.WriteLine("220 pronto")
                                Dim riga As String = r.ReadLine()
                                Do Until riga Is Nothing OrElse riga.StartsWith("QUIT")
                                    Select Case riga.Split(" "c)(0)
                                        Case "USER" : w.WriteLine("331 password")
                                        Case "PASS" : w.WriteLine("230 entrato")
                                        Case "PWD" : w.WriteLine("257 ""/""")
                                        Case "PASV"
                                            dati = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0) : dati.Start()
                                            Dim p As Integer = CType(dati.LocalEndpoint, Net.IPEndPoint).Port
                                            ' The PASV reply splits the data port into high and
                                            ' low bytes. For example, 50000 becomes 195,80
                                            ' (195·256 + 80), after the address 127,0,0,1.
                                            w.WriteLine("227 passivo (" & Net.IPAddress.Loopback.ToString().Replace(".", ",") & "," & (p \ 256) & "," & (p Mod 256) & ")")
                                        Case "RETR"
                                            ' Substring(5) skips "RETR " to get the file name.
                                            Dim nome As String = Path.GetFileName(riga.Substring(5))
                                            w.WriteLine("150 invio")
                                            Using d As Net.Sockets.Socket = dati.AcceptSocket()
                                                d.Send(Text.Encoding.UTF8.GetBytes(testi(nome)))
                                                ' Lingering on with a zero timeout makes the close
                                                ' at End Using send a reset instead of a normal end
                                                ' of stream.
                                                If nome = "interrotto.txt" Then d.LingerState = New Net.Sockets.LingerOption(True, 0)
                                            End Using
                                            dati.Stop()
                                            ' 426 reports the transfer as failed, and 226 as
                                            ' complete.
                                            w.WriteLine(If(nome = "interrotto.txt", "426 interrotto", "226 completato"))
                                        ' Answering 550 leaves the updater with no remote date or
                                        ' size.
                                        Case "MDTM", "SIZE" : w.WriteLine("550 assente")
                                        Case Else : w.WriteLine("200 ok")
                                    End Select
                                    riga = r.ReadLine()
                                Loop
                            End Using
                        Catch ex As IOException
                        End Try
                    Loop
                Catch ex As Exception
                End Try
            End Sub) With {.IsBackground = True}
        servi.Start()
        ' The full local version must survive the broken download.
        File.WriteAllText(Path.Combine(Locale, "interrotto.txt"), "versione completa")
        File.WriteAllText(Path.Combine(Locale, "updater.ini"), ini)

        Aggiorna("Cliente.exe")
        ' Stopping the listener also ends the server thread.
        server.Stop()

        Assert.Equal("versione completa", File.ReadAllText(Path.Combine(Locale, "interrotto.txt")))
    End Sub

    <Fact>
    Public Sub EncryptstringSenzaTestoTerminaDaSolo()
        ' Il Load chiude il form senza applicazione da aggiornare: il processo non deve restare vivo.
        Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Locale, "updater.exe") & """ encryptstring") With {.UseShellExecute = False})
            ' Waits 30 seconds; a process still running is killed so it does not outlive the test,
            ' and the test fails.
            Dim terminato As Boolean = p.WaitForExit(30000)
            If Not terminato Then p.Kill()
            Assert.True(terminato)
        End Using
    End Sub

End Class

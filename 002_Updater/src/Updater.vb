Imports System.Net
Imports System.ComponentModel
Imports System.IO
Imports System.Collections.Generic
Imports System.Threading
Imports System.Security
Imports System.Security.Principal
''' <summary>
''' A splash form that takes an executable name on the command line, stops running copies of it,
''' refreshes its files from a folder or FTP source listed in updater.ini, and saves a newer copy of
''' itself as updaterNext.exe. It then restarts the program and closes. Load parses the arguments,
''' Shown starts the worker through ProgressBar, DoWork runs RunUpdater, and RunWorkerCompleted
''' launches the program and closes the form. Two extra command-line modes only encrypt or decrypt a
''' string through Crypto.
''' </summary>
Public Class Updater
    Dim PathUpdater As String
    Dim remoteserver As String
    Delegate Sub delegatefunc(ByVal str As String)
    ''' <summary>
    ''' scriviLog wraps LogWrite in a delegate that takes a single String argument.
    ''' </summary>
    Dim scriviLog As delegatefunc = Sub(str) LogWrite(str)
    Dim Applicazione As String
    Dim pathExe As String
    ''' <summary>
    ''' This is the wait after killing each matching process in DoWork: one minute, or 60000 ms once
    ''' converted through TotalMilliseconds.
    ''' </summary>
    Private Timeout As TimeSpan = New TimeSpan(0, 1, 0)
    ''' <summary>
    ''' RunUpdater sets this when the [Updater] source starts with "FTP". CopyFile reads it to
    ''' choose an FTP download over File.Copy, and path building uses it to join parts with "/"
    ''' instead of "\".
    ''' </summary>
    Private FTPUpdater As Boolean = False
    Dim ftp As FtpWebRequest = Nothing
    ''' <summary>
    ''' These are filled from the username and password lines of updater.ini after
    ''' Crypto.DecryptString. Every FtpWebRequest in RunUpdater and CopyFile sends them as its
    ''' credentials.
    ''' </summary>
    Dim sFtpUserName As String = ""
    Dim sFtpPassword As String = ""
    Dim sServerName As String = ""
    ''' <summary>
    ''' Load keeps the arguments here so OpenApp can forward the second parameter to the restarted
    ''' program.
    ''' </summary>
    Dim args() As String
    ''' <summary>
    ''' This is set when the second parameter is "onlyrestart". Load then launches the program at
    ''' once and skips the update.
    ''' </summary>
    Dim OnlyRestart As Boolean = False
    Dim ServiceCustomIstanceName As String = ""
    Private Sub Updater_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' GetCommandLineArgs puts the updater's own path at index 0, so args(1) is the first
            ' real parameter and a length of 1 means none were passed.
            args = Environment.GetCommandLineArgs()
            If args.Length <= 1 Then
                MsgBox("Impossibile avviare l'applicazione senza parametri!", vbExclamation, "Updater")
                LogWrite("Applicazione avviata senza parametri")
                Me.Close()
                Exit Sub
            End If
            Try
                ' The first parameter picks a mode. encryptstring and decryptstring put the
                ' converted args(2) on the clipboard and end the process with End. Any other value
                ' is taken as the executable name, which DoWork and OpenApp later compare
                ' case-sensitively.
                If args(1).ToLower = "encryptstring" Then
                    If args.Length > 2 AndAlso args(2).Length > 0 Then
                        Crypto.EncryptString(args(2).Trim)
                        Clipboard.Clear()
                        Clipboard.SetText(Crypto.Content)
                        MsgBox("Stringa criptata: " & Crypto.Content)
                        End
                    End If
                ElseIf args(1).ToLower = "decryptstring" Then
                    If args.Length > 2 AndAlso args(2).Length > 0 Then
                        Crypto.Content = args(2).Trim
                        Crypto.DecryptString()
                        Clipboard.Clear()
                        Clipboard.SetText(Crypto.Content)
                        MsgBox("Stringa decriptata: " & Crypto.Content)
                        End
                    End If
                Else
                    ServiceCustomIstanceName = ""
                    Applicazione = args(1)
                    ' Example: "updater.exe APP.EXE customistancename:Alfa" leaves OnlyRestart
                    ' False and sets ServiceCustomIstanceName to "Alfa". Split keeps only the text
                    ' between the first and second colon.
                    If (args.Length > 2) AndAlso args(2) IsNot Nothing Then
                        If args(2).Trim.ToLower() = "onlyrestart" Then
                            OnlyRestart = True
                        ElseIf args(2).Trim.ToLower().StartsWith("customistancename:") Then
                            ServiceCustomIstanceName = args(2).Split(":"c)(1).Trim()
                        End If
                    End If
                End If
            Catch ex As Exception
                LogWrite(ex.Message & " - " & ex.StackTrace)
            End Try
            Try
                If OnlyRestart Then
                    OpenApp()
                    Me.Close()
                Else
                    ' Show followed by DoEvents paints the form while Load is still running,
                    ' before the labels are filled.
                    Me.Show()
                    Application.DoEvents()
                    ' The program is looked up beside the updater's own assembly. If no executable
                    ' name was set, Path.Combine throws here, and the Catch below logs the error
                    ' and closes the form.
                    pathExe = Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetAssembly(Me.GetType()).Location), Applicazione)
                    If IO.File.Exists(pathExe) Then
                        ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(pathExe)
                        Dim MyFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(pathExe)
                        Dim myVersion As String = String.Empty
                        ' FileVersion is Nothing for files without a version resource, so the
                        ' label then shows an empty version.
                        If MyFileVersionInfo.FileVersion IsNot Nothing Then
                            myVersion = MyFileVersionInfo.FileVersion
                        End If

                        Version.Text = String.Format("Versione {0}", myVersion)
                    End If
                    Description.Text = "Gestione prove d'esame online"
                    Copyright.Text = My.Application.Info.Copyright
                    lbupdate.Text = "Verifica disponibilità aggiornamento in corso..."
                    ' Both flags must be on before ProgressBar starts the worker. ReportProgress
                    ' throws unless WorkerReportsProgress is True, and CancelAsync throws unless
                    ' WorkerSupportsCancellation is True.
                    BackgroundWorker1.WorkerSupportsCancellation = True
                    BackgroundWorker1.WorkerReportsProgress = True
                End If
            Catch ex As Exception
                LogWrite(ex.Message & " - " & ex.StackTrace)
                Me.Close()
            End Try
        Catch ex As Exception
            LogWrite(ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    Private Sub Updater_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Un form chiuso dal Load (onlyrestart, parametri mancanti o errati) non aggiorna: sotto Mono Shown arriva lo stesso.
            If Me.IsDisposed Then Exit Sub
            ' Calling ProgressBar with no value starts BackgroundWorker1, so the update begins
            ' only after the form is on screen.
            ProgressBar("Verifica disponibilità aggiornamento in corso...")
        Catch ex As Exception
            LogWrite(ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' A value of -1 (the default) means start: it launches the worker and shows a marquee. Any
    ''' other value stops the marquee, shows value out of maximum and calls CancelAsync. A value of
    ''' 0 also restores the normal cursor.
    ''' </summary>
    Sub ProgressBar(ByVal Descrizione As String, Optional ByVal value As Integer = -1, Optional ByVal maximum As Integer = 0)
        Try
            ProgressBar1.Text = Descrizione
            Application.DoEvents()
            If value = -1 Then
                ' RunWorkerAsync throws if the worker is already busy, and the Catch below logs
                ' that instead of starting a second run.
                BackgroundWorker1.RunWorkerAsync()
                ProgressBar1.Enabled = True
                ProgressBar1.Style = ProgressBarStyle.Marquee
                ProgressBar1.MarqueeAnimationSpeed = 20
                ProgressBar1.Maximum = 1
                ProgressBar1.Value = 1
            Else
                ProgressBar1.Enabled = False
                ProgressBar1.Style = ProgressBarStyle.Continuous
                ' Raising maximum keeps Value within range, so Value never exceeds Maximum. For
                ' example, value 5 with maximum 0 gives Maximum 5 and Value 5.
                If maximum < value Then
                    maximum = value
                End If
                ProgressBar1.Maximum = maximum
                ProgressBar1.Value = value
                ' DoWork does not read CancellationPending, so this call only records the request
                ' and RunUpdater runs to its end.
                BackgroundWorker1.CancelAsync()
            End If
            Application.DoEvents()
            If value = 0 Then
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.WaitCursor
            End If
        Catch ex As Exception
            LogWrite(ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' This runs on the worker thread. It stops every running process of the target executable,
    ''' then calls RunUpdater. ReportProgress hands the status text to ProgressChanged on the UI
    ''' thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try

            Select Case Applicazione
                Case "CLIENTCOMMISSIONE.EXE"
                    ' Process names carry no extension, so "CLIENTCOMMISSIONE.EXE" is searched as
                    ' "CLIENTCOMMISSIONE". Both Case branches run the same steps.
                    Dim allProcess As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName(Path.GetFileNameWithoutExtension(Applicazione))
                    If allProcess IsNot Nothing AndAlso allProcess.Length > 0 Then
                        For Each processo As Process In allProcess
                            BackgroundWorker1.ReportProgress(10, "Arresto processo " & processo.ProcessName & " in corso...")
                            Application.DoEvents()
                            LogWrite("Arresto processo " & processo.ProcessName)
                            processo.Kill()
                            ' This waits up to Timeout for the killed process to exit before
                            ' RunUpdater starts overwriting its files.
                            processo.WaitForExit(CInt(Timeout.TotalMilliseconds))
                        Next
                    End If
                Case Else
                    Dim allProcess As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName(Path.GetFileNameWithoutExtension(Applicazione))
                    If allProcess IsNot Nothing AndAlso allProcess.Length > 0 Then
                        For Each processo As Process In allProcess
                            BackgroundWorker1.ReportProgress(10, "Arresto processo " & processo.ProcessName & " in corso...")
                            Application.DoEvents()
                            LogWrite("Arresto processo " & processo.ProcessName)
                            processo.Kill()
                            processo.WaitForExit(CInt(Timeout.TotalMilliseconds))
                        Next
                    End If
            End Select
            BackgroundWorker1.ReportProgress(20, "Verifica disponibilità aggiornamento in corso...")
            Application.DoEvents()
            LogWrite("Verifica disponibilità aggiornamento")
            ' An exception escaping RunUpdater is logged here, and RunWorkerCompleted still
            ' follows, so the program is restarted even after a failed update.
            RunUpdater()
        Catch ex As Exception
            LogWrite(ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Try
            ' UserState is the text passed as the second ReportProgress argument. Every call in
            ' this class passes a string, so it is never Nothing here.
            lbupdate.Text = e.UserState.ToString
            ' Niente DoEvents qui: sotto Mono eseguirebbe dentro questo gestore RunWorkerCompleted, e il suo Me.Close perderebbe l'uscita dal ciclo dei messaggi.
        Catch ex As Exception
            LogWrite(ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' A value of 0 switches to a static bar, restores the default cursor and calls
            ' CancelAsync before the program is launched.
            ProgressBar("", 0, 0)
            OpenApp()
        Catch ex As Exception
            LogWrite(ex.Message & " - " & ex.StackTrace)
        End Try
        ' Close sits outside the Try, so the form closes even if the steps above throw.
        Me.Close()
    End Sub
    ''' <summary>
    ''' This reads updater.ini in two passes. The first pass finds the source folder or FTP URL and
    ''' the credentials, which are used to download a fresh updater.ini and updater.last. The second
    ''' pass reads the downloaded ini, refreshes each file listed in the section named after the
    ''' program, and finally saves a newer updater.exe as updaterNext.exe.
    ''' </summary>
    Protected Sub RunUpdater()
        Try
            Dim bRestart As Boolean = True
            Dim oFileVersionOLD As FileVersionInfo
            Dim oFileVersionNEW As FileVersionInfo
            Dim PathCurrentUpdater As String = Path.GetDirectoryName(System.Reflection.Assembly.GetAssembly(Me.GetType()).Location)
            Dim pathfilenew As String = ""
            Dim pathfileFTP As String = ""
            Dim pathfileold As String = ""
            Dim pathfileoldComplete As String = ""
            Dim dateNew As DateTime
            Dim dateOld As DateTime
            Dim riga As String
            Dim bUpdate As Boolean = False
            Dim bUpdatePartial As Boolean = False
            ' This is filled from updater.last with one "name|hash" pair per line. Lookups use the
            ' lowercased first path segment of each entry, so only lowercase names are found.
            Dim ftpFilesInfo As IDictionary(Of String, String) = Nothing
            FTPUpdater = False
            Using reader As StreamReader = New StreamReader(Path.Combine(PathCurrentUpdater, "updater.ini"))
                Do While Not reader.EndOfStream
                    Dim a As String = reader.ReadLine
                    ' The line right after [Updater] must be key=value holding the source. For an
                    ' FTP source the next two lines must be username= and password=, each value
                    ' decrypted through Crypto; otherwise the stored credentials stay unchanged.
                    If UCase(a) = UCase("[Updater]") Then
                        ' Split("=")(1) keeps only the text up to any second "=". A line without
                        ' "=" throws, and the outer Catch then stops the whole update.
                        pathfileFTP = reader.ReadLine.Split("=")(1)
                        If pathfileFTP.Length > 0 Then
                            If pathfileFTP.ToUpper.StartsWith("FTP") Then
                                FTPUpdater = True
                                a = reader.ReadLine
                                If a.ToLower.Split("=")(0) = "username" Then
                                    sFtpUserName = a.Split("=")(1)
                                    Crypto.Content = sFtpUserName
                                    Crypto.DecryptString()
                                    sFtpUserName = Crypto.Content
                                End If
                                a = reader.ReadLine
                                If a.ToLower.Split("=")(0) = "password" Then
                                    sFtpPassword = a.Split("=")(1)
                                    Crypto.Content = sFtpPassword
                                    Crypto.DecryptString()
                                    sFtpPassword = Crypto.Content
                                End If
                            End If
                            ' The scan stops at the first [Updater] section with a non-empty
                            ' source. An empty source lets it continue to a later [Updater]
                            ' section.
                            Exit Do
                        End If
                    End If
                Loop
            End Using
            ' The local updater.ini is overwritten with the copy at the source, so the second pass
            ' reads the source's settings. If this download fails, nothing is updated. Parts are
            ' joined with "/" for FTP and "\" for a share path.
            If Not CopyFile(pathfileFTP & IIf(FTPUpdater, "/", "\").ToString & "updater.ini", Path.Combine(PathCurrentUpdater, "updater.ini")) Then
                LogWrite("Si è verificato un errore. Aggiornamento non effettuato! (file: " & pathfileFTP & IIf(FTPUpdater, "/", "\").ToString & "updater.ini" & ")")
                Exit Sub
            End If
            If CopyFile(pathfileFTP & IIf(FTPUpdater, "/", "\").ToString & "updater.last", Path.Combine(PathCurrentUpdater, "updater.last")) Then
                ftpFilesInfo = New Dictionary(Of String, String)
                For Each line As String In File.ReadLines(Path.Combine(PathCurrentUpdater, "updater.last"))
                    ' Each line must contain "|". A line without it, or a repeated name, throws,
                    ' which the outer Catch logs before stopping the update.
                    ftpFilesInfo.Add(line.Split("|")(0), line.Split("|")(1))
                Next
            Else
                LogWrite("Si è verificato un errore. Aggiornamento non effettuato! (file: " & pathfileFTP & IIf(FTPUpdater, "/", "\").ToString & "updater.last" & ")")
                Exit Sub
            End If
            Application.DoEvents()
            riga = ""
            ' In the second pass, the [Updater] branch re-reads the source and credentials from
            ' the fresh file without stopping. The section named after the program triggers the
            ' file loop below.
            Using reader As StreamReader = New StreamReader(Path.Combine(PathCurrentUpdater, "updater.ini"))
                Do While Not reader.EndOfStream
                    riga = UCase(reader.ReadLine)
                    If riga = UCase("[Updater]") Then
                        pathfileFTP = reader.ReadLine.Split("=")(1)
                        If pathfileFTP.Length > 0 Then
                            If pathfileFTP.ToUpper.StartsWith("FTP") Then
                                FTPUpdater = True
                                Dim a As String = reader.ReadLine
                                If a.ToLower.Split("=")(0) = "username" Then
                                    sFtpUserName = a.Split("=")(1)
                                    Crypto.Content = sFtpUserName
                                    Crypto.DecryptString()
                                    sFtpUserName = Crypto.Content
                                End If
                                a = reader.ReadLine
                                If a.ToLower.Split("=")(0) = "password" Then
                                    sFtpPassword = a.Split("=")(1)
                                    Crypto.Content = sFtpPassword
                                    Crypto.DecryptString()
                                    sFtpPassword = Crypto.Content
                                End If
                            End If
                        End If
                    ElseIf riga = UCase("[" & Applicazione & "]") Then
                        ' Each section starts from the [Updater] source. A "server=" line inside
                        ' the section redirects the lines after it to another source.
                        Dim serverSezione As String = pathfileFTP
                        ' The first pass through this loop only reads the section's first entry,
                        ' because pathfileold still holds an empty string or an earlier header,
                        ' and neither is treated as an entry.
                        Do
                            Try
                                Dim percorso As String = serverSezione
                                Dim percorsoLocale As String = PathCurrentUpdater
                                ' Only lowercase "server=" lines switch the source, because
                                ' StartsWith is case-sensitive here.
                                If pathfileold.StartsWith("server") Then
                                    Dim splittateserver() As String = pathfileold.Split("=")
                                    If splittateserver.Length > 1 Then
                                        serverSezione = splittateserver(1)
                                    End If
                                ElseIf Not pathfileold.StartsWith("[") And pathfileold <> "" Then
                                    Dim splittate() As String = Split(pathfileold, "\")
                                    If splittate.Length > 1 Then
                                        For i As Integer = 1 To splittate.Length - 2
                                            percorso = percorso & IIf(FTPUpdater, "/", "\").ToString & splittate(i)
                                            percorsoLocale = percorsoLocale & "\" & splittate(i)
                                            ' Each intermediate folder is checked to lie under the
                                            ' updater folder before it is created. An entry like
                                            ' "A\..\..\x" fails here with an IOException, which
                                            ' marks the update as partial.
                                            If Not IsInsideFolder(PathCurrentUpdater, percorsoLocale) Then
                                                Throw New IOException("Percorso non valido: " & percorsoLocale)
                                            End If
                                            If Not Directory.Exists(percorsoLocale) Then Directory.CreateDirectory(percorsoLocale)
                                        Next
                                        pathfilenew = percorso & IIf(FTPUpdater, "/", "\").ToString & splittate(splittate.Length - 1)
                                        pathfileoldComplete = Path.Combine(percorsoLocale, splittate(splittate.Length - 1))
                                    Else
                                        pathfilenew = percorso & IIf(FTPUpdater, "/", "\").ToString & pathfileold
                                        pathfileoldComplete = Path.Combine(percorsoLocale, pathfileold)
                                    End If
                                    ' The final local file is checked the same way; IsInsideFolder
                                    ' resolves ".." before comparing.
                                    If Not IsInsideFolder(PathCurrentUpdater, pathfileoldComplete) Then
                                        Throw New IOException("Percorso non valido: " & pathfileoldComplete)
                                    End If
                                    ' bUpdate decides whether this entry is downloaded, and a file
                                    ' missing locally is always fetched.
                                    bUpdate = False
                                    If IO.File.Exists(pathfileoldComplete) Then
                                        oFileVersionOLD = FileVersionInfo.GetVersionInfo(pathfileoldComplete)
                                        Dim objfileinfoOld As New System.IO.FileInfo(pathfileoldComplete)
                                        dateOld = objfileinfoOld.LastWriteTime
                                        ' The MD5 of the local file is compared with updater.last.
                                        ' A missing key throws inside the inner Try and leaves
                                        ' bUpdate False, so the date check below decides.
                                        Dim pathFileOldHashFile As String = Crypto.ComputeHash(File.ReadAllBytes(pathfileoldComplete), Crypto.HashMethod.MD5)
                                        If FTPUpdater Then
                                            Try
                                                If Not ftpFilesInfo(splittate(0).ToLower) = pathFileOldHashFile Then
                                                    bUpdate = True
                                                End If
                                            Catch ex As Exception
                                                bUpdate = False
                                            End Try
                                            ' When the hash matches or is unknown, the file is
                                            ' still fetched if the server timestamp is later than
                                            ' the local LastWriteTime.
                                            If Not bUpdate Then
                                                Dim ftpRequest As FtpWebRequest = CType(WebRequest.Create(pathfilenew), FtpWebRequest)
                                                ftpRequest.Credentials = New NetworkCredential(sFtpUserName, sFtpPassword)
                                                ftpRequest.Method = WebRequestMethods.Ftp.GetDateTimestamp
                                                Dim response As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
                                                Dim lastModifiedDate As DateTime = response.LastModified
                                                response.Close()
                                                If lastModifiedDate > dateOld Then
                                                    bUpdate = True
                                                End If
                                            End If
                                        Else
                                            ' For a folder source, any difference in FileVersion
                                            ' or last write time triggers a copy, so an older file
                                            ' at the source also replaces the local one.
                                            oFileVersionNEW = FileVersionInfo.GetVersionInfo(pathfilenew)
                                            Dim objfileinfo As New System.IO.FileInfo(pathfilenew)
                                            dateNew = objfileinfo.LastWriteTime
                                            If oFileVersionNEW.FileVersion <> oFileVersionOLD.FileVersion OrElse dateNew <> dateOld Then
                                                bUpdate = True
                                            End If
                                        End If
                                    Else
                                        bUpdate = True
                                    End If
                                    If bUpdate Then
                                        If bRestart Then BackgroundWorker1.ReportProgress(30, "Aggiornamento in corso...")
                                        ' A failed copy is logged but does not set bUpdatePartial;
                                        ' only exceptions in this entry do.
                                        If Not CopyFile(pathfilenew, pathfileoldComplete) Then
                                            LogWrite("Si è verificato un errore. Aggiornamento non completato.")
                                        End If
                                        Application.DoEvents()
                                        ' Only an entry naming the program itself, with no folder
                                        ' part, reports the new version, which is read from the
                                        ' copied file.
                                        If pathfileold.ToUpper = Applicazione.ToUpper Then
                                            Application.DoEvents()
                                            oFileVersionNEW = FileVersionInfo.GetVersionInfo(pathfileoldComplete)
                                            BackgroundWorker1.ReportProgress(30, "Aggiornamento alla versione " & oFileVersionNEW.FileVersion.ToString & " in corso...")
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                ' An error affects only the current entry: it is logged, the
                                ' update is marked partial, and the loop goes on with the next
                                ' line.
                                bUpdatePartial = True
                                LogWrite("Errore verifica FileOld: " & pathfileoldComplete & " FileNew: " & pathfilenew & " - " & ex.ToString & ex.StackTrace.ToString)
                            End Try
                            ' The read comes at the end of each pass, so the section ends at a
                            ' blank line, the next header or end of file. A header read here is
                            ' consumed by this loop, and the outer loop continues with the line
                            ' after it.
                            pathfileold = reader.ReadLine
                        Loop Until pathfileold Is Nothing OrElse pathfileold.StartsWith("[") OrElse pathfileold = ""
                    End If
                Loop
            End Using
            ' Instead of overwriting updater.exe, which is running, a newer copy is saved as
            ' updaterNext.exe beside it.
            pathfilenew = pathfileFTP & IIf(FTPUpdater, "/", "\").ToString & "updater.exe"
            pathfileoldComplete = Path.Combine(PathCurrentUpdater, "updater.exe")
            oFileVersionOLD = FileVersionInfo.GetVersionInfo(pathfileoldComplete)
            Dim objfileinfo2 As New System.IO.FileInfo(pathfileoldComplete)
            dateOld = objfileinfo2.LastWriteTime
            If FTPUpdater Then
                Dim ftpRequest As FtpWebRequest = CType(WebRequest.Create(pathfilenew), FtpWebRequest)
                ftpRequest.Credentials = New NetworkCredential(sFtpUserName, sFtpPassword)
                ftpRequest.Method = WebRequestMethods.Ftp.GetDateTimestamp
                Dim response As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
                Dim lastModifiedDate As DateTime = response.LastModified
                response.Close()
                ' Over FTP, only the server timestamp is compared with the local last write time.
                If lastModifiedDate > dateOld Then
                    CopyFile(pathfilenew, Path.Combine(PathCurrentUpdater, "updaterNext.exe"))
                End If
            Else
                oFileVersionNEW = FileVersionInfo.GetVersionInfo(pathfilenew)
                Dim objfileinfo As New System.IO.FileInfo(pathfilenew)
                dateNew = objfileinfo.LastWriteTime
                If New System.Version(oFileVersionNEW.FileVersion) > New System.Version(oFileVersionOLD.FileVersion) OrElse dateNew > dateOld Then
                    CopyFile(pathfilenew, Path.Combine(PathCurrentUpdater, "updaterNext.exe"))
                End If
            End If
            ' Partial means at least one entry threw, and the error lines logged earlier name the
            ' files.
            If bUpdatePartial Then LogWrite("Aggiornamento effettuato parzialmente!")
        Catch ex As Exception
            LogWrite(ex.ToString & ex.StackTrace.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' This returns True only when oldfile exists after the copy. Over FTP the file is downloaded
    ''' to oldfile &amp; ".tmp" in 4096-byte blocks, then swapped in with File.Replace, or moved if
    ''' oldfile did not exist. Otherwise File.Copy overwrites oldfile.
    ''' </summary>
    Private Function CopyFile(ByVal filenew As String, ByVal oldfile As String) As Boolean
        Try
            If FTPUpdater = True Then
                Dim ftpRequest As FtpWebRequest = Nothing
                Try

                    ftpRequest = CType(WebRequest.Create(filenew), FtpWebRequest)
                    ftpRequest.Credentials = New NetworkCredential(sFtpUserName, sFtpPassword)
                    ftpRequest.Method = WebRequestMethods.Ftp.DownloadFile
                    ftpRequest.KeepAlive = False
                    ftpRequest.UseBinary = True
                    ' The timeout applies to GetResponse and is 10000 ms, or 10 seconds.
                    ftpRequest.Timeout = 10000
                    Dim ftpResponse As FtpWebResponse = CType(ftpRequest.GetResponse(), FtpWebResponse)
                    Dim responseStream As Stream = ftpResponse.GetResponseStream()
                    ' Si scarica accanto al file, che viene sostituito solo a scaricamento completo.
                    Dim newFile As FileStream = New FileStream(oldfile & ".tmp", FileMode.Create)
                    Dim ByteArray(4095) As Byte  '1024 * 4
                    Dim bytesRead As Integer
                    Try
                        ' Read returns 0 only at end of stream. The last Write then writes nothing
                        ' and the loop ends.
                        Do
                            bytesRead = responseStream.Read(ByteArray, 0, ByteArray.Length)
                            newFile.Write(ByteArray, 0, bytesRead)
                        Loop While bytesRead <> 0
                    Catch ex As Exception
                        LogWrite(ex.Message & vbCrLf & ex.StackTrace.ToString())
                        CopyFile = False
                        Exit Function
                    Finally
                        responseStream.Close()
                        newFile.Flush()
                        newFile.Close()
                        ftpResponse.Close()
                    End Try
                    ' File.Replace needs an existing target, so a new file is moved into place
                    ' instead.
                    If File.Exists(oldfile) Then File.Replace(oldfile & ".tmp", oldfile, Nothing) Else File.Move(oldfile & ".tmp", oldfile)
                Catch ex As Exception
                    LogWrite(ex.Message & vbCrLf & ex.StackTrace.ToString())
                    CopyFile = False
                    Exit Function
                Finally
                    ' This Finally runs even after the Exit Function above. It aborts the request
                    ' and deletes any leftover .tmp file, so a failed download leaves no partial
                    ' file beside the target.
                    ftpRequest.Abort()
                    ftpRequest = Nothing
                    If File.Exists(oldfile & ".tmp") Then File.Delete(oldfile & ".tmp")
                End Try
            Else
                System.IO.File.Copy(filenew, oldfile, True)
            End If
            Application.DoEvents()
            ' For folder sources this check follows File.Copy, which throws rather than returning
            ' on failure, so the Catch below handles those failures.
            If File.Exists(oldfile) Then
                LogWrite(filenew & " copiato in " & oldfile)
                CopyFile = True
            Else
                LogWrite(filenew & " non copiato in " & oldfile)
                CopyFile = False
            End If
        Catch ex As Exception
            LogWrite(ex.Message & vbCrLf & ex.StackTrace.ToString())
            CopyFile = False
        End Try
    End Function

    ''' <summary>
    ''' This restarts the program from Application.StartupPath and passes "start" by default. A
    ''' second parameter other than customistancename: is passed on lowercased instead, for example
    ''' "onlyrestart". It returns False only if starting throws.
    ''' </summary>
    Function OpenApp() As Boolean
        Try
            Dim startArgument As String = "start"
            If (args.Length > 2) AndAlso args(2) IsNot Nothing AndAlso args(2).Trim.Length > 0 AndAlso Not args(2).Trim.ToLower().StartsWith("customistancename:") Then startArgument = args(2).Trim.ToLower()
            If IO.File.Exists(pathExe) Then
                Dim MyFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(pathExe)
                Dim myVersion As String = String.Empty
                If MyFileVersionInfo.FileVersion IsNot Nothing Then
                    myVersion = MyFileVersionInfo.FileVersion
                End If
                Version.Text = String.Format("Versione {0}", myVersion)
            End If
            ' Sleep(0) gives up the rest of the current time slice.
            Threading.Thread.Sleep(0)
            Select Case Applicazione
                Case "CLIENTCOMMISSIONE.EXE"
                    ' lbupdate is set directly because OpenApp runs on the UI thread, called from
                    ' Load or RunWorkerCompleted.
                    lbupdate.Text = "Avvio applicazione " & Applicazione & " in corso..." : Application.DoEvents()
                    Dim objProcessstartinfo As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo(Path.Combine(Application.StartupPath, Applicazione), startArgument)
                    objProcessstartinfo.UseShellExecute = True
                    objProcessstartinfo.WindowStyle = ProcessWindowStyle.Normal
                    'FIX: miglioramento gestione UAC
                    If Environment.OSVersion.Version.Major >= 6 AndAlso IsRunAsAdministrator() Then
                        objProcessstartinfo.Verb = "runas"
                    End If
                    Dim objProcess As Process = New Process
                    objProcess.StartInfo = objProcessstartinfo
                    objProcess.Start()
                    LogWrite("Avvio applicazione: " & " " & Applicazione)
                Case Else
                    lbupdate.Text = "Avvio applicazione " & Applicazione & " in corso..." : Application.DoEvents()
                    Dim objProcessstartinfo As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo(Path.Combine(Application.StartupPath, Applicazione), startArgument)
                    objProcessstartinfo.UseShellExecute = True
                    objProcessstartinfo.WindowStyle = ProcessWindowStyle.Normal
                    'FIX: miglioramento gestione UAC
                    If Environment.OSVersion.Version.Major >= 6 AndAlso IsRunAsAdministrator() Then
                        objProcessstartinfo.Verb = "runas"
                    End If
                    Dim objProcess As Process = New Process
                    objProcess.StartInfo = objProcessstartinfo
                    objProcess.Start()
                    LogWrite("Avvio applicazione: " & " " & Applicazione)
            End Select
        Catch ex As Exception
            LogWrite(ex.Message & vbCrLf & ex.StackTrace.ToString())
            Return False
        End Try
        Return True
    End Function

    Public Sub New()
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        Try
            ' TopMost keeps the progress window above other windows during the update.
            Me.TopMost = True
        Catch ex As Exception
            LogWrite(ex.Message & vbCrLf & ex.StackTrace.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' This returns True when candidate resolves to baseFolder or a path under it. With base C:\App
    ''' it accepts C:\App\lib\x.dll but rejects C:\App\..\x.dll, which resolves to C:\x.dll. It also
    ''' rejects C:\AppOld\x.dll, because the root is compared with a separator appended.
    ''' </summary>
    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal candidate As String) As Boolean
        Dim root As String = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        Dim full As String = Path.GetFullPath(candidate).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        Return full.Equals(root, StringComparison.OrdinalIgnoreCase) OrElse full.StartsWith(root & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' This checks the current Windows identity for the built-in Administrators role, and OpenApp
    ''' uses the result to decide on runas.
    ''' </summary>
    Public Function IsRunAsAdministrator() As Boolean
        Dim wi As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim wp As WindowsPrincipal = New WindowsPrincipal(wi)

        Return wp.IsInRole(WindowsBuiltInRole.Administrator)
    End Function
End Class

' Checks the exam workstation for conditions treated as interference: a virtual machine, a second
' monitor, a remote terminal session and running processes that match a server-supplied list of
' banned software. It can also terminate the matching processes and any Windows services they
' host. The banned list arrives from the web service as a DataTable serialized to XML and is
' cached in the shared dtSWNonConsentiti. The remaining routines wrap WMI service control,
' SharpZipLib archive reading, deletion and creation using the shared ZipPassword, and an external
' LAME encoder. Option Compare Text makes string = and <> in this file case-insensitive.
Option Compare Text

Imports System.ServiceModel
Imports System.IO
Imports System.Security.Cryptography
Imports System.Management
Imports Newtonsoft
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Text
Imports System.Data.SqlClient

Partial Public Class CommonFunction

#Region "Variables"
    ''' <summary>
    ''' Every zip routine here uses whatever value this holds as the archive password;
    ''' GetZippedFiles and the list overload of CreateZipFile can skip it with UsePassword=False.
    ''' </summary>
    Private Shared ZipPassword As String
#End Region

#Region "Verifica Processi e manipolazione"
    ''' <summary>
    ''' Returns True when at least one interference condition is found, and builds msg as its
    ''' description. The VM, second-screen and remote-session lines each end with vbCrLf; after them
    ''' come the comma-separated WindowTitle values of banned rows. Example: VM text "X" plus
    ''' running rows "A" and "B" gives the VM line, then "A, B". With KillProcess=True, a matched
    ''' process that is killed successfully is not counted; only one that survives Kill sets the
    ''' result.
    ''' </summary>
    Public Shared Function VerificaElementiDisturbo(ByRef msg As String, Optional KillProcess As Boolean = False) As Boolean
        Dim _result As Boolean = False
        Dim KillBlkedProcessOk As Boolean = False

        Dim virtualmachine As String

        msg = ""
        Try

            ' The list is fetched lazily and fetched again on each call while it is still Nothing,
            ' because GetSoftwareNonConsentiti returns Nothing on any error.
            If dtSWNonConsentiti Is Nothing Then dtSWNonConsentiti = GetSoftwareNonConsentiti()
            If dtSWNonConsentiti Is Nothing Then
                LogToFile("dtSWNonConsentiti is Nothing")
            End If

            Dim myprocesses As Process() = Process.GetProcesses()
            ' Un processo che termina durante il controllo non ha più un nome da leggere: resta fuori dall'elenco.
            myprocesses = myprocesses.Where(Function(p)
                                                Try
                                                    Return p.ProcessName IsNot Nothing
                                                Catch
                                                    Return False
                                                End Try
                                            End Function).ToArray()

            myprocesses.OrderBy(Function(w) w.ProcessName).ToList()

            Dim swNonComp As String = ""
            ' An empty string means no virtual machine was detected; any other text is treated as
            ' detection and quoted in msg.
            virtualmachine = CommonFunction.isRunOnVirtualMachine()
            If virtualmachine.Length > 0 Then
                msg &= "Il sistema è rilevato essere stato in esecuzione su Macchina virtuale " & virtualmachine & vbCrLf
                _result = True
            End If

            If DoppioMonitorCollegato() Then
                msg &= "Collegato un secondo schermo" & vbCrLf
                _result = True
            End If
            ' TerminalServerSession is True when the program runs inside a Remote Desktop session.
            Dim IsRemoteAccess As Boolean = SystemInformation.TerminalServerSession
            If IsRemoteAccess Then
                msg &= "Il sistema non può essere controllato in accesso remoto" & vbCrLf
                _result = True
            End If

            If dtSWNonConsentiti IsNot Nothing Then dtSWNonConsentiti.CaseSensitive = False

            If dtSWNonConsentiti IsNot Nothing AndAlso dtSWNonConsentiti.Rows.Count > 0 Then


                Dim mprocess As Process = Nothing
                ' Each row is matched at most once, in this order: NomeClasse equal to the process
                ' name, then NomeClasse equal to the main window title, then WindowTitle contained
                ' in the window title. The first process found wins, so several instances of one
                ' program count once.
                For Each row As DataRow In dtSWNonConsentiti.Rows
                    mprocess = Nothing
                    'prima cerca per classname
                    If row("NomeClasse").ToString <> "" Then
                        ' This is exact lowercase equality, and ProcessName carries no ".exe", so
                        ' NomeClasse must be the bare executable name.
                        mprocess = myprocesses.FirstOrDefault(Function(p) p.ProcessName.ToLower = row("NomeClasse").ToString.ToLower)
                    End If
                    'se non trovato, cerca per windowtitle
                    If mprocess Is Nothing Then
                        If row("NomeClasse").ToString <> "" Then
                            mprocess = myprocesses.FirstOrDefault(Function(p) p.MainWindowTitle.ToString.ToLower = row("NomeClasse").ToString.ToLower)
                        End If
                        If mprocess Is Nothing Then
                            If row("WindowTitle").ToString <> "" Then
                                ' Removing '*' turns a pattern like "*Chat*" into the substring
                                ' "chat". A WindowTitle made only of asterisks becomes empty, and
                                ' Contains("") then matches the first process in the array.
                                Dim _WindowTitle As String = row("WindowTitle").ToString().ToLower.Replace("*", "")
                                mprocess = myprocesses.FirstOrDefault(Function(p) p.MainWindowTitle.ToString.ToLower.Contains(_WindowTitle))
                            End If

                        End If
                    End If
                    If mprocess IsNot Nothing Then

                        If KillProcess Then

                            ' Stops the Windows service hosted by this process, if there is one,
                            ' before the kill. The returned flag only tells whether such a service
                            ' was found, and it is used only in the log line.
                            KillBlkedProcessOk = IsWindowsService(mprocess.Id, KillProcess)
                            LogToFile("Processo " + row("WindowTitle").ToString + " (" + row("NomeClasse").ToString + ") - Kill=" + CStr(KillBlkedProcessOk))

                            ' A process killed here is skipped with Continue For, so it neither
                            ' sets the result nor appears in msg. A failed kill falls through and
                            ' is reported as banned software.
                            Dim killed As Boolean = CommonFunction.TerminaProcesso(mprocess)
                            If killed Then
                                Continue For
                            End If

                        End If

                        _result = True
                        swNonComp = row("WindowTitle").ToString

                        ' The Contains test keeps a title from being listed twice when two rows
                        ' share a WindowTitle. It also skips a title that already occurs as text
                        ' in an earlier line of msg.
                        If Not msg.Contains(swNonComp) Then msg &= swNonComp + ", "

                    End If

                Next
                ' Drops the trailing separator left after the last appended title.
                If msg.EndsWith(", ") Then
                    msg = msg.Remove(msg.Length - 2, 2)
                End If

            End If

            If _result Then
                LogToFile("Lista Programmi potenzialmente utilizzabili: " & msg)
            End If

            Return _result

        Catch ex As Exception
            LogToFile(ex)
            ' On an error the check reports what it found up to that point, as listed in msg.
            Return _result
        End Try
    End Function
    ''' <summary>
    ''' Scans every Win32_Service instance through WMI and returns True at the first one whose
    ''' ProcessId matches. With KillProcess, a Running service is stopped first, and WaitForStatus
    ''' blocks with no timeout until it is Stopped. WMI or service-control errors are logged and
    ''' give False, the same as a process that hosts no service.
    ''' </summary>
    Public Shared Function IsWindowsService(processId As Integer, KillProcess As Boolean) As Boolean

        Try


            Dim query As New SelectQuery("Select * From Win32_Service")
            Dim searcher As New ManagementObjectSearcher(query)

            For Each service As ManagementObject In searcher.Get()
                ' A service that is not running reports ProcessId 0.
                Dim i = Convert.ToInt32(service("ProcessId"))
                If i = processId Then

                    If KillProcess Then
                        Dim s As New ServiceProcess.ServiceController(service("Name").ToString)
                        If s.Status = ServiceProcess.ServiceControllerStatus.Running Then
                            s.Stop()
                            s.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped)
                        End If


                    End If

                    Return True
                End If

            Next

        Catch ex As Exception
            LogToFile(ex)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Calls the GetDtSWNonConsentiti web method with the session token and deserializes the
    ''' returned bytes as DataTable XML. A nonzero return code or a Nothing buffer yields an empty
    ''' DataTable, not Nothing. The caller then caches that empty table and does not ask again.
    ''' </summary>
    Public Shared Function GetSoftwareNonConsentiti(Optional Attivo As Nullable(Of Boolean) = Nothing) As DataTable
        Try


            Dim pr As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
            ' The TimeSpan constructor used here reads TimeoutHeartbeat as seconds.
            pr.InnerChannel.OperationTimeout = New TimeSpan(0, 0, TimeoutHeartbeat)

            Dim ret As Integer
            Dim wbuff As Byte() = Nothing
            Try

                Dim d1 As Date = Now
                ' An error from the web service returns Nothing, so the caller asks again at its
                ' next check.
                ret = pr.GetDtSWNonConsentiti(GetWsToken(), True, wbuff)
                Dim d2 As Date = Now
                LogToFile_Timing("WS2 GetDtSWNonConsentiti", d1, d2)
            Catch ex As Exception
                LogToFile(ex)
                Return Nothing
            End Try

            LogToFile("WS2 Uscita GetDtSWNonConsentiti")

            Dim dt As DataTable = New DataTable

            If ret = 0 And wbuff IsNot Nothing Then
                Dim streamObject As Stream = New MemoryStream(wbuff)

                Dim xmlSettings As New System.Xml.XmlReaderSettings()
                ' DTD processing is prohibited and no resolver is set, so ReadXml cannot load
                ' external entities or documents while parsing.
                xmlSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                xmlSettings.XmlResolver = Nothing
                Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(streamObject, xmlSettings)
                    dt.ReadXml(reader)
                End Using
                streamObject.Close()
            End If

            Return dt

        Catch ex As Exception
            LogToFile(ex)

            ' Nothing is returned when creating the client, the call or reading the XML throws.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Kills the process and waits up to 5000 ms for it to exit. True means only that Kill did not
    ''' throw. Errors such as access denied or a process that has already exited are logged and
    ''' return False.
    ''' </summary>
    Private Shared Function TerminaProcesso(proc As Process) As Boolean

        Try
            proc.Kill()
            proc.WaitForExit(5000)
            Return True
        Catch ex As Exception
            LogToFile(ex)
            Return False
        End Try

    End Function

#End Region

#Region "Servizi"

    ''' <summary>
    ''' Returns True only when the WMI object reports Started not equal to "True" and State equal to
    ''' "Stopped", meaning the service is stopped. Under Option Compare Text both comparisons ignore
    ''' case.
    ''' </summary>
    Public Shared Function CheckService(ServiceName As String) As Boolean
        Dim query As String = String.Format("Win32_Service.Name='{0}'", ServiceName)
        Dim mngService As New ManagementObject(query)

        If Not IsNothing(mngService) Then
            If mngService("Started").ToString <> "True" And mngService("State").ToString = "Stopped" Then
                Return True
            Else
                Return False
            End If
        End If

    End Function
    ''' <summary>
    ''' Invokes the WMI StopService method only when the service reports Started="True". A nonzero
    ''' ReturnValue is thrown as an exception carrying that code. The stop is requested without
    ''' waiting for the Stopped state.
    ''' </summary>
    Public Shared Sub StopService(ServiceName As String)
        Dim query As String = String.Format("Win32_Service.Name='{0}'", ServiceName)
        Dim mngService As New ManagementObject(query)

        If mngService("Started").ToString = "True" Then
            Dim inParams As ManagementBaseObject
            inParams = mngService.GetMethodParameters("StopService")

            Dim stopReqState As Integer
            stopReqState = CInt(mngService.InvokeMethod("StopService", inParams, Nothing)("ReturnValue"))

            If stopReqState <> 0 Then
                Throw New Exception("STOP Failed with Error Code: " & CStr(stopReqState))
            End If
        End If

    End Sub
#End Region

#Region "Commonzip"
    ''' <summary>
    ''' Extracts every entry into UnzipToFolder, keeping only Path.GetFileName of each entry. For
    ''' example, "a/b/c.txt" lands as c.txt, and entries sharing a file name overwrite each other
    ''' through FileMode.Create. On error it closes any open streams and returns False; files
    ''' already written remain on disk.
    ''' </summary>
    Public Shared Function Unzip(zipFile As String, UnzipToFolder As String) As Boolean
        Dim zippedFS As ICSharpCode.SharpZipLib.Zip.ZipInputStream = Nothing
        Dim outStream As System.IO.FileStream = Nothing
        Dim filewriter As System.IO.BinaryWriter = Nothing
        Try


            ' New Byte(2048) declares an upper bound of 2048, so the buffer holds 2049 bytes and
            ' index 2048 is its last element.
            Dim buffer As Byte() = New Byte(2048) {}
            buffer(2048) = CByte(0)

            zippedFS = New ICSharpCode.SharpZipLib.Zip.ZipInputStream(File.OpenRead(zipFile))

            zippedFS.Password = ZipPassword

            Dim ze = zippedFS.GetNextEntry

            Do While ze IsNot Nothing
                outStream = New System.IO.FileStream(Path.Combine(UnzipToFolder, Path.GetFileName(ze.Name)), FileMode.Create)
                filewriter = New System.IO.BinaryWriter(outStream, System.Text.Encoding.ASCII)

                ' Read returns 0 at the end of the current entry, not of the archive; GetNextEntry
                ' then advances to the next entry.
                Dim r As Integer = zippedFS.Read(buffer, 0, buffer.GetLength(0))

                While r > 0
                    filewriter.Write(buffer, 0, r)
                    r = zippedFS.Read(buffer, 0, buffer.GetLength(0))
                End While

                outStream.Close()
                filewriter.Close()

                ze = zippedFS.GetNextEntry()
            Loop
            zippedFS.Close()

            Return True
        Catch ex As Exception
            If outStream IsNot Nothing Then outStream.Close()
            If filewriter IsNot Nothing Then filewriter.Close()

            If zippedFS IsNot Nothing Then
                zippedFS.CloseEntry()
                zippedFS.Close()
            End If

            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads every entry into memory as a name plus bytes, with the array sized from the entry's
    ''' declared Size. An entry of Size 0 gets a zero-length array. Any error returns Nothing rather
    ''' than a partial list.
    ''' </summary>
    Public Shared Function GetZippedFiles(zipFile As String, Optional UsePassword As Boolean = True) As List(Of MyZippedFile)
        Dim mFile As MyZippedFile
        Try

            Dim zippedFS As New ICSharpCode.SharpZipLib.Zip.ZipInputStream(File.OpenRead(zipFile))

            Dim lRet As New List(Of MyZippedFile)
            If UsePassword Then zippedFS.Password = ZipPassword

            Dim ze = zippedFS.GetNextEntry
            Do While Not IsNothing(ze)
                ReDim mFile.arrByte(ze.Size - 1)
                zippedFS.Read(mFile.arrByte, 0, mFile.arrByte.GetLength(0))
                mFile.Name = ze.Name
                lRet.Add(mFile)
                ze = zippedFS.GetNextEntry()
            Loop
            zippedFS.Close()

            Return lRet

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes the named entries in a single update, which is committed only when every name was
    ''' found. Example: deleting ["a.txt","b.txt"] when only a.txt exists gives d=1, not 2, so
    ''' AbortUpdate leaves the archive untouched and False is returned. An empty list performs no
    ''' update and returns False.
    ''' </summary>
    Public Shared Function DelFromZippedFiles(zipFile As String, lFilesToDelete As List(Of String)) As Boolean
        Dim z As ICSharpCode.SharpZipLib.Zip.ZipFile = Nothing
        Try
            z = New ICSharpCode.SharpZipLib.Zip.ZipFile(zipFile)
            If lFilesToDelete.Count > 0 Then
                z.Password = ZipPassword
                Dim d As Long = 0
                z.BeginUpdate()
                For Each filename As String In lFilesToDelete
                    Dim f As ICSharpCode.SharpZipLib.Zip.ZipEntry
                    f = z.GetEntry(filename)
                    If f IsNot Nothing Then
                        z.Delete(filename)
                        d += 1
                    End If
                Next

                If d = lFilesToDelete.Count Then
                    z.CommitUpdate()
                    z.Close()
                    Return True
                Else
                    z.AbortUpdate()
                    z.Close()
                    Return False
                End If
            End If
        Catch ex As Exception
            If z IsNot Nothing Then z.AbortUpdate()
            Return False
        Finally
            If z IsNot Nothing Then z.Close()
        End Try

    End Function

    ''' <summary>
    ''' Writes each listed file into a new archive, Deflated at level 9, with Zip64 off and
    ''' ZipPassword applied, storing the file name only. File.Create truncates any existing file at
    ''' ZipFileName. On error the partial archive is deleted and False is returned.
    ''' </summary>
    Public Shared Function CreateZipFile(ZipFileName As String, FilesToZip As String()) As Boolean


        Dim s As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(ZipFileName))

        Try
            s.SetLevel(9)

            s.UseZip64 = ICSharpCode.SharpZipLib.Zip.UseZip64.Off
            s.Password = ZipPassword
            Dim arrByte() As Byte
            Dim e As ICSharpCode.SharpZipLib.Zip.ZipEntry

            For Each sFileToZip As String In FilesToZip
                Dim tail As String = sFileToZip.Substring(sFileToZip.Length - 4, 2)

                Dim FS As FileStream = File.OpenRead(sFileToZip)
                ' VB array bounds are inclusive, so an upper bound of FS.Length - 1 gives exactly
                ' FS.Length bytes.
                ReDim arrByte(FS.Length - 1)

                FS.Read(arrByte, 0, arrByte.Length)

                e = New ICSharpCode.SharpZipLib.Zip.ZipEntry(Path.GetFileName(sFileToZip))
                e.CompressionMethod = ICSharpCode.SharpZipLib.Zip.CompressionMethod.Deflated
                FS.Close()
                s.PutNextEntry(e)
                s.Write(arrByte, 0, arrByte.Length)

            Next

            s.Finish()
            s.Close()


            Return True
        Catch ex As Exception

            s.Finish()
            s.Close()

            If File.Exists(ZipFileName) Then Kill(ZipFileName)

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Produces the same archive format as the path overload, but takes content from in-memory
    ''' MyZippedFile values such as those GetZippedFiles returns, so an archive can be read, altered
    ''' and rewritten. UsePassword=False writes it without encryption.
    ''' </summary>
    Public Shared Function CreateZipFile(ZipFileName As String, FilesToZip As List(Of MyZippedFile), Optional UsePassword As Boolean = True) As Boolean
        Dim s As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(ZipFileName))
        Dim ze As ICSharpCode.SharpZipLib.Zip.ZipEntry

        Try
            s.SetLevel(9)

            s.UseZip64 = ICSharpCode.SharpZipLib.Zip.UseZip64.Off
            If UsePassword Then s.Password = ZipPassword

            For Each f As MyZippedFile In FilesToZip

                ze = New ICSharpCode.SharpZipLib.Zip.ZipEntry(Path.GetFileName(f.Name))
                ze.CompressionMethod = ICSharpCode.SharpZipLib.Zip.CompressionMethod.Deflated

                s.PutNextEntry(ze)
                s.Write(f.arrByte, 0, f.arrByte.Length)

            Next
            s.Finish()
            s.Close()


            Return True
        Catch ex As Exception

            s.Finish()
            s.Close()

            If File.Exists(ZipFileName) Then Kill(ZipFileName)

            Return False
        End Try

    End Function
#End Region

#Region "Audio/Lame"
    ''' <summary>
    ''' Runs the LAME encoder found in _AudioPath with "--preset 8" on InputFile, writing
    ''' OutputFile. Success is judged only by whether OutputFile exists afterwards, not by the
    ''' encoder's exit code.
    ''' </summary>
    Public Shared Function CompressToMp3(InputFile As String, ByRef OutputFile As String) As Boolean
        Try

            Dim sBitrate As String = "--preset 8"
            Dim myProcess As New System.Diagnostics.Process

            myProcess.StartInfo.FileName = Path.Combine(CommonFunction._AudioPath, CommonFunction._LameEncoderFileName)
            'lame --preset 8 c:\wavefile\bibl22.wav A:\bibl22.mp3
            myProcess.StartInfo.Arguments = " " & sBitrate & " """ & InputFile & """ """ & OutputFile & """ "

            myProcess.StartInfo.CreateNoWindow = True
            myProcess.StartInfo.UseShellExecute = False
            myProcess.StartInfo.RedirectStandardOutput = True
            myProcess.StartInfo.RedirectStandardError = True

            myProcess.Start()

            ' Standard error is drained line by line until LAME closes it. DoEvents pumps the
            ' Windows Forms message loop between lines, so the UI keeps responding during
            ' encoding.
            Do While Not myProcess.StandardError.EndOfStream
                myProcess.StandardError.ReadLine()
                System.Windows.Forms.Application.DoEvents()

            Loop

            ' Reached only after the error stream has closed, so the wait is normally short.
            myProcess.WaitForExit()
            myProcess.Dispose()

            If File.Exists(OutputFile) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            LogToFile(ex)
            Return False
        End Try

    End Function

#End Region

End Class

' Runs the connection and device check as the DoWork handler of a BackgroundWorker, so it runs on
' a worker thread. It logs PC details and reads server settings. It compares the hash of its own
' executable with the one the server publishes. It then measures download, upload, 30 timed calls,
' webcam selection, photo capture and a microphone recording, rating each 1 to 3 or with a
' negative code on failure. The first results upload returns an id, and photos, audio and the AV
' ratings are filed under it. Progress codes mark each stage, and cancellation is checked between
' stages. Failure exits set e.Result to False, which Finally turns into e.Cancel before it
' replaces Result with six ratings.
Option Compare Text

Imports System.Threading
Imports Newtonsoft.Json
Imports System.IO
Imports EsameOnline.CommonFunction
Imports System.ComponentModel

Partial Public Class TestConnection
    Inherits System.Windows.Forms.Form


#Region "Thread Background Operativo"

    Private Sub TestConnection_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwTest.DoWork

        Dim wsResult As Integer
        Dim wsResultString As String = ""
        Dim serverTime As Date
        Dim DownloadTime, DownloadRating, UploadTime, UploadRating As Integer
        Dim ConnStability As Integer
        Dim minImageDistance As Integer()
        Dim totImageDistance, resVideoCapturePhase, resAudioCaptureetime, VoteAudio As Integer
        Dim bytesAudio As Byte() = Nothing
        Dim resIdProvaVal As Integer
        Dim WebCamSel As String = ""
        Dim BytesPerSec As Long
        Dim HashBackDown As String
        Dim test_time, End_Time As Date
        Dim TimeDiff As TimeSpan
        Dim i, ns, j As Integer

        ' The shared connection flag is cleared at the start of every run.
        ConnStatus = False
        ' Set to True first so that Finally can tell a normal run from one that left through a
        ' failure path that set it to False.
        e.Result = True          ' Default result
        LogToFile("Avvio Test di connessione al Server")


        Try

            ' All of the PC facts are read inside one Try, so a failure reading the screen, drive
            ' C or memory only logs the error and the test continues.
            Dim ScreenHeight As Integer = My.Computer.Screen.Bounds.Height
            Dim ScreenWidth As Integer = My.Computer.Screen.Bounds.Width
            Dim AppCulture As System.Globalization.CultureInfo = My.Application.Culture
            Dim AppUICulture As System.Globalization.CultureInfo = My.Application.UICulture
            Dim DiskFreeSpace As Double = My.Computer.FileSystem.GetDriveInfo("c").AvailableFreeSpace / 1024 / 1024 / 1024
            ' Each step divides by 1024 and rounds to a whole number. For example, 17179869184
            ' bytes becomes 16777216, then 16384, then 16 GB.
            Dim TotalRAM As Integer = CInt(CInt(CInt(My.Computer.Info.TotalPhysicalMemory / 1024) / 1024) / 1024)
            Dim appVersion As String = System.Windows.Forms.Application.ProductVersion

            ' log
            LogToFile("# INFO PC:")

            Dim so_version As String = My.Computer.Info.OSVersion
            Dim so_name As String = My.Computer.Info.OSFullName

            LogToFile("Versione Software: " + appVersion)
            LogToFile("Sistema Operativo: " + so_name + " " + so_version)
            LogToFile("RAM di sistema: " + TotalRAM.ToString() + " GB")
            LogToFile("Monitor principale: " & ScreenWidth & "x" & ScreenHeight)
            LogToFile("Cultura d'installazione / interfaccia: " & AppCulture.ToString & " - " & AppUICulture.ToString)
            LogToFile("Spazio libero su disco C:/: " & DiskFreeSpace.ToString & " GB")
            LogToFile("# ----------")
        Catch ex As Exception
            LogToFile("Errore durante la raccolta informazioni PC:")
            LogToFile(ex.Message & " - " & ex.StackTrace)
        End Try

        ' The MAC address read here goes with every TestDownload, TestUpload, TestConnection and
        ' results call below.
        Dim macAddress As String = getMacAddress()
        LogToFile("Macaddress: " + macAddress)

        ' *****************************************************
        ' ****** Verifica modalita di installazione
        ' *****************************************************
        Try
        ' This client object is created once and used for every web service call that follows,
        ' including attachments and the AV results.
        Dim objService As ServiceReference.ProveValutativeWSSoapClient = New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", _wsAddress)
        objService.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 30)         ' 30sec
        ' The heartbeat value is only taken when the setting text is numeric; otherwise
        ' TimeoutHeartbeat keeps the value it already had.
        wsResult = objService.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "TIMEOUT_HEARTBEAT", wsResultString)
        If IsNumeric(wsResultString) Then TimeoutHeartbeat = CType(wsResultString, Integer)
        ' Il test col telefono (webcam esterna) si fa se il servizio lo chiede.
        If objService.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "WEBCAM_ESTERNA", wsResultString) = 0 Then ExternalWebcamEnabled = (wsResultString = "1")
        ' From here on, each call may take twice the heartbeat. For example, a setting of "30"
        ' allows 60 seconds, which is enough for the large download and upload calls.
        objService.InnerChannel.OperationTimeout = New TimeSpan(0, 0, TimeoutHeartbeat * 2)    '60 sec
        Try
            serverTime = objService.GetServerTime(Nothing)
        Catch ex As Exception
            LogToFile("Impossibile raggiungere il server: " + _wsAddress)
            LogToFile(ex.Message & " - " & ex.StackTrace)
            MsgBox("Impossibile raggiungere il server. Verificare la connessione internet e riprovare più tardi.", vbInformation, "Attenzione")
            Exit Sub
        End Try


            ' *****************************************************
            ' confronto versione
            ' *****************************************************

            '*** controllo data ora client
            '*** NB Questo check ha senso solo se è sospeso l'aggiornamento automatico delle ora del PC, 
            '*** altrimenti lo scroll di 5 minuti porta il PC ad aggiornare la data e non ha senso il controllo
            Dim clientTime As DateTime = Now
            ' The offset is positive when the client clock is ahead. For example, a client at
            ' 10:05:00 against a server at 10:00:00 gives +5 minutes.
            ServerDT_Diff = clientTime.Subtract(serverTime)

            ' The running executable's bytes are hashed with the same Hash routine, and the result
            ' is compared with the HASHDOWNLOADCLIENT setting text.
            Dim clientVersion As Byte() = File.ReadAllBytes(Application.ExecutablePath)
            Dim HashClientVersion As String = Hash(clientVersion)

            Try
                wsResult = objService.GetValoreImpostazione(Nothing, CommonFunction.GetWsToken(), "HASHDOWNLOADCLIENT", wsResultString)
            Catch ex As Exception
                LogToFile("Impossibile contattare i web service di verifica della versione")
                LogToFile(ex.Message & " - " & ex.StackTrace)
                MsgBox("Impossibile raggiungere il server. Verificare la connessione internet e riprovare più tardi.", vbInformation, "Attenzione")
                e.Result = False
                Exit Sub
            End Try

            ' A zero return code means the setting was read. Any other code, like a hash mismatch,
            ' ends the run with e.Result False.
            If wsResult = 0 Then
                HashBackDown = wsResultString
                If HashClientVersion <> HashBackDown Then
                    LogToFile("La versione del software in uso sembra non essere aggiornata, l'operazione di download aggiornamento fallita.")
                    MsgBox("La versione del Client installata sembra non essere aggiornata, è necessario procedere con l'aggiornamento prima di proseguire, connettersi al sito e provare a scaricare l'aggiornamento automatico", vbInformation, "Attenzione")
                    e.Result = False
                    Exit Sub
                End If
            Else
                LogToFile("Errore nella verifica della versione: Return Code=" & wsResult)
                MsgBox("Errore durante la verifica dell'ultima versione disponibile", vbInformation, "Attenzione")
                e.Result = False
                Exit Sub
            End If

            ' --------------------
            ' Azzeramento MR
            Dim myStopWatch As Stopwatch = Nothing

            ' Percentage 0 with no state is the first report, sent after the version check and
            ' before any measurement.
            GetWorker().ReportProgress(0, Nothing)
            If GetWorker().CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If


            ' *************************
            ' ****** TEST 1 - DOWNLOAD
            ' *************************
            LogToFile("Esecuzione test di Download")
            Try
                Dim bytesDownload As Byte()
                bytesDownload = Nothing
                myStopWatch = Stopwatch.StartNew()
                ' The stopwatch covers only the service call, so writing the file below does not
                ' count in the download time.
                bytesDownload = objService.TestDownload(login_id, password_cifrata, macAddress)
                myStopWatch.Stop()
                ' The downloaded bytes are saved because the upload test reads this file back as
                ' its payload.
                File.WriteAllBytes(Path.Combine(Application.StartupPath, My.Resources.FileTestDownload), bytesDownload)
                'dato il tempo di riposta che ne deriva si accettata tempo "minimum", int. a 1 sec
                DownloadTime = myStopWatch.ElapsedMilliseconds
                ' The elapsed time is raised to 1 s when below a second. For example, 512000 bytes
                ' in 2.5 s gives 204800 B/s, which is 200 KB/s after the division below, rating 2.
                BytesPerSec = bytesDownload.Length / IIf(myStopWatch.Elapsed.TotalSeconds < 1, 1, myStopWatch.Elapsed.TotalSeconds)
                'in Kbytes
                BytesPerSec = BytesPerSec / 1024
            Catch ex As Exception
                myStopWatch.Stop()
                LogToFile("Sessione di test conclusa per problemi di connessione durante il ciclo in " & myStopWatch.ElapsedMilliseconds)
                ' Whether or not the message contains "critical error", BytesPerSec stays at or
                ' below zero here, so any failed download ends with rating -1.
                If ex.Message.ToLower.Contains("critical error") Then
                    BytesPerSec = -1
                End If
            End Try

            If BytesPerSec > 0 Then
                ' BytesPerSec is a whole number of KB/s, so these three cases cover every positive
                ' value. 50 and 250 both rate 2, and 251 rates 3.
                Select Case BytesPerSec
                    Case Is < 50
                        DownloadRating = 1 'Basso"
                    Case 50 To 250
                        DownloadRating = 2 'Normale"
                    Case Is > 250
                        DownloadRating = 3 'Alto"
                End Select
            Else
                DownloadRating = -1
            End If
            LogToFile("Stato Download: " & DownloadRating & " - Velocita' in Kbytes: " & BytesPerSec & " KB/s")
            ' Negative percentages mark finished stages: -1 download, -2 upload, -3 stability, -4
            ' video, -5 audio, -6 webcam ready, -7 photo phase over, -9 countdown done.
            GetWorker().ReportProgress(-1, DownloadRating)
            If GetWorker().CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If


            ' ***********************
            ' ****** TEST 2 - UPLOAD
            ' ***********************
            LogToFile("Esecuzione test di Upload")

            ' Reset so that a failed upload cannot carry the download speed into the upload
            ' rating.
            BytesPerSec = 0
            Try
                Dim bytesUpload As Byte()
                ' The payload is the file saved by the download step, so both tests move the same
                ' number of bytes.
                bytesUpload = File.ReadAllBytes(Path.Combine(Application.StartupPath, My.Resources.FileTestDownload))
                myStopWatch = Stopwatch.StartNew()
                wsResult = objService.TestUpload(login_id, password_cifrata, macAddress, bytesUpload)
                myStopWatch.Stop()
                UploadTime = myStopWatch.ElapsedMilliseconds
                BytesPerSec = bytesUpload.Length / IIf(myStopWatch.Elapsed.TotalSeconds < 1, 1, myStopWatch.Elapsed.TotalSeconds)
                'in Kbytes
                BytesPerSec = BytesPerSec / 1024
            Catch ex As Exception
                myStopWatch.Stop()
                UploadTime = myStopWatch.ElapsedMilliseconds
                LogToFile("Sessione di test conclusa per problemi di connessione durante il ciclo in " & myStopWatch.ElapsedMilliseconds)
                If ex.Message.ToLower.Contains("critical error") Then
                    BytesPerSec = -1
                End If
            End Try

            If BytesPerSec > 0 Then
                ' Upload uses wider bands than download: below 30 KB/s rates 1, 30 to 300 rates 2,
                ' and above 300 rates 3.
                Select Case BytesPerSec
                    Case Is < 30
                        UploadRating = 1       'Basso"
                    Case 30 To 300
                        UploadRating = 2       'Normale"
                    Case Is > 300
                        UploadRating = 3       'Alto"
                End Select
            Else
                UploadRating = -1
            End If
            LogToFile("Stato Upload: " & UploadRating & " - Velocita' in Kbytes: " & BytesPerSec & " KB/s")
            GetWorker().ReportProgress(-2, UploadRating)
            If GetWorker().CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If


            ' ******************************************************
            ' ************* WEBCAM AUTHORIZATION ****************
            ' controllo se c'è bisogno di settare una preferita 
            ' ******************************************************
            Dim bIsWebCamSelected As Boolean = False
            Try

                test_time = Now
                ' A device name saved in the config takes priority. It must match a name listed in
                ' the combo exactly, or no webcam counts as selected.
                WebCamSel = getConfigAttrib("WindowsVideoDeviceName", "")
                ' The combo box is never shown. It is only filled with the available devices so
                ' that one can be selected and passed to CameraSelect_AF.
                Dim cboS As New ComboBox
                LoadCboWebcam_AF(cboS)

                If (WebCamSel IsNot Nothing AndAlso WebCamSel.Length > 0) Then
                    For j = 0 To cboS.Items.Count - 1
                        If cboS.Items(j).ToString() = WebCamSel Then
                            cboS.SelectedItem = cboS.Items(j)
                            CameraSelect_AF(cboS)
                            setConfigAttrib("WindowsVideoDeviceName", cboS.SelectedItem.ToString())
                            bIsWebCamSelected = True
                            Exit For
                        End If

                    Next
                Else
                    ' With no saved name, a lone device is accepted as it is. Two or more devices,
                    ' or none, leave the selection unset and fail the step.
                    If (cboS.Items.Count = 1) Then
                        WebCamSel = cboS.Items(0).ToString()
                        bIsWebCamSelected = True
                    Else
                        bIsWebCamSelected = False
                    End If
                End If

                End_Time = Now
                TimeDiff = End_Time.Subtract(test_time)
                LogToFile("Controllo selezione webcam: Selezione webcam=" & bIsWebCamSelected.ToString() & " WEBCAM: " & WebCamSel & " Tempo trascorso: " & TimeDiff.TotalSeconds)

                ' Success also requires that the lookup and selection took at most 10 seconds.
                ' Both failure branches throw so that the Catch below shows the message and ends
                ' the run.
                If (bIsWebCamSelected And TimeDiff.TotalSeconds <= 10) Then
                    GetWorker().ReportProgress(-6, Nothing)
                    Application.DoEvents()

                ElseIf Not bIsWebCamSelected Then

                    LogToFile("Impossibile settare la webcam richiesta dal sistema : " & WebCamSel)
                    Throw New Exception("operation timeout")

                Else
                    LogToFile("Selezione webcam terminata il tempo massimo di attesa=" & TimeDiff.TotalSeconds.ToString() & " Webcam:" & WebCamSel)
                    Throw New Exception("operation timeout")
                End If

            Catch ex As Exception
                End_Time = Now
                TimeDiff = End_Time.Subtract(test_time)
                LogToFile("ERRORE configurazione webcam=" & WebCamSel & "  Selezione webcam=" & bIsWebCamSelected.ToString() & " Tempo trascorso: " & TimeDiff.TotalSeconds)
                LogToFile("Impossibile settare la webcam richiesta dal sistema : " & WebCamSel)
                MsgBox("Configurazione webcam terminata per tempo massimo di attesa scaduto, riprovare più tardi, se il problema dovesse persistere chiamare l'assistenza", vbInformation, "Attenzione")
                LogToFile(ex.Message & " - " & ex.StackTrace)
                e.Result = False
                Exit Sub
            End Try

            ' *****************************************************************
            ' **** Controllo richiesta di cancellazione nell'ordine dei thread
            If (GetWorker().CancellationPending) Then
                e.Cancel = True
                Exit Sub
            End If


            ' ******************************************************************
            ' ****** TEST 3 - Connessione Stabile PING con intervallo 1 secondo
            ' ******************************************************************
            LogToFile("Esecuzione test di connessione stabile per 30 secondi")

            ' Thirty slots, one for each call, filled in order with index i.
            Dim delays(29) As Long
            For i = 0 To 29
                Try
                    myStopWatch = Stopwatch.StartNew()
                    ' TestConnection is called back to back. The 1 second interval in the heading
                    ' is not enforced in the loop.
                    wsResult = objService.TestConnection(login_id, password_cifrata, macAddress)
                    myStopWatch.Stop()
                Catch ex As Exception
                    myStopWatch.Stop()
                    LogToFile("Sessione di test conclusa per problemi di connessione durante il ciclo in " & myStopWatch.ElapsedMilliseconds)
                End Try

                ' The delay is stored even when the call threw, so a failed call counts with the
                ' time spent until the error.
                delays(i) = myStopWatch.ElapsedMilliseconds
                ' !!! Update the UI to report progress. 
                Dim progressInfo As List(Of Object) = New List(Of Object)
                ' The "BARRACALLWS" tag at index 0 lets these reports, whose percentage runs from
                ' 1 to 30, be told apart from the photo and countdown reports that reuse small
                ' positive values.
                progressInfo.Add("BARRACALLWS")

                ' !!! Aggiornamento barra percentuale
                GetWorker().ReportProgress(
                        i + 1,
                        progressInfo
                    )


                If (GetWorker().CancellationPending) Then
                    e.Cancel = True
                    Exit Sub
                End If
            Next

            ' The thirty delays are sent as one text joined by semicolons, for example
            ' "120;98;134;...".
            Dim ConnStatusxml As String = String.Join(";", Array.ConvertAll(delays, Function(value) value.ToString()))

            ' Average above 900 ms rates 1, from 700 up to 900 rates 2, below 700 rates 3.
            If delays.Average() > 900 Then
                ConnStability = 1
            ElseIf delays.Average() >= 700 And delays.Average() <= 900 Then
                ConnStability = 2
            ElseIf delays.Average() < 700 Then
                ConnStability = 3
            End If

            LogToFile("Stabilita connessione: " & ConnStability & " Tempo medio di risposta: " & delays.Average())

            GetWorker().ReportProgress(-3, ConnStability)

            LogToFile("Invio risultati preliminari al server")
            ' ****************************************************
            ' Invio risultati preliminari al server
            ' ****************************************************
            Try

                ' The returned value is the id under which every later attachment and the AV
                ' results are filed.
                resIdProvaVal = objService.InvioRisultatiTestConnessione(
                                  login_id, password_cifrata, Now, macAddress, DownloadTime, DownloadRating, UploadTime, UploadRating,
                                  ConnStatusxml, ConnStability
                              )

            Catch ex As Exception
                LogToFile("Errore invio avvenuto--Errore primo tentativo")
                LogToFile(ex.Message & " - " & ex.StackTrace)
                ' A single retry follows a 500 ms pause. A second failure ends the run with
                ' e.Result False.
                Thread.Sleep(500)
                Try
                    resIdProvaVal = objService.InvioRisultatiTestConnessione(
                                        login_id, password_cifrata, Now, macAddress, DownloadTime, DownloadRating, UploadTime, UploadRating,
                                        ConnStatusxml, ConnStability
                                    )
                Catch ex2 As Exception
                    LogToFile("Errore invio avvenuto--Errore ripetuto")
                    LogToFile(ex2.Message & " - " & ex2.StackTrace)
                    MsgBox("Impossibile contattare il Server per rilevare dati di test dela connessione. Verificare la connessione internet e riprovare più tardi.", vbInformation, "Attenzione")
                    e.Result = False
                    Exit Sub
                End Try

            End Try


            ' ******************************************************************
            ' ******* Correzione problemi PortAudio
            ' ******************************************************************
            If (GetWorker().CancellationPending) Then
                e.Cancel = True
                Exit Sub
            End If
            Dim AudioSelected As String = getConfigAttrib("WindowsAudioDeviceId", "")
            LogToFile("Dispositivo audio selezionato: " & AudioSelected)

            Try
                Try
                    ' Any recording still running is stopped first, and errors from that stop are
                    ' ignored, so that StartAudioRecord begins with a new capture.
                    StopAudioRecord()
                Catch ex As Exception
                End Try
                ' The recording started here keeps running through the photo test and the 10
                ' second countdown until it is stopped below. A new level list is created for this
                ' run.
                StartAudioRecord()
                SetImpostazioneAudio = True
                myAudioLevels = New List(Of Integer)
                Application.DoEvents()
            Catch ex As Exception
                LogToFile("Errore nell'impostazione del dispositivo audio predefinito")
                LogToFile(ex.Message & " - " & ex.StackTrace)
                MsgBox("Errore nell'impostazione del dispositivo audio predefinito", vbInformation, "Attenzione")
                e.Result = False
                Exit Sub
            End Try


            If (GetWorker().CancellationPending) Then
                e.Cancel = True
                Exit Sub
            End If


            ' ******************************************************************
            ' ****** TEST 4 - Cattura immagine video dalla webcam
            ' ******************************************************************
            LogToFile("Esecuzione test - Cattura immagine video dalla webcam")

            Dim nfalseimagesfile As Integer = 0
            Dim nfalseimagesfr As Integer = 0

            Try
                'acquisizione immagine
                minImageDistance = New Integer(9) {}
                totImageDistance = 0

                ' Ten rounds. Each round's stopwatch covers both the capture attempts and the
                ' upload of the frame, but not the 500 ms pause at the end of the round.
                For ns = 1 To 10
                    ImgFullVideoFrame = Nothing
                    Dim nf = 0
                    myStopWatch = Stopwatch.StartNew()
                    ' Two capture attempts at most, nf 0 and 1, with a 250 ms pause before the
                    ' second.
                    While ImgFullVideoFrame Is Nothing And nf <= 1
                        Application.DoEvents()
                        If (nf > 0) Then
                            Thread.Sleep(250)
                            Application.DoEvents()
                        End If
                        test_time = Now
                        ImgFullVideoFrame = TakeSnapShot()
                        End_Time = Now
                        TimeDiff = End_Time.Subtract(test_time)
                        LogToFile("Cattura test numero " & ns & " tentativo: " & nf & " Tempo trascorso: " & TimeDiff.TotalSeconds)
                        nf = nf + 1
                    End While
                    Application.DoEvents()
                    If (Not ImgFullVideoFrame Is Nothing) Then
                        'inviodell'immagine video x misurazione tempi
                        test_time = Now
                        ' Attachment kind 1 is a photo, and the round number ns is its sequence
                        ' under resIdProvaVal.
                        wsResult = objService.InvioAllegatoTestConnessione(resIdProvaVal, ns, 1, ImgFullVideoFrame)
                        End_Time = Now
                        TimeDiff = End_Time.Subtract(test_time)
                        LogToFile("Cattura test numero " & ns & " - Invio immagine, tempo trascorso: " & TimeDiff.TotalSeconds)
                        myStopWatch.Stop()

                        ' The round time goes in slot ns-1. A failed capture stores -1. Slots for
                        ' rounds that are never reached stay 0 and are sent that way.
                        minImageDistance(ns - 1) = myStopWatch.ElapsedMilliseconds
                        totImageDistance += myStopWatch.ElapsedMilliseconds

                    Else
                        myStopWatch.Stop()
                        LogToFile("Cattura test numero " & ns & " - Impossibile scattare la fotografia durante il tentativo in " & myStopWatch.ElapsedMilliseconds)
                        minImageDistance(ns - 1) = -1
                        totImageDistance += -1
                        nfalseimagesfile = nfalseimagesfile + 1
                    End If

                    Dim progressInfo As List(Of Object) = New List(Of Object)
                    progressInfo.Add("BARRAFOTO")
                    progressInfo.Add(ImgFullVideoFrame)
                    '
                    GetWorker().ReportProgress(
                            ns,
                            progressInfo
                        )

                    'controllo singola immagine nera
                    If IsInvalidImage(ImgFullVideoFrame) Then
                        nfalseimagesfr += 1
                        LogToFile("Cattura test numero " & ns & " - Immagine nera controllo singola presa")
                    End If
                    Thread.Sleep(500)

                    ' The loop stops at the first round with no frame. A frame that IsInvalidImage
                    ' rejects is only counted, and the loop continues.
                    If nfalseimagesfile >= 1 Then
                        Exit For
                    End If

                    'Controllo di richiesta cancellazione thread-BackGroundWorker
                    If (GetWorker().CancellationPending) Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Next

            Catch ex As Exception
                myStopWatch.Stop()
                If ex.Message.ToLower.Contains("critical error") Then
                    LogToFile("Sessione di test conclusa per problemi di connessione durante il ciclo in " & myStopWatch.ElapsedMilliseconds)
                    totImageDistance = -1
                End If
            Finally
                ' Report -7 is sent whether the loop finished, stopped early or threw. An exit for
                ' cancellation passes through here too.
                GetWorker().ReportProgress(-7, Nothing)
                Application.DoEvents()
            End Try

            ' The ratings count only a clean run. For example, ten rounds of 900 ms add up to 9000
            ' ms and rate 2. Any rejected frame gives -2. A missing frame or a critical error
            ' gives -1.
            If totImageDistance > 0 And nfalseimagesfile < 1 And nfalseimagesfr < 1 Then
                Select Case totImageDistance
                    Case Is < 2000
                        resVideoCapturePhase = 3 'Alta"
                    Case 2000 To 13000
                        resVideoCapturePhase = 2 'Media"
                    Case Is > 13000
                        resVideoCapturePhase = 1 'Bassa"
                End Select
            ElseIf nfalseimagesfr >= 1 Then
                resVideoCapturePhase = -2
            Else
                resVideoCapturePhase = -1
            End If

            LogToFile("Risultato test cattura video: " & resVideoCapturePhase & " - Velocita' in ms: " & totImageDistance)
            GetWorker().ReportProgress(-4, resVideoCapturePhase)

            If (GetWorker().CancellationPending) Then
                e.Cancel = True
                Exit Sub
            End If


            '***** UI Load Simulation for test
            LogToFile("Simulazione attesa per caricamento UI")
            ' The count goes from 10 down to 1, one second each, under the "COUNTDOWN" tag. This
            ' lengthens the recording started earlier.
            For ns = 10 To 1 Step -1
                Dim progressInfo As List(Of Object) = New List(Of Object)
                progressInfo.Add("COUNTDOWN")
                ' !!! Aggiornamento barra percentuale in immagini info
                GetWorker().ReportProgress(
                                ns,
                                progressInfo
                            )

                Thread.Sleep(1000)
                If (GetWorker().CancellationPending) Then
                    e.Cancel = True
                    Exit Sub
                End If
            Next
            'Update Ui
            GetWorker().ReportProgress(-9, Nothing)
            If (GetWorker().CancellationPending) Then
                e.Cancel = True
                Exit Sub
            End If



            '---------------------------------------------------
            '************************************
            'Stop registrazione , check file e passaggio lame

            Try

                ' The recording must be stopped before its file is read. SetImpostazioneAudio is
                ' cleared once capture ends.
                If (IsRecordingAudio) Then
                    StopAudioRecord()
                End If

                SetImpostazioneAudio = False

                ' An empty or missing level list ends the run before any file work, with e.Result
                ' False.
                If myAudioLevels Is Nothing OrElse myAudioLevels.Count = 0 Then
                    LogToFile("Filtro cattura audio non inizializzato")
                    MsgBox("Impossibile rilevare il microfono, verificare che nessun applicazione sia aperta durante l'utilizzo del software", vbInformation, "Attenzione")
                    e.Result = False
                    Exit Sub
                End If

                myStopWatch = Stopwatch.StartNew()
                'conversione in mp3: sampling rates:8000, 11025, 12000, 16000, 22050, 24000, 32000, 44100
                Dim audioFileName As String = CommonFunction.AudioFile
                bytesAudio = File.ReadAllBytes(audioFileName)

                'Compressione audio con esportazione file
                File.WriteAllBytes(Replace(audioFileName, ".wav", ".mp3"), bytesAudio)

                Dim ImgFileWave As Byte() = Nothing
                Dim AudioWave As List(Of Single) = Nothing
                ' The conversion runs only when the .mp3 copy above could be written. Each missing
                ' file along the way sets the result to Audio_microfono_non_rilevato.
                If System.IO.File.Exists(Replace(audioFileName, ".wav", ".mp3")) Then
                    ' LAME riconosce il formato d'ingresso dal nome: la registrazione gli va data come .wav.
                    CommonFunction.CompressToMp3(audioFileName, Replace(audioFileName, ".wav", ".aac"))
                    If System.IO.File.Exists(Replace(audioFileName, ".wav", ".aac")) Then
                        bytesAudio = File.ReadAllBytes(Replace(audioFileName, ".wav", ".aac"))
                        Dim flenVoce As Long = FileLen(Replace(audioFileName, ".wav", ".aac"))
                        ' A converted file of 1000 bytes or less is treated as broken. Larger
                        ' files are turned into a wave picture and samples, and the samples are
                        ' checked.
                        If flenVoce > 1000 Then
                            CommonFunction.getAudioWave(audioFileName, ImgFileWave, AudioWave)
                            resAudioCaptureetime = CommonFunction.VerifyAudioWave(AudioWave)
                            ' A negative verification result is an enDescrTestAudio code. The wave
                            ' bytes are then written next to the .aac as an ".amplify.aac" file,
                            ' and any previous one is deleted first.
                            If resAudioCaptureetime < 0 Then
                                LogToFile("Audio aumentato per segnale audio: " & CType(resAudioCaptureetime, enDescrTestAudio).ToString.Replace("_", " "))
                                Try
                                    If (Not ImgFileWave Is Nothing) Then
                                        File.Delete(Replace(audioFileName, ".wav", ".aac") & ".amplify.aac")
                                        File.WriteAllBytes(Replace(audioFileName, ".wav", ".aac") & ".amplify.aac", ImgFileWave)
                                    Else
                                        LogToFile("ERRORE AUDIO AMPLIFICATO NON GENERATO")
                                    End If
                                Catch ex1 As Exception
                                    LogToFile(ex1)
                                End Try
                            End If
                        Else
                            LogToFile("Dimensione del file temporaneo audio < 1KB " & flenVoce & "B: file compromesso")
                            resAudioCaptureetime = enDescrTestAudio.Audio_microfono_non_rilevato
                        End If
                        File.Delete(Replace(audioFileName, ".wav", ".mp3"))
                    Else
                        resAudioCaptureetime = enDescrTestAudio.Audio_microfono_non_rilevato
                        LogToFile("File audio waw non generato in conversione lame")
                    End If
                Else
                    resAudioCaptureetime = enDescrTestAudio.Audio_microfono_non_rilevato
                    LogToFile("File audio iniziale assente")
                End If

                ' Kind 2 sends bytesAudio. That is the .aac content when conversion produced one,
                ' otherwise the raw recording bytes read above.
                wsResult = objService.InvioAllegatoTestConnessione(resIdProvaVal, 0, 2, bytesAudio)
                ' Kind 4 sends the wave bytes from getAudioWave, only when they were produced. It
                ' goes with the audio of kind 2, both with sequence 0.
                If (Not ImgFileWave Is Nothing) Then
                    wsResult = objService.InvioAllegatoTestConnessione(resIdProvaVal, 0, 4, ImgFileWave)
                End If

                myStopWatch.Stop()

            Catch ex As Exception
                myStopWatch.Stop()
                LogToFile("Invio audio registrazione interrotto dopo: " & ex.Message & " - " & ex.StackTrace)
                LogToFile("Sessione di test conclusa per problemi di connessione durante il ciclo in " & myStopWatch.ElapsedMilliseconds)
                resAudioCaptureetime = enDescrTestAudio.Audio_microfono_non_rilevato
            Finally
                If (IsRecordingAudio) Then
                    StopAudioRecord()
                End If

            End Try

            ' The levels are copied before the field is set to Nothing, so the average is taken
            ' from this local copy.
            Dim myAudioLevelsTmp = New List(Of Integer)
            myAudioLevelsTmp.AddRange(myAudioLevels)
            myAudioLevels = Nothing

            'Calcolo media valori
            Dim AvarageValue As Integer
            AvarageValue = 0
            AvarageValue = myAudioLevelsTmp.Average()

            LogToFile("Audio Level medio per valutazione rumore: " & AvarageValue & " - Valori rilevati: ")

            ' A zero verification result is replaced by the stopwatch time for conversion and
            ' upload. For example, 6200 ms rates 2. Any non-zero result is kept as it is.
            If resAudioCaptureetime = 0 Then resAudioCaptureetime = myStopWatch.ElapsedMilliseconds
            If resAudioCaptureetime > 0 Then
                Select Case resAudioCaptureetime
                    Case Is < 5000
                        VoteAudio = 3
                    Case 5000 To 8000
                        VoteAudio = 2
                    Case Is > 8000
                        VoteAudio = 1
                End Select
                LogToFile("Rating audio: " & VoteAudio & " - Velocita' in ms: " & resAudioCaptureetime)
            Else
                ' A negative code becomes the vote itself, so the server receives the
                ' enDescrTestAudio value instead of a 1 to 3 rating.
                VoteAudio = resAudioCaptureetime
                LogToFile("Rating audio: " & VoteAudio & " - " & CType(resAudioCaptureetime, enDescrTestAudio).ToString.Replace("_", " "))
            End If

            GetWorker().ReportProgress(-5, VoteAudio)
            ' ****************************************************
            ' Invio PRIME 4 FOTO
            ' ****************************************************
            Try
                ' The per-round photo times are joined like the delays, for example
                ' "850;910;-1;0;...". A failure of this last upload is only logged.
                Dim fotoMs As String = String.Join(";", Array.ConvertAll(minImageDistance, Function(x) x.ToString()))
                ' ****************************************************
                ' Invio risultati audio, rumore e pressone foto
                ' ****************************************************
                LogToFile("INVIO RISULTATI AUDIO, RUMORE E PRESSIONE FOTO")

                wsResult = objService.InvioRisultatiTestConnessioneAV(
                                        resIdProvaVal, fotoMs, resVideoCapturePhase,
                                        resAudioCaptureetime, VoteAudio
                                    )

            Catch ex As Exception
                LogToFile("Fallito invio PRIME 4 FOTO e valutazione AUDIO. " & ex.Message & " - " & ex.StackTrace)
            End Try

        Catch ex As Exception
            LogToFile(ex.Message & " - " & ex.StackTrace)
        Finally
            ' The Boolean set on failure paths is turned into cancellation here, before Result is
            ' replaced with the list below.
            If e.Result = False Then
                e.Cancel = True
            End If
            If GetWorker().CancellationPending Then
                e.Cancel = True
            End If
            If (IsRecordingAudio) Then
                StopAudioRecord()
            End If
            SetImpostazioneAudio = False
            ' Six values in fixed order: result id, download, upload, stability, video and audio.
            ' When e.Cancel is set, reading Result in RunWorkerCompleted throws, so the list can
            ' only be read on runs that were not cancelled.
            Dim resultList As List(Of Object) = New List(Of Object)
            resultList.Add(resIdProvaVal)
            resultList.Add(DownloadRating)
            resultList.Add(UploadRating)
            resultList.Add(ConnStability)
            resultList.Add(resVideoCapturePhase)
            resultList.Add(VoteAudio)
            e.Result = resultList
        End Try

    End Sub

#End Region

End Class

' Checks and cleans recorded exam audio by running a waveform analysis and external SoX commands.
' getAudioWave first runs AudioNoiseReduction, which may replace the file path with the
' noise-reduced copy, and then renders the waveform of whichever file results, returning an image
' and per-peak values that VerifyAudioWave can later score. Tuning values come from a web service
' on first use and are cached in shared fields that hold -1 until loaded. The silence sample named
' by _FileSilenzio is built once and reused by later calls until DeleteTempFiles removes it with
' the other temporary files.
Option Compare Text

Imports System.Management
Imports System.Globalization

Partial Public Class CommonFunction

#Region " VERIFICA WAVE "

    ''' <summary>
    ''' Returns -1 for Nothing input or any exception, -2 when the most repeated peak value occurs
    ''' more often than _VelocitaMinimaAudio, 0 when the second half of the values averages at least
    ''' twice the first half, and -3 otherwise.
    ''' </summary>
    Public Shared Function VerifyAudioWave(lstWaveValues As List(Of Single)) As Integer
        Dim retVal As Integer = -1
        Try
            If lstWaveValues Is Nothing = False Then
                'wave valid for stress analisys
                Dim lstTime = From s In lstWaveValues
                                Group By s
                                Into Group
                                Order By Group.Count Descending
                                Select s, Count = Group.Count

                ' Groups identical values and keeps the size of the largest group; for [3, 3, 3,
                ' 7] nMaxTime is 3. An empty list makes FirstOrDefault return Nothing, so reading
                ' Count throws and the Catch returns -1.
                Dim nMaxTime As Single = lstTime.FirstOrDefault.Count

                'attendo l'impostazione per la velocità da considerare
                If _VelocitaMinimaAudio = -1 Or _VelocitaUltimiNSecondi = -1 Then
                    Dim oWS = New ServiceReference.ProveValutativeWSSoapClient(My.Resources.WS_EndpointConfigurationName, GetWsAddress(0))
                    oWS.InnerChannel.OperationTimeout = New TimeSpan(0, 1, 0)

                    Dim sVal As String = ""
                    oWS.GetValoreImpostazioneWS(GetWsToken, My.Resources.WS_ImpostazioneVelocitaMinimaAudio, sVal)

                    ' The comma is swapped for a dot because Val reads only a dot as the decimal
                    ' separator, whatever the culture; the Double result is then rounded into the
                    ' Integer field.
                    _VelocitaMinimaAudio = Val(Replace(sVal, ",", "."))

                    sVal = ""
                    oWS.GetValoreImpostazioneWS(GetWsToken, My.Resources.WS_ImpostazioneVelocitaUltimiNSecondi, sVal)

                    _VelocitaUltimiNSecondi = Val(Replace(sVal, ",", "."))
                End If
                'prendo i primi n secondi impostati
                Dim firstTime = lstWaveValues.Take(_VelocitaUltimiNSecondi)
                ' The median is taken over the first N values in recorded order, not sorted, and
                ' is only logged: for [2, 5, 3, 8] nHalf is 2 and the result is (3 + 5) / 2 = 4.
                ' With N = 0, ElementAt(-1) throws and the call returns -1.
                Dim nCount As Integer = firstTime.Count
                Dim nHalf As Integer = nCount \ 2
                Dim nMedian As Double
                If nCount Mod 2 = 0 Then
                    nMedian = (firstTime.ElementAt(nHalf) + firstTime.ElementAt(nHalf - 1)) / 2.0F
                Else
                    nMedian = firstTime.ElementAt(nHalf)
                End If
                LogToFile(My.Resources.MEssaggi_SonoPassatiXSecondi & nMedian)

                If nMaxTime > _VelocitaMinimaAudio Then
                    LogToFile(My.Resources.Messaggio_AudioTroppoLungoDaEdito & nMaxTime)
                    retVal = -2
                Else
                    'verifico se il secondo pezzo è più stressante del primo
                    'dividere metà lista con prima metà, poi seconda metaà con sconda metà
                    Dim rangeCount As Integer
                    ' Int truncates, so an odd count puts the extra value in the second half: 11
                    ' values split into 5 and 6. With a single value the first half is empty,
                    ' Average throws, and the call returns -1.
                    rangeCount = Int(lstWaveValues.Count / 2)
                    Dim lstPrimaMetaWV = lstWaveValues.GetRange(0, rangeCount)
                    Dim lstSecMetaWV = lstWaveValues.GetRange(rangeCount, lstWaveValues.Count - rangeCount)
                    ' Example: a first-half average of 1.2 needs a second-half average of at least
                    ' 2.4 to return 0.
                    If lstSecMetaWV.Average >= lstPrimaMetaWV.Average * 2 Then
                        'wav stressante nella seconda parte-ok
                        retVal = 0
                    Else
                        'wav non abbastanza stressante nellasecond aparte
                        retVal = -3
                    End If
                    LogToFile("MediaValoriS1 : " & lstPrimaMetaWV.Average & " - MediaValoriS2 : " & lstSecMetaWV.Average)

                    LogToFile(My.Resources.Messaggio_EsitoVerificaWave & IIf(retVal = -3, My.Resources.EsameOnline_Messaggio_AudioInsufficientePerCalcolo, My.Resources.EsameOnline_MEssaggio_VerificaWave_AudioStressantePerValutazione))

                End If
            Else
                retVal = -1
            End If

            Return retVal
        Catch ex As Exception
            LogToFile(ex)
            Return -1
        End Try
    End Function

#End Region

#Region " AUDIO NOISE REDUCTION "

    ''' <summary>
    ''' Only assigned, not read, in this part of the class.
    ''' </summary>
    Public Shared _AudioTestiPath As String
    ''' <summary>
    ''' Each setting field holds -1 until loaded from the web service; any other value is treated as
    ''' loaded and kept for the process lifetime.
    ''' </summary>
    Private Shared _VelocitaUltimiNSecondi As Int32 = -1
    Private Shared _SogliaSilenzio As Double = -1
    Private Shared _ParteAudioInEccesso As Double = -1
    Private Shared _QuantitaRiduzioneRumore As Double = -1
    Private Shared _RipetizioniSoglia As Int32 = -1

    Private Shared _VelocitaMinimaAudio As Integer = -1

    ''' <summary>
    ''' Renders a 200-pixel-wide waveform of FileAudio and returns it as image bytes together with
    ''' the renderer's listMaxPeakValues, which both VerifyAudioWave and the silence search in
    ''' AudioNoiseReduction consume. Returns False and logs on any exception, leaving the ByRef
    ''' outputs as they were.
    ''' </summary>
    Private Shared Function GeneraWaveImage(FileAudio As String, ByRef retWaveImage As Byte(), ByRef retWaveValues As List(Of Single)) As Boolean
        '********************************************
        'generazione grafico per audio stressanti
        '********************************************
        Try
            Dim r = New WaveFormRendererLib.WaveFormRenderer()

            Dim settings As New WaveFormRendererLib.SoundCloudOriginalSettings

            settings.Name = ""
            settings.PixelsPerPeak = 1
            settings.SpacerPixels = 0
            settings.BackgroundColor = Color.White
            settings.Width = 200
            settings.TopHeight = 79
            settings.BottomHeight = 1
            settings.DecibelScale = False

            Dim oPeakProvider As WaveFormRendererLib.IPeakProvider = New WaveFormRendererLib.RmsPeakProvider(5)

            Dim img = r.Render(FileAudio, oPeakProvider, settings)

            Dim oImgCnv As ImageConverter = New System.Drawing.ImageConverter()
            ' ImageConverter serialises the rendered Image into an encoded byte array suitable for
            ' storage or transfer.
            retWaveImage = oImgCnv.ConvertTo(img, GetType(Byte()))

            retWaveValues = r.listMaxPeakValues

            Return True
        Catch ex As Exception
            LogToFile(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FileMP3 is passed ByRef to AudioNoiseReduction, so after a successful reduction it names the
    ''' cleaned copy and GeneraWaveImage renders that copy; on failure the original file is
    ''' rendered. The result is True only when both steps succeed.
    ''' </summary>
    Public Shared Function getAudioWave(FileMP3 As String, ByRef retWaveImage As Byte(), ByRef retWaveValues As List(Of Single)) As Boolean
        Try
            Dim retVal As Boolean = False
            Dim b As Boolean = AudioNoiseReduction(FileMP3)
            If b Then
                retVal = True
            End If
            Dim c As Boolean = GeneraWaveImage(FileMP3, retWaveImage, retWaveValues)

            Return retVal And c

        Catch ex As Exception
            LogToFile(ex)
            ' Nothing converted to Boolean is False.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds a stretch of near-silence in FileAudio, trims it with SoX into _FileSilenzio and
    ''' normalises it, builds a noise profile from it and applies noisered to FileAudio. On success
    ''' FileAudio is changed to the cleaned output path so the caller sees it.
    ''' </summary>
    Public Shared Function AudioNoiseReduction(ByRef FileAudio As String) As Boolean
        Try
            Dim retVal As Boolean = False
            Dim bAudioReductioned As Boolean = False
            Dim commandline As String = ""
            If _SogliaSilenzio = -1 Or _ParteAudioInEccesso = -1 Or _QuantitaRiduzioneRumore = -1 Or _RipetizioniSoglia = -1 Then

                Dim oWS = New ServiceReference.ProveValutativeWSSoapClient(My.Resources.WS_EndpointConfigurationName, GetWsAddress(0))
                ' Uses a five-second timeout, shorter than the one-minute timeout in
                ' VerifyAudioWave.
                oWS.InnerChannel.OperationTimeout = New TimeSpan(0, 0, 5)

                Dim sVal As String = ""
                oWS.GetValoreImpostazioneWS(GetWsToken, My.Resources.EsameOnline_CommonFunction_ImpostazioneSoglia, sVal)

                _SogliaSilenzio = Val(Replace(sVal, ",", "."))

                sVal = ""
                oWS.GetValoreImpostazioneWS(GetWsToken, My.Resources.EsameOnline_CommonFunction_ImpostazioneParteAudioInEccesso, sVal)
                _ParteAudioInEccesso = Val(Replace(sVal, ",", "."))

                sVal = ""
                oWS.GetValoreImpostazioneWS(GetWsToken, My.Resources.EsameOnline_CommonFunction_ImpostazioneMinSilenzioPercent, sVal)
                _QuantitaRiduzioneRumore = Val(Replace(sVal, ",", "."))

                sVal = ""
                oWS.GetValoreImpostazioneWS(GetWsToken, My.Resources.EsameOnline_CommonFunction_ImpostazioneRipetizioneSogliaXSecondi, sVal)
                ' Unlike the other settings this value is converted implicitly from String to
                ' Int32 rather than through Val; a non-numeric value throws and the Catch returns
                ' False.
                _RipetizioniSoglia = sVal
            End If
            ' Path.Combine returns the second path when it is already rooted, so repeated calls
            ' don't keep prefixing _AudioPath.
            _FileSilenzio = IO.Path.Combine(_AudioPath, _FileSilenzio)

            ' An existing silence file from an earlier call skips the search and trim and is
            ' reused directly as the noise sample.
            bAudioReductioned = IO.File.Exists(_FileSilenzio)
            Dim lstWaveValues = New List(Of Single)
            Dim lstWaveImage As Byte() = Nothing

            If bAudioReductioned = False Then
                If GeneraWaveImage(FileAudio, lstWaveImage, lstWaveValues) Then
                    Dim lstWaveValues2 = New List(Of Single)
                    ' The sort runs on a copy because the scan below needs the values in time
                    ' order.
                    lstWaveValues2.InsertRange(0, lstWaveValues)
                    lstWaveValues2.Sort()

                    'CALCOLO LA SOGLIA del silenzio
                    'CALCOLO DEL THRESHOLD
                    Dim firstTime = lstWaveValues2.Take(30)
                    Dim nCount As Integer = firstTime.Count
                    Dim nHalf As Integer = nCount \ 2
                    Dim nMedian As Double
                    If nCount Mod 2 = 0 Then
                        nMedian = (firstTime.ElementAt(nHalf) + firstTime.ElementAt(nHalf - 1)) / 2.0F
                    Else
                        nMedian = firstTime.ElementAt(nHalf)
                    End If

                    Dim thrshold As Double = nMedian * _SogliaSilenzio

                    ' Each value stands for 0.075 s (see the trim conversion below), so 1.5 s of
                    ' wanted silence needs 1.5 / 0.075 = 20 consecutive values; the Double is
                    ' rounded into the Integer.
                    Dim howmanyNoiseData As Integer = _ParteAudioInEccesso / 0.075
                    Dim currentRipetizioni As Integer = 0
                    Dim totalNoiseData As Integer = 0
                    Dim startNoise As Integer = 0
                    Dim endNoise As Integer = 0
                    For i As Integer = 0 To lstWaveValues.Count - 1
                        ' A run keeps growing while values stay at or below the threshold, and it
                        ' tolerates up to _RipetizioniSoglia + 1 consecutive values above it; with
                        ' a setting of 2, the fourth loud value in a row breaks the run.
                        If (lstWaveValues(i) <= thrshold Or currentRipetizioni <= _RipetizioniSoglia) And totalNoiseData < howmanyNoiseData Then
                            If totalNoiseData = 0 Then startNoise = i
                            totalNoiseData += 1
                            If lstWaveValues(i) > thrshold Then
                                currentRipetizioni += 1
                            Else
                                currentRipetizioni = 0
                            End If
                        Else
                            ' The iteration after a run reaches its length lands here, so endNoise
                            ' = startNoise + howmanyNoiseData. If the run completes only on the
                            ' last value, endNoise stays 0, nTrimDuration is not positive, and no
                            ' trim is made.
                            If totalNoiseData >= howmanyNoiseData Then
                                endNoise = i
                                Exit For
                            Else
                                totalNoiseData = 0
                                startNoise = 0
                                endNoise = 0
                            End If
                        End If
                    Next

                    ' Example: startNoise 10 and endNoise 30 give a trim from 0.75 s to 2.25 s.
                    Dim nTrimStart As Double = startNoise * 0.075
                    Dim nTrimEnd As Double = endNoise * 0.075
                    Dim nTrimDuration As Double = nTrimEnd - nTrimStart

                    If nTrimDuration > 0 Then
                        ' rifare il chopping
                        'se un chopping è eseguito, allora le letture già esistenti diventano errate
                        commandline = " %s %d trim " & nTrimStart.ToString(My.Resources.FormatoNumerico, CultureInfo.InvariantCulture) & " =" & nTrimEnd.ToString(My.Resources.FormatoNumerico, CultureInfo.InvariantCulture)
                        ' In SoX's trim syntax the "=" prefix makes the end an absolute position
                        ' rather than a length; the trimmed piece goes to a temporary file next to
                        ' FileAudio.
                        If ExecSoxCommandLine(FileAudio, FileAudio & My.Resources.ResourcesAudioSox_Estensionetmpwav, commandline) Then
                            commandline = " %s %d gain -n "
                            ' SoX "gain -n" normalises the trimmed silence, and the result becomes
                            ' the reusable _FileSilenzio sample.
                            If ExecSoxCommandLine(FileAudio & My.Resources.ResourcesAudioSox_Estensionetmpwav, _FileSilenzio, commandline) Then
                                bAudioReductioned = True
                            Else
                                retVal = False
                                LogToFile(My.Resources.EsameOnline_AudioDaRINeduttore_AudioChoppingNonRiuscito & FileAudio)
                            End If
                        Else
                            retVal = False
                            LogToFile(My.Resources.EsameOnline_AudioDaRINeduttore_AudioTrimNonRiuscito & FileAudio)
                        End If
                    Else
                        LogToFile(My.Resources.EsameOnline_AudioDaRINeduttore_AudioChoppingNonNecessario & FileAudio)
                    End If
                End If
            End If
            'AUDIO NOISE REDUCTION
            If bAudioReductioned Then
                ' noiseprof reads the silence sample and writes its noise profile next to it; this
                ' call's result is not checked before noisered runs.
                ExecSoxCommandLine(_FileSilenzio, _FileSilenzio & ".prof", " %s -n noiseprof %d")
                commandline = " %s %d noisered """ & _FileSilenzio & ".prof"" " & _QuantitaRiduzioneRumore.ToString(My.Resources.FormatoNumerico, CultureInfo.InvariantCulture)
                ' Applies the profile to the full recording, using _QuantitaRiduzioneRumore as the
                ' noisered amount, and writes a separate output file so the input stays intact.
                If ExecSoxCommandLine(FileAudio, FileAudio & My.Resources.ResourcesAudioSox_Estensionetmp1wav, commandline) Then
                    FileAudio = FileAudio & My.Resources.ResourcesAudioSox_Estensionetmp1wav
                    retVal = True
                Else
                    retVal = False
                    LogToFile(My.Resources.ResourcesAudioSox_AlcunErrorenellaPrimaConversione)
                End If
            Else
                LogToFile(My.Resources.EsameOnline_AudioDaReduttore_ImpossibileReperireAudioDiSilenzio & FileAudio)
                retVal = False
            End If
            'SE ESISTE PARTE SILENTE DI IMPOSTAZIONE, EFFETTUARE AUDIO NOISE REDUCTION

            'USO LE IMPOSTAZIONI DI NOISE REDUCTION
            'SE LO ESISTE, NON LO RICREO
            Return retVal
        Catch ex As Exception
            LogToFile(ex)
            Return False
        End Try
    End Function

#End Region

#Region "SOX"

    ''' <summary>
    ''' Runs SoX (the setting SoxPath, else My.Resources.sox_exe) from My.Resources.Strumenti under
    ''' _AudioPath; a rooted SoxPath is used as it is. %s and %d in Arguments become the quoted input
    ''' and output paths.
    ''' </summary>
    Public Shared Function ExecSoxCommandLine(InputFile As String, OutputFile As String, Arguments As String) As Boolean
        Dim strError As String = ""
        Try
            Dim retVal As Boolean = False

            Dim sArguments As String = Arguments
            ' %s and %d are replaced in that order, each wrapped in double quotes so paths with
            ' spaces survive the command line.
            sArguments = Replace(sArguments, "%s", """" & InputFile & """")
            sArguments = Replace(sArguments, "%d", """" & OutputFile & """")
            Dim oProcess As New Process

            oProcess.StartInfo.FileName = IO.Path.Combine(_AudioPath, My.Resources.Strumenti, getConfigAttrib("SoxPath", My.Resources.sox_exe))
            oProcess.StartInfo.Arguments = sArguments
            oProcess.StartInfo.CreateNoWindow = True
            oProcess.StartInfo.UseShellExecute = False
            oProcess.StartInfo.RedirectStandardOutput = True
            oProcess.StartInfo.RedirectStandardError = True

            oProcess.Start()

            ' Standard error is read line by line until the process closes it, pumping UI messages
            ' in between, and only then does the code wait for exit.
            Do While Not oProcess.StandardError.EndOfStream
                strError &= oProcess.StandardError.ReadLine & Environment.NewLine
                Application.DoEvents()
            Loop

            oProcess.WaitForExit()
            oProcess.Dispose()

            ' Success is judged by the output file existing and exceeding 1000 bytes, not by the
            ' exit code; any error text is logged in either case.
            If IO.File.Exists(OutputFile) AndAlso FileLen(OutputFile) > 1000 Then
                retVal = True
            Else
                LogToFile(My.Resources.Messaggio_SoxExecuteCommandLine_FileOutputNonValido & sArguments)
                retVal = False
            End If

            If strError.Trim.Length > 0 Then LogToFile(My.Resources.Messaggio_SoxExecuteCommandLine_ErroreInEsecuzione & strError)

            Return retVal
        Catch ex As Exception
            LogToFile(ex)
            Return False
        End Try
    End Function

#End Region

    Public Shared Function getMacAddress() As String
        Dim macAddress As String = ""
        Try
        ' Queries WMI adapter configurations. Because the loop keeps overwriting macAddress, the
        ' last IP-enabled adapter wins, and the result is "" when none is IP-enabled.
        Dim mc As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        For Each mo As ManagementObject In moc
            If mo("IPEnabled") = True Then
                ' WMI formats the address with separators, while the fallback's
                ' GetPhysicalAddress().ToString() returns bare hex digits, so the two paths
                ' produce differently formatted strings.
                macAddress = mo("MacAddress").ToString
                For Each ss As String In mo("IPAddress")

                Next
            End If
            mo.Dispose()
        Next
        moc.Dispose()
        mc.Dispose()
        Catch ex As Exception
            ' Senza WMI (Mono): l'indirizzo della prima scheda di rete attiva che non sia di loopback.
            macAddress = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up AndAlso n.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback).Select(Function(n) n.GetPhysicalAddress().ToString()).FirstOrDefault()
        End Try
        Return macAddress
    End Function

#Region "GESTIONE APPLICAZIONE"
    ''' <summary>
    ''' Starts as a bare file name from the configuration; AudioNoiseReduction makes it absolute
    ''' under _AudioPath on its first run.
    ''' </summary>
    Private Shared _FileSilenzio As String = getConfigAttrib("FileSilenzio", "silenzio.wav")
#End Region

#Region "COMUNI"
    ''' <summary>
    ''' Removes the silence sample, which forces the next AudioNoiseReduction to search for and trim
    ''' a new one, and then removes the temporary audio files. Each file delete swallows its own
    ''' error so a locked file does not stop the rest; the outer Catch also swallows failures such
    ''' as a missing directory.
    ''' </summary>
    Public Shared Sub DeleteTempFiles()
        Try

            IO.File.Delete(IO.Path.Combine(_AudioPath, _FileSilenzio))

            For Each fileToDelete In IO.Directory.GetFiles(_AudioPath, My.Resources.CancellaTemporaneoMP3)
                Try
                    IO.File.Delete(fileToDelete)
                Catch ex As Exception

                End Try
            Next
            For Each fileToDelete In IO.Directory.GetFiles(_AudioPath, My.Resources.CancellaTemporaneoWAV)
                Try
                    IO.File.Delete(fileToDelete)
                Catch ex As Exception

                End Try
            Next
            For Each fileToDelete In IO.Directory.GetFiles(_AudioPath, My.Resources.CancellaTemporaneoWAV1)
                Try
                    IO.File.Delete(fileToDelete)
                Catch ex As Exception

                End Try
            Next

            'testo
            For Each fileToDelete In IO.Directory.GetFiles(_AudioTestiPath, My.Resources.CancellaTemporaneoMP3)
                Try
                    IO.File.Delete(fileToDelete)
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Maps a Boolean outcome to the resource texts for yes and no.
    ''' </summary>
    Public Shared Function DescrEsito(bEsito As Boolean) As String
        Dim sRet As String = ""
        If bEsito = True Then
            sRet = My.Resources._OK
        Else
            sRet = My.Resources._NO
        End If

        Return sRet
    End Function

    Public Shared Function NomeAppEsterna() As String
        Return My.Resources.Title_App
    End Function

    Public Shared Function TitoloForm() As String
        ' The window title is the welcome label followed directly by the application's product
        ' version.
        Return My.Resources.Label_LabelWelcome & Application.ProductVersion.ToString
    End Function

    Public Shared Function Logo() As Image
        Return My.Resources.Logo
    End Function

    Public Shared Function TestoLogo() As String
        Return My.Resources.Logo_TesoLogoNew
    End Function

#End Region
End Class

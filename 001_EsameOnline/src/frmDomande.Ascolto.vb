' Drives the audio playback part of the question form: a Windows Media Player control plays
' per-question MP3 files whose paths are built from pFilename, the current question number and a D
' or R1 to R4 suffix. A toolbar with play, pause, stop, forward and back buttons controls the
' player. Every button handler and the player's state-change event go through GestioneLbl, which
' maps a command string to a set of enabled buttons and, for play and pause, a player call. The
' answer buttons call CaricaProssimoFile with their suffix to load and start the matching file.
' The speed menu items each stop playback, record the chosen speed in TmpEnumVelocita, delete the
' audio text folder, regenerate the question and answer audio through RileggiTesti, and then
' reload the current file.
Option Compare Text

Imports WMPLib


Partial Public Class frmDomande
    Inherits System.Windows.Forms.Form

#Region "Enum Public"

    ''' <summary>
    ''' Fields follow the order of the Win32 low-level keyboard hook structure; vkCode is typed as
    ''' Keys so the virtual-key code can be compared directly with Windows Forms key values.
    ''' </summary>
    Private Structure KBDLLHOOKSTRUCT
        Public vkCode As Keys
        Public scanCode As Integer
        Public flags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    ''' <summary>
    ''' Through ToString, each member's name becomes the suffix of an audio file name: D for the
    ''' question text and R1 to R4 for the four answers, as used by CaricaProssimoFile and
    ''' RileggiTesti.
    ''' </summary>
    Public Enum enTipoDomRisp
        D = 0
        R1 = 1
        R2 = 2
        R3 = 3
        R4 = 4
    End Enum

    ''' <summary>
    ''' One value per speed menu item; the matching handler stores it in TmpEnumVelocita before the
    ''' audio is regenerated.
    ''' </summary>
    Public Enum enTipoVelocita
        MoltoLento
        Lento
        Normale
        Veloce
        MoltoVeloce
    End Enum

    ''' <summary>
    ''' Signature of a low-level keyboard hook callback, taking the hook code, the message
    ''' identifier and a pointer to a KBDLLHOOKSTRUCT.
    ''' </summary>
    Private Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
#End Region


#Region "Var Private"

    ''' <summary>
    ''' Wait form shown while the speech audio is rebuilt; each speed change creates a new instance
    ''' and closes it in that handler's Finally block.
    ''' </summary>
    Private frmWaitAudio As frmWait

#End Region

#Region "Var Public"

    ''' <summary>
    ''' Holds the path last handed to the player, and is set only after the file was found on disk.
    ''' </summary>
    Public ultimoFileRiprodotto As String

    ''' <summary>
    ''' Background colour given to the pause button while paused; USER_CLICK puts the system control
    ''' colour back.
    ''' </summary>
    Private colorePausa As Color

    Private secondiCorrenti As Integer
    Private secondiPrecedenti As Integer

    Private riproduzioneAutomatica As Boolean

#End Region

    ''' <summary>
    ''' Acts as the central state switch for the toolbar: each command sets which buttons are
    ''' enabled and, for play and pause, drives the player. USER_CLICK_STOP only updates buttons, so
    ''' its callers stop the player first. WMPP_STOP also unloads the media by clearing the URL. A
    ''' command that matches no case changes nothing.
    ''' </summary>
    Sub GestioneLbl(ByRef comando As String)

        Try
            ' With Option Compare Text the commands match without regard to case, so "user_click"
            ' selects the same branch as "USER_CLICK".
            Select Case comando

                Case "USER_CLICK"

                    ' Plays whatever URL is currently loaded; tlsbAcolta_Click and resuming from
                    ' pause both rely on this.
                    Player.controls.play()

                    'imposto
                    tlsbStop.Enabled = True
                    tlsbPausa.Enabled = True
                    tlsbAcolta.Enabled = False
                    tlsbAvanza.Enabled = True
                    tlsbArretra.Enabled = True
                    ' Restores the normal colour that USER_CLICK_PAUSE replaced with colorePausa.
                    tlsbPausa.BackColor = System.Drawing.SystemColors.Control

                Case "USER_CLICK_PAUSE"

                    ' Pause stays enabled so a second click can resume, while Stop stays disabled
                    ' until playback resumes.
                    tlsbPausa.Enabled = True
                    tlsbStop.Enabled = False
                    'imposto
                    tlsbAcolta.Enabled = False
                    tlsbPausa.BackColor = colorePausa

                    Player.controls.pause()

                Case "USER_CLICK_STOP"

                    tlsbPausa.Enabled = False
                    tlsbStop.Enabled = False
                    tlsbAcolta.Enabled = True
                    tlsbAvanza.Enabled = False
                    tlsbArretra.Enabled = False

                ' Leaves every button disabled, so nothing can be started from the toolbar until
                ' CaricaProssimoFile loads a file again.
                Case "WMPP_STOP"

                    tlsbPausa.Enabled = False
                    tlsbStop.Enabled = False
                    tlsbAcolta.Enabled = False
                    tlsbAvanza.Enabled = False
                    tlsbArretra.Enabled = False

                    Player.URL = Nothing

            End Select
        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub displayMedia()
        Try

            If Player.currentMedia IsNot Nothing Then

                If secondiCorrenti <> secondiPrecedenti Then
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Loads and starts the audio for the current question and returns True. On any error it shows
    ''' a message and falls out of the Try, so the function returns the Boolean default, False.
    ''' </summary>
    Private Function CaricaProssimoFile(ByVal tipo As String) As Boolean

        Try

            ' Builds pFilename_progDomanda_Corrente_tipo.mp3, for example "C:\q" with 7 and "R2" giving
            ' "C:\q_7_R2.mp3"; a Nothing tipo gives "C:\q_7_.mp3".
            Dim pathTEMP As String = pFilename & "_" & progDomanda_Corrente & "_" & tipo & ".mp3"
            ' And evaluates both sides; with a Nothing tipo and a loaded URL, the current file is
            ' replayed instead.
            If ((tipo Is Nothing) And (Not Player.URL Is Nothing)) Then
                pathTEMP = Player.URL
            End If
            ' A missing file is turned into an exception so it reaches the same message box as
            ' player errors; in that case the player keeps its previous URL and
            ' ultimoFileRiprodotto is not changed.
            If (Not IO.File.Exists(pathTEMP)) Then
                Throw New Exception("File Audio Mancante")
            End If

            ultimoFileRiprodotto = pathTEMP
            Player.URL = pathTEMP

            ' The toolbar is switched to the playing state once the new URL is assigned.
            GestioneLbl("USER_CLICK")

            displayMedia()
            Player.controls.play()


            Return True

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try

    End Function


    Private Sub tsbChiudi_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The player is stopped before the toolbar update because the USER_CLICK_STOP command does not
    ''' stop playback itself.
    ''' </summary>
    Private Sub tlsbStop_Click(sender As System.Object, e As System.EventArgs) Handles tlsbStop.Click

        Try

            Player.controls.stop()
            GestioneLbl("USER_CLICK_STOP")

            ' The form stops responding for half a second after each stop, because the sleep runs
            ' on the UI thread.
            Threading.Thread.Sleep(500)

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Decides from the player's actual state rather than a stored flag: when paused it resumes
    ''' through USER_CLICK, and in any other state it pauses.
    ''' </summary>
    Private Sub tlsbPausa_Click(sender As System.Object, e As System.EventArgs) Handles tlsbPausa.Click

        Try
            If Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
                GestioneLbl("USER_CLICK")
            Else
                GestioneLbl("USER_CLICK_PAUSE")
            End If

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Replays the URL that is already loaded without reloading it; only CaricaProssimoFile changes
    ''' the file.
    ''' </summary>
    Private Sub tlsbAcolta_Click(sender As System.Object, e As System.EventArgs) Handles tlsbAcolta.Click

        Try
            GestioneLbl("USER_CLICK")

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' When media ends, the toolbar returns to the stopped state, so Ascolta becomes available to
    ''' replay the same file.
    ''' </summary>
    Private Sub Player_PlayStateChange(ByVal NewState As Integer) Handles Player.PlayStateChange
        Try

            Select Case CType(NewState, WMPLib.WMPPlayState)
                Case WMPLib.WMPPlayState.wmppsMediaEnded
                    Player.controls.stop()
                    GestioneLbl("USER_CLICK_STOP")
                Case WMPLib.WMPPlayState.wmppsReady
                    ' Errors from the automatic play are swallowed, so a failed start does not
                    ' raise a message box on a Ready event.
                    If riproduzioneAutomatica Then
                        Try
                            Player.controls.play()

                        Catch ex As Exception
                        End Try
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' With autoStart False, assigning a URL only loads the file, and playback begins only on
    ''' explicit play calls such as those in GestioneLbl and CaricaProssimoFile.
    ''' </summary>
    Private Sub InizializzaPlayer()
        Try

            tlsbStop.Enabled = False
            tlsbPausa.Enabled = False
            tlsbAcolta.Enabled = False
            Player.settings.autoStart = False
            Player.enableContextMenu = False

            Player.controls.stop()

            ' Start and Enabled = True have the same effect on a Windows Forms timer, which then
            ' fires every 500 ms.
            tmrPlayer.Interval = 500
            tmrPlayer.Start()
            tmrPlayer.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the player and toolbar, then deletes the .wav files in the AudioApp folder under the
    ''' startup path. It creates the folder when it is absent and leaves subfolders untouched.
    ''' </summary>
    Private Sub RimuoviWav()
        Try

            InizializzaPlayer()

            Dim path As String = Application.StartupPath & "/AudioApp/"
            If Not IO.Directory.Exists(path) Then IO.Directory.CreateDirectory(path)
            Dim FilesToDelete() As String = IO.Directory.GetFiles(path, "*.wav", IO.SearchOption.TopDirectoryOnly)

            ' An exception on one file ends the loop, so later files stay on disk.
            For Each fls As String In FilesToDelete
                IO.File.Delete(fls)
            Next

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub ChiudiCD(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Moves back 5 seconds, so a position of 12.3 s becomes 7.3 s. If the player is paused, the
    ''' click also resumes playback.
    ''' </summary>
    Private Sub tlsbArretra_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlsbArretra.Click

        Try
            With Player.controls
                .currentPosition -= 5
            End With

            If Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
                GestioneLbl("USER_CLICK")

            End If

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Counterpart of tlsbArretra_Click: a position of 12.3 s becomes 17.3 s, and a paused player
    ''' resumes.
    ''' </summary>
    Private Sub tlsbAvanza_Click(sender As System.Object, e As System.EventArgs) Handles tlsbAvanza.Click

        Try
            With Player.controls
                .currentPosition += 5
            End With

            If Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
                GestioneLbl("USER_CLICK")

            End If

        Catch ex As Exception
            MsgBox(ex.Message & System.Environment.NewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Each answer button plays its own file. For question 7, button 1 requests the R1 file,
    ''' pFilename_7_R1.mp3.
    ''' </summary>
    Private Sub btnAudioRisp1_Click(sender As Object, e As EventArgs) Handles btnAudioRisp1.Click
        CaricaProssimoFile(enTipoDomRisp.R1.ToString)
    End Sub

    Private Sub btnAudioRisp2_Click(sender As Object, e As EventArgs) Handles btnAudioRisp2.Click
        CaricaProssimoFile(enTipoDomRisp.R2.ToString)
    End Sub

    Private Sub btnAudioRisp3_Click(sender As Object, e As EventArgs) Handles btnAudioRisp3.Click
        CaricaProssimoFile(enTipoDomRisp.R3.ToString)
    End Sub

    Private Sub btnAudioRisp4_Click(sender As Object, e As EventArgs) Handles btnAudioRisp4.Click
        CaricaProssimoFile(enTipoDomRisp.R4.ToString)
    End Sub

    ''' <summary>
    ''' Regenerates the question (D) and the four answers of the current question; an error ends
    ''' the run silently, and later files are not produced.
    ''' </summary>
    Public Sub RileggiTesti()

        Try

            ' Each call receives the pronounced text, the question number as a string and the
            ' suffix; the question comes first, then the answers in order.
            GenerateVoiceWavFromText(RisPronunciataDomanda, CStr(progDomanda_Corrente), enTipoDomRisp.D.ToString)
            GenerateVoiceWavFromText(RisPronunciataR1, CStr(progDomanda_Corrente), enTipoDomRisp.R1.ToString)
            GenerateVoiceWavFromText(RisPronunciataR2, CStr(progDomanda_Corrente), enTipoDomRisp.R2.ToString)
            GenerateVoiceWavFromText(RisPronunciataR3, CStr(progDomanda_Corrente), enTipoDomRisp.R3.ToString)
            GenerateVoiceWavFromText(RisPronunciataR4, CStr(progDomanda_Corrente), enTipoDomRisp.R4.ToString)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' All five speed handlers share one sequence: show a wait form, check only the chosen menu
    ''' item, store the speed, stop playback, delete the audio folder, regenerate all five texts,
    ''' then reload the current URL through CaricaProssimoFile(Nothing).
    ''' </summary>
    Private Sub MoltoLentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoltoLentoToolStripMenuItem.Click

        Try
            frmWaitAudio = New frmWait
            frmWaitAudio.lblMessage.Text = "RIELABORAZIONE DEL TESTO IN AUDIO"
            frmWaitAudio.Show()
            frmWaitAudio.BringToFront()
            ' DoEvents lets the wait form paint before the regeneration, which blocks the UI
            ' thread, begins.
            Application.DoEvents()


            ' Exactly one speed item is left checked, so the five items behave like a radio group.
            MoltoLentoToolStripMenuItem.Checked = True
            LentoToolStripMenuItem.Checked = False
            NormaleToolStripMenuItem.Checked = False
            VeloceToolStripMenuItem.Checked = False
            MoltoVeloceToolStripMenuItem.Checked = False

            ' The speed is recorded before RileggiTesti runs, so the regeneration happens after
            ' the new value is set.
            TmpEnumVelocita = enTipoVelocita.MoltoLento

            Player.controls.stop()
            GestioneLbl("USER_CLICK_STOP")

            ' The whole folder is removed, if there is one, so every file is regenerated at the new speed.
            If IO.Directory.Exists(_AudioTestiPath) Then My.Computer.FileSystem.DeleteDirectory(_AudioTestiPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            RileggiTesti()
            ' Passing Nothing makes CaricaProssimoFile reuse Player.URL, which the earlier stop
            ' left loaded, so the same file plays again after regeneration.
            CaricaProssimoFile(Nothing)

        Catch ex As Exception
            ' Here errors are written to the log instead of a message box, unlike the player
            ' handlers above.
            CommonFunction.LogToFile(ex)
        Finally

            ' Finally closes the wait form even when regeneration fails, because errors are
            ' only logged above.
            frmWaitAudio.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the MoltoLento handler, with Lento checked and stored.
    ''' </summary>
    Private Sub LentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LentoToolStripMenuItem.Click

        Try
            frmWaitAudio = New frmWait
            frmWaitAudio.lblMessage.Text = "RIELABORAZIONE DEL TESTO IN AUDIO"
            frmWaitAudio.Show()
            frmWaitAudio.BringToFront()
            Application.DoEvents()


            MoltoLentoToolStripMenuItem.Checked = False
            LentoToolStripMenuItem.Checked = True
            NormaleToolStripMenuItem.Checked = False
            VeloceToolStripMenuItem.Checked = False
            MoltoVeloceToolStripMenuItem.Checked = False

            TmpEnumVelocita = enTipoVelocita.Lento
            Player.controls.stop()
            GestioneLbl("USER_CLICK_STOP")

            If IO.Directory.Exists(_AudioTestiPath) Then My.Computer.FileSystem.DeleteDirectory(_AudioTestiPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            RileggiTesti()
            CaricaProssimoFile(Nothing)

        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        Finally

            frmWaitAudio.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Same sequence as the MoltoLento handler, with Normale checked and stored.
    ''' </summary>
    Private Sub NormaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NormaleToolStripMenuItem.Click

        Try
            frmWaitAudio = New frmWait
            frmWaitAudio.lblMessage.Text = "RIELABORAZIONE DEL TESTO IN AUDIO"
            frmWaitAudio.Show()
            frmWaitAudio.BringToFront()
            Application.DoEvents()

            MoltoLentoToolStripMenuItem.Checked = False
            LentoToolStripMenuItem.Checked = False
            NormaleToolStripMenuItem.Checked = True
            VeloceToolStripMenuItem.Checked = False
            MoltoVeloceToolStripMenuItem.Checked = False

            TmpEnumVelocita = enTipoVelocita.Normale
            Player.controls.stop()
            GestioneLbl("USER_CLICK_STOP")

            If IO.Directory.Exists(_AudioTestiPath) Then My.Computer.FileSystem.DeleteDirectory(_AudioTestiPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            RileggiTesti()
            CaricaProssimoFile(Nothing)

        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        Finally

            frmWaitAudio.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Same sequence as the MoltoLento handler, with Veloce checked and stored.
    ''' </summary>
    Private Sub VeloceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VeloceToolStripMenuItem.Click
        Try
            frmWaitAudio = New frmWait
            frmWaitAudio.lblMessage.Text = "RIELABORAZIONE DEL TESTO IN AUDIO"
            frmWaitAudio.Show()
            frmWaitAudio.BringToFront()
            Application.DoEvents()

            MoltoLentoToolStripMenuItem.Checked = False
            LentoToolStripMenuItem.Checked = False
            NormaleToolStripMenuItem.Checked = False
            VeloceToolStripMenuItem.Checked = True
            MoltoVeloceToolStripMenuItem.Checked = False

            TmpEnumVelocita = enTipoVelocita.Veloce
            Player.controls.stop()
            GestioneLbl("USER_CLICK_STOP")

            If IO.Directory.Exists(_AudioTestiPath) Then My.Computer.FileSystem.DeleteDirectory(_AudioTestiPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            RileggiTesti()
            CaricaProssimoFile(Nothing)

        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        Finally

            frmWaitAudio.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the MoltoLento handler, with MoltoVeloce checked and stored.
    ''' </summary>
    Private Sub MoltoVeloceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoltoVeloceToolStripMenuItem.Click
        Try
            frmWaitAudio = New frmWait
            frmWaitAudio.lblMessage.Text = "RIELABORAZIONE DEL TESTO IN AUDIO"
            frmWaitAudio.Show()
            frmWaitAudio.BringToFront()
            Application.DoEvents()

            MoltoLentoToolStripMenuItem.Checked = False
            LentoToolStripMenuItem.Checked = False
            NormaleToolStripMenuItem.Checked = False
            VeloceToolStripMenuItem.Checked = False
            MoltoVeloceToolStripMenuItem.Checked = True

            TmpEnumVelocita = enTipoVelocita.MoltoVeloce
            Player.controls.stop()
            GestioneLbl("USER_CLICK_STOP")

            If IO.Directory.Exists(_AudioTestiPath) Then My.Computer.FileSystem.DeleteDirectory(_AudioTestiPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
            RileggiTesti()
            CaricaProssimoFile(Nothing)

        Catch ex As Exception
            CommonFunction.LogToFile(ex)
        Finally

            frmWaitAudio.Close()

        End Try
    End Sub

    End Class

''' <summary>
''' Shows a message box whose text, caption and button labels are set at construction from one of
''' four button layouts. It can also play a looping beep and close itself on a timer. The caller
''' builds it, may change the button texts, footer or auto-close delay, and then shows it. Shown
''' starts the sound and the timer. Either button or the timer records the outcome in mRc and sets
''' OK or Cancel before closing, while FormClosed turns any other close into DialogResult.None and
''' stops the sound.
''' </summary>
Public Class frmMsgDialog
#Region "Campi Privati della Classe"
    ''' <summary>
    ''' Becomes True only when a button or the timer picks the outcome; FormClosed reads it to tell
    ''' those closes apart from any other.
    ''' </summary>
    Private mRc As Boolean = False
    Private PlayingSound As Boolean = False
    Private mTipoDialog As enTipoDialog = enTipoDialog.Solo_OK
    ''' <summary>
    ''' Zero or less means no auto-close; it is read only in Shown, so it must be set before the
    ''' form is shown.
    ''' </summary>
    Private mSecondiAutoClose As Integer = 0
#End Region
#Region "Tipi Pubblici definiti all'interno della Classe"
    Public Enum enTipoDialog
        Solo_OK = 1
        Ok_Annulla = 2
        Si_No = 3
        Riprova_Termina = 4

    End Enum
#End Region

#Region "Metodi Privati definiti nella Classe"
    Public Sub SetText_btnOk(ByVal testo As String)
        Try
            Me.btnOk.Text = testo
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_btnAnnulla(ByVal testo As String)
        Try
            Me.btnAnnulla.Text = testo
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetText_PieDiPagina(ByVal testo As String)
        Try
            Me.lblPieDiPagina.Text = testo
        Catch ex As Exception
            Me.lblPieDiPagina.Text = ""
        End Try
    End Sub

    Public Sub SetSecondsAutoClose(ByVal seconds As Integer)
        Try
            Me.mSecondiAutoClose = seconds
        Catch ex As Exception
            Me.mSecondiAutoClose = 0
        End Try
    End Sub
#End Region

#Region "Metodi Pubblici definiti nella Classe"
    Public Sub New(ByVal Messaggio As String, ByVal Titolo As String, ByVal TipoDialog As enTipoDialog, Optional ByVal PlaySound As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Initialize the form.
        Try
            Me.lblPieDiPagina.Text = String.Empty
            Me.lblMessaggio.Text = Messaggio
            Me.Text = Titolo
            Me.mTipoDialog = TipoDialog

            ' The layout is fixed here, but the SetText methods can change the labels afterwards;
            ' a value outside the four cases leaves the designer defaults.
            Select Case TipoDialog
                Case enTipoDialog.Ok_Annulla
                    Me.btnOk.Text = "OK"
                    Me.btnAnnulla.Text = "Annulla"
                Case enTipoDialog.Si_No
                    Me.btnOk.Text = "SI"
                    Me.btnAnnulla.Text = "NO"
                Case enTipoDialog.Solo_OK
                    Me.btnOk.Text = "OK"
                    ' With Cancel hidden, the dialog can only end through OK, the timer or a close
                    ' from outside the buttons.
                    Me.btnAnnulla.Visible = False
                Case enTipoDialog.Riprova_Termina
                    Me.btnOk.Text = "Riprova"
                    Me.btnAnnulla.Text = "Termina"
                    Me.btnAnnulla.TextAlign = ContentAlignment.MiddleRight
            End Select

            Me.PlayingSound = PlaySound
        Catch ex As Exception
        End Try


    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    

#End Region

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.mRc = True
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.mRc = True
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub frmMsgDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' A close by any other path, such as the title bar, replaces whatever result was set, so
        ' the caller sees None.
        If Me.mRc = False Then Me.DialogResult = Windows.Forms.DialogResult.None
        If Me.PlayingSound Then My.Computer.Audio.Stop()
        
    End Sub

    Public Sub PlaySound()
        Try
            ' BackgroundLoop repeats the beep until Audio.Stop, which FormClosed calls only when
            ' the sound flag was set in the constructor.
            My.Computer.Audio.Play(My.Resources.Beep, AudioPlayMode.BackgroundLoop)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmMsgDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            If Me.PlayingSound Then Me.PlaySound()

            If Me.mSecondiAutoClose > 0 Then
                ' The value goes unchanged into Timer.Interval, which counts milliseconds, so 3000
                ' closes the form after three seconds.
                Me.tmrClose.Interval = Me.mSecondiAutoClose
                Me.tmrClose.Enabled = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        Try
            ' The timer is disabled first so the tick fires only once, and the close then counts
            ' as OK.
            tmrClose.Enabled = False
            Me.mRc = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

   
End Class

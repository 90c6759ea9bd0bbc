<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestConnection
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim titolo As New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.bgwTest = New System.ComponentModel.BackgroundWorker() With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        Me.lblTitolo = New System.Windows.Forms.Label() With {.Name = "lblTitolo", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(840, 30), .Font = titolo, .Text = "Test di connessione, webcam e microfono"}
        '
        'pnlTestGenerale: una riga per prova (nome, barra, velocità o tempo, esito, nota)
        '
        Me.pnlTestGenerale = New System.Windows.Forms.Panel() With {.Name = "pnlTestGenerale", .Location = New System.Drawing.Point(10, 50), .Size = New System.Drawing.Size(840, 480), .BackColor = System.Drawing.SystemColors.Control}
        Me.lblNomeDownload = New System.Windows.Forms.Label() With {.Name = "lblNomeDownload", .Location = New System.Drawing.Point(10, 15), .Size = New System.Drawing.Size(200, 23), .Text = "Download"}
        Me.pbarDownload = New System.Windows.Forms.ProgressBar() With {.Name = "pbarDownload", .Location = New System.Drawing.Point(220, 15), .Size = New System.Drawing.Size(300, 23)}
        Me.lblVelDown = New System.Windows.Forms.Label() With {.Name = "lblVelDown", .Location = New System.Drawing.Point(530, 15), .Size = New System.Drawing.Size(120, 23)}
        Me.lblEsitoDownload = New System.Windows.Forms.Label() With {.Name = "lblEsitoDownload", .Location = New System.Drawing.Point(660, 15), .Size = New System.Drawing.Size(160, 23), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter, .Visible = False}
        Me.lblDownRes = New System.Windows.Forms.Label() With {.Name = "lblDownRes", .Location = New System.Drawing.Point(220, 40), .Size = New System.Drawing.Size(430, 18)}
        Me.lblNomeUpload = New System.Windows.Forms.Label() With {.Name = "lblNomeUpload", .Location = New System.Drawing.Point(10, 70), .Size = New System.Drawing.Size(200, 23), .Text = "Upload"}
        Me.pbarUpload = New System.Windows.Forms.ProgressBar() With {.Name = "pbarUpload", .Location = New System.Drawing.Point(220, 70), .Size = New System.Drawing.Size(300, 23)}
        Me.lblVelUp = New System.Windows.Forms.Label() With {.Name = "lblVelUp", .Location = New System.Drawing.Point(530, 70), .Size = New System.Drawing.Size(120, 23)}
        Me.lblEsitoUpload = New System.Windows.Forms.Label() With {.Name = "lblEsitoUpload", .Location = New System.Drawing.Point(660, 70), .Size = New System.Drawing.Size(160, 23), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter, .Visible = False}
        Me.lblUpRes = New System.Windows.Forms.Label() With {.Name = "lblUpRes", .Location = New System.Drawing.Point(220, 95), .Size = New System.Drawing.Size(430, 18)}
        Me.lblNomeStabilita = New System.Windows.Forms.Label() With {.Name = "lblNomeStabilita", .Location = New System.Drawing.Point(10, 125), .Size = New System.Drawing.Size(200, 23), .Text = "Stabilità della connessione"}
        Me.pbarCallWs = New System.Windows.Forms.ProgressBar() With {.Name = "pbarCallWs", .Location = New System.Drawing.Point(220, 125), .Size = New System.Drawing.Size(300, 23), .Maximum = 30}
        Me.lblEsitoAff = New System.Windows.Forms.Label() With {.Name = "lblEsitoAff", .Location = New System.Drawing.Point(660, 125), .Size = New System.Drawing.Size(160, 23), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter, .Visible = False}
        Me.lblCallWsRes = New System.Windows.Forms.Label() With {.Name = "lblCallWsRes", .Location = New System.Drawing.Point(220, 150), .Size = New System.Drawing.Size(430, 18)}
        Me.lblNomeFoto = New System.Windows.Forms.Label() With {.Name = "lblNomeFoto", .Location = New System.Drawing.Point(10, 180), .Size = New System.Drawing.Size(200, 23), .Text = "Fotografie dalla webcam"}
        Me.lblEsitoFoto = New System.Windows.Forms.Label() With {.Name = "lblEsitoFoto", .Location = New System.Drawing.Point(660, 180), .Size = New System.Drawing.Size(160, 23), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter, .Visible = False}
        Me.lblFotoRes = New System.Windows.Forms.Label() With {.Name = "lblFotoRes", .Location = New System.Drawing.Point(220, 180), .Size = New System.Drawing.Size(430, 23)}
        Me.lblNomeAudio = New System.Windows.Forms.Label() With {.Name = "lblNomeAudio", .Location = New System.Drawing.Point(10, 235), .Size = New System.Drawing.Size(200, 23), .Text = "Registrazione audio"}
        Me.pBarAudio = New System.Windows.Forms.ProgressBar() With {.Name = "pBarAudio", .Location = New System.Drawing.Point(220, 235), .Size = New System.Drawing.Size(300, 23)}
        Me.lblTimeAudio = New System.Windows.Forms.Label() With {.Name = "lblTimeAudio", .Location = New System.Drawing.Point(530, 235), .Size = New System.Drawing.Size(120, 23)}
        Me.lblEsitoAudio = New System.Windows.Forms.Label() With {.Name = "lblEsitoAudio", .Location = New System.Drawing.Point(660, 235), .Size = New System.Drawing.Size(160, 23), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter, .Visible = False}
        Me.lblAudioRes = New System.Windows.Forms.Label() With {.Name = "lblAudioRes", .Location = New System.Drawing.Point(220, 260), .Size = New System.Drawing.Size(600, 18)}
        Me.pnlExtWebcam = New System.Windows.Forms.Panel() With {.Name = "pnlExtWebcam", .Location = New System.Drawing.Point(0, 285), .Size = New System.Drawing.Size(840, 55)}
        Me.lblNomeFotoExt = New System.Windows.Forms.Label() With {.Name = "lblNomeFotoExt", .Location = New System.Drawing.Point(10, 5), .Size = New System.Drawing.Size(200, 23), .Text = "Fotografia dal telefono"}
        Me.pBarFotoExt = New System.Windows.Forms.ProgressBar() With {.Name = "pBarFotoExt", .Location = New System.Drawing.Point(220, 5), .Size = New System.Drawing.Size(300, 23)}
        Me.lblTimeFotoExt = New System.Windows.Forms.Label() With {.Name = "lblTimeFotoExt", .Location = New System.Drawing.Point(530, 5), .Size = New System.Drawing.Size(120, 23)}
        Me.lblEsitoFotoExt = New System.Windows.Forms.Label() With {.Name = "lblEsitoFotoExt", .Location = New System.Drawing.Point(660, 5), .Size = New System.Drawing.Size(160, 23), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter, .Visible = False}
        Me.lblFotoExtRes = New System.Windows.Forms.Label() With {.Name = "lblFotoExtRes", .Location = New System.Drawing.Point(220, 30), .Size = New System.Drawing.Size(600, 18)}
        Me.pnlExtWebcam.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNomeFotoExt, Me.pBarFotoExt, Me.lblTimeFotoExt, Me.lblEsitoFotoExt, Me.lblFotoExtRes})
        Me.lblEsito = New System.Windows.Forms.Label() With {.Name = "lblEsito", .Location = New System.Drawing.Point(10, 345), .Size = New System.Drawing.Size(820, 40), .Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter}
        Me.pnlTestInsufficiente = New System.Windows.Forms.Panel() With {.Name = "pnlTestInsufficiente", .Location = New System.Drawing.Point(10, 390), .Size = New System.Drawing.Size(820, 85), .Visible = False}
        Me.lblDescrizioneNonIdoneo = New System.Windows.Forms.Label() With {.Name = "lblDescrizioneNonIdoneo", .Location = New System.Drawing.Point(0, 0), .Size = New System.Drawing.Size(820, 50), .Text = "Il computer non risulta idoneo alla prova: controllare la connessione, la webcam e il microfono, poi premere Riesegui."}
        Me.lnkChat = New System.Windows.Forms.LinkLabel() With {.Name = "lnkChat", .Location = New System.Drawing.Point(0, 55), .Size = New System.Drawing.Size(400, 23), .Text = "Consulta la guida on-line ai test"}
        Me.pnlTestInsufficiente.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDescrizioneNonIdoneo, Me.lnkChat})
        Me.pnlTestGenerale.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNomeDownload, Me.pbarDownload, Me.lblVelDown, Me.lblEsitoDownload, Me.lblDownRes, Me.lblNomeUpload, Me.pbarUpload, Me.lblVelUp, Me.lblEsitoUpload, Me.lblUpRes,
            Me.lblNomeStabilita, Me.pbarCallWs, Me.lblEsitoAff, Me.lblCallWsRes, Me.lblNomeFoto, Me.lblEsitoFoto, Me.lblFotoRes, Me.lblNomeAudio, Me.pBarAudio, Me.lblTimeAudio, Me.lblEsitoAudio, Me.lblAudioRes,
            Me.pnlExtWebcam, Me.lblEsito, Me.pnlTestInsufficiente})
        '
        'pnlTestFoto: l'immagine della webcam e le miniature delle foto inviate
        '
        Me.pnlTestFoto = New System.Windows.Forms.Panel() With {.Name = "pnlTestFoto", .Location = New System.Drawing.Point(10, 50), .Size = New System.Drawing.Size(840, 480), .BackColor = System.Drawing.SystemColors.Control}
        Me.lblTitoloTestFoto = New System.Windows.Forms.Label() With {.Name = "lblTitoloTestFoto", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(820, 25), .Font = titolo, .Text = "Test della webcam: restare davanti alla webcam, in silenzio"}
        Me.vspFoto = New AForge.Controls.VideoSourcePlayer() With {.Name = "vspFoto", .Location = New System.Drawing.Point(10, 45), .Size = New System.Drawing.Size(400, 300)}
        Me.tlpMiniature = New System.Windows.Forms.TableLayoutPanel() With {.Name = "tlpMiniature", .Location = New System.Drawing.Point(420, 45), .Size = New System.Drawing.Size(410, 300), .ColumnCount = 3, .RowCount = 3}
        Me.pbox1 = New System.Windows.Forms.PictureBox()
        Me.pbox2 = New System.Windows.Forms.PictureBox()
        Me.pbox3 = New System.Windows.Forms.PictureBox()
        Me.pbox4 = New System.Windows.Forms.PictureBox()
        Me.pbox5 = New System.Windows.Forms.PictureBox()
        Me.pbox6 = New System.Windows.Forms.PictureBox()
        Me.pbox7 = New System.Windows.Forms.PictureBox()
        Me.pbox8 = New System.Windows.Forms.PictureBox()
        Me.pbox9 = New System.Windows.Forms.PictureBox()
        Dim miniature() As System.Windows.Forms.PictureBox = {Me.pbox1, Me.pbox2, Me.pbox3, Me.pbox4, Me.pbox5, Me.pbox6, Me.pbox7, Me.pbox8, Me.pbox9}
        For i As Integer = 0 To 8
            If i < 3 Then Me.tlpMiniature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
            If i < 3 Then Me.tlpMiniature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.3!))
            miniature(i).Name = "pbox" & (i + 1)
            miniature(i).Dock = System.Windows.Forms.DockStyle.Fill
            miniature(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            miniature(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.tlpMiniature.Controls.Add(miniature(i), i Mod 3, i \ 3)
        Next
        Me.pBarFoto = New System.Windows.Forms.ProgressBar() With {.Name = "pBarFoto", .Location = New System.Drawing.Point(10, 355), .Size = New System.Drawing.Size(400, 23), .Maximum = 10}
        Me.lblTimeFoto = New System.Windows.Forms.Label() With {.Name = "lblTimeFoto", .Location = New System.Drawing.Point(420, 355), .Size = New System.Drawing.Size(200, 23)}
        Me.lblFooterFoto = New System.Windows.Forms.Label() With {.Name = "lblFooterFoto", .Location = New System.Drawing.Point(10, 395), .Size = New System.Drawing.Size(820, 40), .Visible = False, .Text = "Non parlare durante le fotografie: la registrazione del microfono è già in corso."}
        Me.pnlTestFoto.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitoloTestFoto, Me.vspFoto, Me.tlpMiniature, Me.pBarFoto, Me.lblTimeFoto, Me.lblFooterFoto})
        '
        'pnlTestAudio: istruzioni, conto alla rovescia e livello del microfono
        '
        Me.pnlTestAudio = New System.Windows.Forms.Panel() With {.Name = "pnlTestAudio", .Location = New System.Drawing.Point(10, 50), .Size = New System.Drawing.Size(840, 480), .BackColor = System.Drawing.SystemColors.Control}
        Me.lblTitoloTestAudio = New System.Windows.Forms.Label() With {.Name = "lblTitoloTestAudio", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(820, 25), .Font = titolo, .Text = "Test del microfono: parlare ad alta voce durante il conto alla rovescia"}
        Me.lblTestAudio = New System.Windows.Forms.Label() With {.Name = "lblTestAudio", .Location = New System.Drawing.Point(10, 45), .Size = New System.Drawing.Size(740, 200)}
        Me.vpbMicVolume = New VerticalProgressBar() With {.Name = "vpbMicVolume", .Location = New System.Drawing.Point(780, 45), .Size = New System.Drawing.Size(30, 200)}
        Me.lblCountdown = New System.Windows.Forms.Label() With {.Name = "lblCountdown", .Location = New System.Drawing.Point(10, 255), .Size = New System.Drawing.Size(820, 80), .Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold), .TextAlign = System.Drawing.ContentAlignment.MiddleCenter}
        Me.lblTestAudioBottom = New System.Windows.Forms.Label() With {.Name = "lblTestAudioBottom", .Location = New System.Drawing.Point(10, 345), .Size = New System.Drawing.Size(820, 80)}
        Me.pnlTestAudio.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitoloTestAudio, Me.lblTestAudio, Me.vpbMicVolume, Me.lblCountdown, Me.lblTestAudioBottom})
        '
        'Pulsanti e modulo
        '
        Me.btnRiesegui = New System.Windows.Forms.Button() With {.Name = "btnRiesegui", .Location = New System.Drawing.Point(560, 545), .Size = New System.Drawing.Size(140, 35), .Text = "Riesegui"}
        Me.btnChiudi = New System.Windows.Forms.Button() With {.Name = "btnChiudi", .Location = New System.Drawing.Point(710, 545), .Size = New System.Drawing.Size(140, 35), .Text = "Chiudi"}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitolo, Me.pnlTestGenerale, Me.pnlTestFoto, Me.pnlTestAudio, Me.btnRiesegui, Me.btnChiudi})
        Me.ClientSize = New System.Drawing.Size(860, 590)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "TestConnection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test di connessione"
    End Sub

    Friend WithEvents pbarDownload As System.Windows.Forms.ProgressBar
    Friend WithEvents pbarUpload As System.Windows.Forms.ProgressBar
    Friend WithEvents pbarCallWs As System.Windows.Forms.ProgressBar
    Friend WithEvents lblNomeDownload As System.Windows.Forms.Label
    Friend WithEvents lblVelDown As System.Windows.Forms.Label
    Friend WithEvents lblVelUp As System.Windows.Forms.Label
    Friend WithEvents lblNomeUpload As System.Windows.Forms.Label
    Friend WithEvents lblCallWsRes As System.Windows.Forms.Label
    Friend WithEvents lblNomeStabilita As System.Windows.Forms.Label
    Friend WithEvents bgwTest As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblDownRes As System.Windows.Forms.Label
    Friend WithEvents lblUpRes As System.Windows.Forms.Label
    Friend WithEvents btnRiesegui As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblAudioRes As System.Windows.Forms.Label
    Friend WithEvents lblTimeAudio As System.Windows.Forms.Label
    Friend WithEvents lblNomeAudio As System.Windows.Forms.Label
    Friend WithEvents pBarAudio As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFotoRes As System.Windows.Forms.Label
    Friend WithEvents lblTimeFoto As System.Windows.Forms.Label
    Friend WithEvents lblNomeFoto As System.Windows.Forms.Label
    Friend WithEvents pBarFoto As System.Windows.Forms.ProgressBar
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents vspFoto As AForge.Controls.VideoSourcePlayer
    Friend WithEvents pnlTestGenerale As System.Windows.Forms.Panel
    Friend WithEvents pnlTestFoto As System.Windows.Forms.Panel
    Friend WithEvents lblTitoloTestFoto As System.Windows.Forms.Label
    Friend WithEvents pnlTestAudio As System.Windows.Forms.Panel
    Friend WithEvents tlpMiniature As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pbox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox2 As System.Windows.Forms.PictureBox
    Friend WithEvents vpbMicVolume As VerticalProgressBar
    Friend WithEvents lblTestAudio As System.Windows.Forms.Label
    Friend WithEvents pbox9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTestAudioBottom As System.Windows.Forms.Label
    Friend WithEvents lblTitoloTestAudio As System.Windows.Forms.Label
    Friend WithEvents lnkChat As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlTestInsufficiente As System.Windows.Forms.Panel
    Friend WithEvents lblCountdown As System.Windows.Forms.Label
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents lblEsitoAudio As System.Windows.Forms.Label
    Friend WithEvents lblEsitoFoto As System.Windows.Forms.Label
    Friend WithEvents lblEsitoAff As System.Windows.Forms.Label
    Friend WithEvents lblEsitoUpload As System.Windows.Forms.Label
    Friend WithEvents lblEsitoDownload As System.Windows.Forms.Label
    Friend WithEvents pnlExtWebcam As System.Windows.Forms.Panel
    Friend WithEvents lblTimeFotoExt As System.Windows.Forms.Label
    Friend WithEvents lblEsitoFotoExt As System.Windows.Forms.Label
    Friend WithEvents lblNomeFotoExt As System.Windows.Forms.Label
    Friend WithEvents lblFotoExtRes As System.Windows.Forms.Label
    Friend WithEvents pBarFotoExt As System.Windows.Forms.ProgressBar
    Friend WithEvents lblDescrizioneNonIdoneo As System.Windows.Forms.Label
    Friend WithEvents lblFooterFoto As System.Windows.Forms.Label

    Private testFileName As String
    Private testFilePath As String
    Private fotoPath As String
    Private audioPath As String
    Private volumeLevels As List(Of Integer)
    Private audioBytes As Byte()
    Private testInCorso As Boolean
    Private testSuperato As Boolean
End Class

Partial Class frmDomande
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpDomanda As System.Windows.Forms.GroupBox
    Friend WithEvents txtMateria As System.Windows.Forms.TextBox
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents tlpDomanda As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRisp3 As System.Windows.Forms.Button
    Friend WithEvents btnRisp2 As System.Windows.Forms.Button
    Friend WithEvents btnRisp1 As System.Windows.Forms.Button
    Friend WithEvents btnRispDaRivedere As System.Windows.Forms.Button
    Friend WithEvents btnRispCerta As System.Windows.Forms.Button
    Friend WithEvents btnDomPrec As System.Windows.Forms.Button
    Friend WithEvents btnDomSucc As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTempoRimanente As System.Windows.Forms.Label
    Friend WithEvents tmrHeartBeat As System.Windows.Forms.Timer
    Friend WithEvents pboxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnTerminaProva As System.Windows.Forms.Button
    Friend WithEvents tmrSendFoto As System.Windows.Forms.Timer
    Friend WithEvents bgwSendFoto As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwHeartBeat As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrSendAudio As System.Windows.Forms.Timer
    Friend WithEvents bgwSendAudio As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlNumDomande As System.Windows.Forms.Panel
    Friend WithEvents bgwGetDomanda As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblNumDom As System.Windows.Forms.Label
    Friend WithEvents pnlChat As System.Windows.Forms.Panel
    Friend WithEvents lblChatTitle As System.Windows.Forms.Label
    Friend WithEvents vspChat As AForge.Controls.VideoSourcePlayer
    Friend WithEvents lblCommissione As System.Windows.Forms.Label
    Friend WithEvents rtbChat As System.Windows.Forms.RichTextBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents lblCandidato As System.Windows.Forms.Label
    Friend WithEvents btnSendMsgChat As System.Windows.Forms.Button
    Friend WithEvents tmrChat As System.Windows.Forms.Timer
    Friend WithEvents bgwGetChatMsg As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents htxtDomanda As System.Windows.Forms.HtmlPanel
    Friend WithEvents htxtRisp3 As System.Windows.Forms.HtmlPanel
    Public Sub New()
        InitializeComponent()
        Me.Text = CommonFunction.TitoloForm()
        Player = New WMPLib.WindowsMediaPlayer()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTempoRimanente = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTempoTotaleProva = New System.Windows.Forms.Label()
        Me.btnCalcolatrice = New System.Windows.Forms.Button()
        Me.grpNumDomande = New System.Windows.Forms.GroupBox()
        Me.pnlNumDomande = New System.Windows.Forms.Panel()
        Me.tsAudio = New System.Windows.Forms.ToolStrip()
        Me.tlsbArretra = New System.Windows.Forms.ToolStripButton()
        Me.tlsbAcolta = New System.Windows.Forms.ToolStripButton()
        Me.tlsbPausa = New System.Windows.Forms.ToolStripButton()
        Me.tlsbStop = New System.Windows.Forms.ToolStripButton()
        Me.tlsbAvanza = New System.Windows.Forms.ToolStripButton()
        Me.tsddbVelocitaLettura = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MoltoLentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VeloceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoltoVeloceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.grpDomanda = New System.Windows.Forms.GroupBox()
        Me.lblNumDom = New System.Windows.Forms.Label()
        Me.txtMateria = New System.Windows.Forms.TextBox()
        Me.tlpDomanda = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAudioDomanda = New System.Windows.Forms.Button()
        Me.htxtDomanda = New System.Windows.Forms.HtmlPanel()
        Me.btnAudioRisp1 = New System.Windows.Forms.Button()
        Me.btnRisp1 = New System.Windows.Forms.Button()
        Me.htxtRisp1 = New System.Windows.Forms.HtmlPanel()
        Me.btnAudioRisp2 = New System.Windows.Forms.Button()
        Me.btnRisp2 = New System.Windows.Forms.Button()
        Me.htxtRisp2 = New System.Windows.Forms.HtmlPanel()
        Me.btnAudioRisp3 = New System.Windows.Forms.Button()
        Me.btnRisp3 = New System.Windows.Forms.Button()
        Me.htxtRisp3 = New System.Windows.Forms.HtmlPanel()
        Me.btnAudioRisp4 = New System.Windows.Forms.Button()
        Me.btnRisp4 = New System.Windows.Forms.Button()
        Me.htxtRisp4 = New System.Windows.Forms.HtmlPanel()
        Me.grpButtons = New System.Windows.Forms.GroupBox()
        Me.btnDomPrec = New System.Windows.Forms.Button()
        Me.btnRispCerta = New System.Windows.Forms.Button()
        Me.btnRispDaRivedere = New System.Windows.Forms.Button()
        Me.btnDomSucc = New System.Windows.Forms.Button()
        Me.btnTerminaProva = New System.Windows.Forms.Button()
        Me.tmrPlayer = New System.Windows.Forms.Timer(Me.components)
        Me.bgwGetDomanda = New System.ComponentModel.BackgroundWorker()
        Me.bgwSendAudio = New System.ComponentModel.BackgroundWorker()
        Me.tmrSendAudio = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grpNumDomande.SuspendLayout()
        Me.tsAudio.SuspendLayout()
        Me.grpDomanda.SuspendLayout()
        Me.tlpDomanda.SuspendLayout()
        Me.grpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTempoRimanente)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblTempoTotaleProva)
        Me.Panel1.Controls.Add(Me.btnCalcolatrice)
        Me.Panel1.Controls.Add(Me.grpNumDomande)
        Me.Panel1.Controls.Add(Me.tsAudio)
        Me.Panel1.Controls.Add(Me.grpDomanda)
        Me.Panel1.Controls.Add(Me.grpButtons)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 680)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Tempo rimanente:"
        '
        'lblTempoRimanente
        '
        Me.lblTempoRimanente.AutoSize = True
        Me.lblTempoRimanente.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTempoRimanente.Location = New System.Drawing.Point(150, 12)
        Me.lblTempoRimanente.Name = "lblTempoRimanente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label6.Location = New System.Drawing.Point(300, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Durata della prova:"
        '
        'lblTempoTotaleProva
        '
        Me.lblTempoTotaleProva.AutoSize = True
        Me.lblTempoTotaleProva.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTempoTotaleProva.Location = New System.Drawing.Point(450, 12)
        Me.lblTempoTotaleProva.Name = "lblTempoTotaleProva"
        '
        'btnCalcolatrice
        '
        Me.btnCalcolatrice.Location = New System.Drawing.Point(870, 6)
        Me.btnCalcolatrice.Name = "btnCalcolatrice"
        Me.btnCalcolatrice.Size = New System.Drawing.Size(120, 30)
        Me.btnCalcolatrice.TabStop = False
        Me.btnCalcolatrice.Text = "Calcolatrice"
        '
        'grpNumDomande
        '
        Me.grpNumDomande.Controls.Add(Me.pnlNumDomande)
        Me.grpNumDomande.Location = New System.Drawing.Point(10, 40)
        Me.grpNumDomande.Name = "grpNumDomande"
        Me.grpNumDomande.Size = New System.Drawing.Size(980, 126)
        Me.grpNumDomande.Text = "Domande"
        '
        'pnlNumDomande
        '
        Me.pnlNumDomande.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNumDomande.Name = "pnlNumDomande"
        '
        'tsAudio
        '
        Me.tsAudio.Dock = System.Windows.Forms.DockStyle.None
        Me.tsAudio.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsAudio.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsbArretra, Me.tlsbAcolta, Me.tlsbPausa, Me.tlsbStop, Me.tlsbAvanza, Me.tsddbVelocitaLettura})
        Me.tsAudio.Location = New System.Drawing.Point(10, 172)
        Me.tsAudio.Name = "tsAudio"
        Me.tsAudio.Size = New System.Drawing.Size(980, 25)
        '
        Me.tlsbArretra.Name = "tlsbArretra"
        Me.tlsbArretra.Text = "<< 5 s"
        Me.tlsbAcolta.Name = "tlsbAcolta"
        Me.tlsbAcolta.Text = "Ascolta"
        Me.tlsbPausa.Name = "tlsbPausa"
        Me.tlsbPausa.Text = "Pausa"
        Me.tlsbStop.Name = "tlsbStop"
        Me.tlsbStop.Text = "Stop"
        Me.tlsbAvanza.Name = "tlsbAvanza"
        Me.tlsbAvanza.Text = "5 s >>"
        Me.tsddbVelocitaLettura.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoltoLentoToolStripMenuItem, Me.LentoToolStripMenuItem, Me.NormaleToolStripMenuItem, Me.VeloceToolStripMenuItem, Me.MoltoVeloceToolStripMenuItem})
        Me.tsddbVelocitaLettura.Name = "tsddbVelocitaLettura"
        Me.tsddbVelocitaLettura.Text = "Velocità di lettura"
        Me.MoltoLentoToolStripMenuItem.Name = "MoltoLentoToolStripMenuItem"
        Me.MoltoLentoToolStripMenuItem.Text = "Molto lento"
        Me.LentoToolStripMenuItem.Name = "LentoToolStripMenuItem"
        Me.LentoToolStripMenuItem.Text = "Lento"
        Me.NormaleToolStripMenuItem.Checked = True
        Me.NormaleToolStripMenuItem.Name = "NormaleToolStripMenuItem"
        Me.NormaleToolStripMenuItem.Text = "Normale"
        Me.VeloceToolStripMenuItem.Name = "VeloceToolStripMenuItem"
        Me.VeloceToolStripMenuItem.Text = "Veloce"
        Me.MoltoVeloceToolStripMenuItem.Name = "MoltoVeloceToolStripMenuItem"
        Me.MoltoVeloceToolStripMenuItem.Text = "Molto veloce"
        '
        'grpDomanda
        '
        Me.grpDomanda.Controls.Add(Me.lblNumDom)
        Me.grpDomanda.Controls.Add(Me.txtMateria)
        Me.grpDomanda.Controls.Add(Me.tlpDomanda)
        Me.grpDomanda.Location = New System.Drawing.Point(10, 200)
        Me.grpDomanda.Name = "grpDomanda"
        Me.grpDomanda.Size = New System.Drawing.Size(980, 404)
        '
        'lblNumDom
        '
        Me.lblNumDom.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNumDom.Location = New System.Drawing.Point(10, 18)
        Me.lblNumDom.Name = "lblNumDom"
        Me.lblNumDom.Size = New System.Drawing.Size(140, 26)
        '
        'txtMateria
        '
        Me.txtMateria.BackColor = System.Drawing.Color.White
        Me.txtMateria.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtMateria.Location = New System.Drawing.Point(160, 16)
        Me.txtMateria.Name = "txtMateria"
        Me.txtMateria.ReadOnly = True
        Me.txtMateria.Size = New System.Drawing.Size(810, 26)
        Me.txtMateria.TabStop = False
        '
        'tlpDomanda
        '
        Me.tlpDomanda.ColumnCount = 3
        Me.tlpDomanda.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.tlpDomanda.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpDomanda.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDomanda.RowCount = 5
        Me.tlpDomanda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 36.0!))
        Me.tlpDomanda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpDomanda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpDomanda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpDomanda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.tlpDomanda.Controls.Add(Me.btnAudioDomanda, 0, 0)
        Me.tlpDomanda.Controls.Add(Me.htxtDomanda, 1, 0)
        Me.tlpDomanda.SetColumnSpan(Me.htxtDomanda, 2)
        Me.tlpDomanda.Controls.Add(Me.btnAudioRisp1, 0, 1)
        Me.tlpDomanda.Controls.Add(Me.btnRisp1, 1, 1)
        Me.tlpDomanda.Controls.Add(Me.htxtRisp1, 2, 1)
        Me.tlpDomanda.Controls.Add(Me.btnAudioRisp2, 0, 2)
        Me.tlpDomanda.Controls.Add(Me.btnRisp2, 1, 2)
        Me.tlpDomanda.Controls.Add(Me.htxtRisp2, 2, 2)
        Me.tlpDomanda.Controls.Add(Me.btnAudioRisp3, 0, 3)
        Me.tlpDomanda.Controls.Add(Me.btnRisp3, 1, 3)
        Me.tlpDomanda.Controls.Add(Me.htxtRisp3, 2, 3)
        Me.tlpDomanda.Controls.Add(Me.btnAudioRisp4, 0, 4)
        Me.tlpDomanda.Controls.Add(Me.btnRisp4, 1, 4)
        Me.tlpDomanda.Controls.Add(Me.htxtRisp4, 2, 4)
        Me.tlpDomanda.Location = New System.Drawing.Point(10, 50)
        Me.tlpDomanda.Name = "tlpDomanda"
        Me.tlpDomanda.Size = New System.Drawing.Size(960, 346)
        '
        Me.btnAudioDomanda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAudioDomanda.Name = "btnAudioDomanda"
        Me.btnAudioDomanda.Text = "Ascolta"
        Me.htxtDomanda.BackColor = System.Drawing.Color.White
        Me.htxtDomanda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htxtDomanda.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.htxtDomanda.Name = "htxtDomanda"
        Me.btnAudioRisp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAudioRisp1.Name = "btnAudioRisp1"
        Me.btnAudioRisp1.Text = "Ascolta"
        Me.btnRisp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRisp1.Name = "btnRisp1"
        Me.btnRisp1.Text = "1"
        Me.htxtRisp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htxtRisp1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.htxtRisp1.Name = "htxtRisp1"
        Me.btnAudioRisp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAudioRisp2.Name = "btnAudioRisp2"
        Me.btnAudioRisp2.Text = "Ascolta"
        Me.btnRisp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRisp2.Name = "btnRisp2"
        Me.btnRisp2.Text = "2"
        Me.htxtRisp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htxtRisp2.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.htxtRisp2.Name = "htxtRisp2"
        Me.btnAudioRisp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAudioRisp3.Name = "btnAudioRisp3"
        Me.btnAudioRisp3.Text = "Ascolta"
        Me.btnRisp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRisp3.Name = "btnRisp3"
        Me.btnRisp3.Text = "3"
        Me.htxtRisp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htxtRisp3.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.htxtRisp3.Name = "htxtRisp3"
        Me.btnAudioRisp4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAudioRisp4.Name = "btnAudioRisp4"
        Me.btnAudioRisp4.Text = "Ascolta"
        Me.btnRisp4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRisp4.Name = "btnRisp4"
        Me.btnRisp4.Text = "4"
        Me.htxtRisp4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htxtRisp4.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.htxtRisp4.Name = "htxtRisp4"
        '
        'grpButtons
        '
        Me.grpButtons.Controls.Add(Me.btnDomPrec)
        Me.grpButtons.Controls.Add(Me.btnRispCerta)
        Me.grpButtons.Controls.Add(Me.btnRispDaRivedere)
        Me.grpButtons.Controls.Add(Me.btnDomSucc)
        Me.grpButtons.Controls.Add(Me.btnTerminaProva)
        Me.grpButtons.Location = New System.Drawing.Point(10, 608)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(980, 64)
        '
        Me.btnDomPrec.Location = New System.Drawing.Point(10, 16)
        Me.btnDomPrec.Name = "btnDomPrec"
        Me.btnDomPrec.Size = New System.Drawing.Size(150, 40)
        Me.btnDomPrec.Text = "< Precedente"
        Me.btnRispCerta.BackColor = System.Drawing.Color.Green
        Me.btnRispCerta.ForeColor = System.Drawing.Color.White
        Me.btnRispCerta.Location = New System.Drawing.Point(200, 16)
        Me.btnRispCerta.Name = "btnRispCerta"
        Me.btnRispCerta.Size = New System.Drawing.Size(190, 40)
        Me.btnRispCerta.Text = "Risposta certa"
        Me.btnRispDaRivedere.BackColor = System.Drawing.Color.Yellow
        Me.btnRispDaRivedere.Location = New System.Drawing.Point(400, 16)
        Me.btnRispDaRivedere.Name = "btnRispDaRivedere"
        Me.btnRispDaRivedere.Size = New System.Drawing.Size(190, 40)
        Me.btnRispDaRivedere.Text = "Risposta da rivedere"
        Me.btnDomSucc.Location = New System.Drawing.Point(630, 16)
        Me.btnDomSucc.Name = "btnDomSucc"
        Me.btnDomSucc.Size = New System.Drawing.Size(150, 40)
        Me.btnDomSucc.Text = "Successiva >"
        Me.btnTerminaProva.Location = New System.Drawing.Point(820, 16)
        Me.btnTerminaProva.Name = "btnTerminaProva"
        Me.btnTerminaProva.Size = New System.Drawing.Size(150, 40)
        Me.btnTerminaProva.Text = "Termina prova"
        '
        'tmrSendAudio
        '
        Me.tmrSendAudio.Enabled = True
        Me.tmrSendAudio.Interval = 60000
        '
        'frmDomande
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Name = "frmDomande"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpNumDomande.ResumeLayout(False)
        Me.tsAudio.ResumeLayout(False)
        Me.tsAudio.PerformLayout()
        Me.grpDomanda.ResumeLayout(False)
        Me.grpDomanda.PerformLayout()
        Me.tlpDomanda.ResumeLayout(False)
        Me.grpButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

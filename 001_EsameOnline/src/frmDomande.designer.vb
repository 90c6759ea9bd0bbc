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
End Class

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

    Friend WithEvents pbarDownload As System.Windows.Forms.ProgressBar
    Friend WithEvents pbarUpload As System.Windows.Forms.ProgressBar
    Friend WithEvents pbarCallWs As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblVelDown As System.Windows.Forms.Label
    Friend WithEvents lblVelUp As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCallWsRes As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bgwTest As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblDownRes As System.Windows.Forms.Label
    Friend WithEvents lblUpRes As System.Windows.Forms.Label
    Friend WithEvents btnRiesegui As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblAudioRes As System.Windows.Forms.Label
    Friend WithEvents lblTimeAudio As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pBarAudio As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFotoRes As System.Windows.Forms.Label
    Friend WithEvents lblTimeFoto As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pBarFoto As System.Windows.Forms.ProgressBar
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents vspFoto As AForge.Controls.VideoSourcePlayer
    Friend WithEvents pnlTestGenerale As System.Windows.Forms.Panel
    Friend WithEvents pnlTestFoto As System.Windows.Forms.Panel
    Friend WithEvents lblTitoloTestFoto As System.Windows.Forms.Label
    Friend WithEvents pnlTestAudio As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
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
    Friend WithEvents Label5 As System.Windows.Forms.Label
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblFotoExtRes As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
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

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.lblSelWebcam = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboBoxCameras = New System.Windows.Forms.ComboBox()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnPlayRecMic = New System.Windows.Forms.Button()
        Me.btnSaveConfig = New System.Windows.Forms.Button()
        Me.VideoSourcePlayer1 = New AForge.Controls.VideoSourcePlayer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnlTestMic1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnStep1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.pnlTestMic3 = New System.Windows.Forms.Panel()
        Me.btnRieseguiTest = New System.Windows.Forms.Button()
        Me.picMicKO = New System.Windows.Forms.PictureBox()
        Me.picMicOK = New System.Windows.Forms.PictureBox()
        Me.txtFineReg = New System.Windows.Forms.TextBox()
        Me.txtFineRegKO = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlTestMic2 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnStep2 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.vpbMicVolume = New EsameOnline.VerticalProgressBar()
        Me.btnConfigMic = New System.Windows.Forms.Button()
        Me.cboMic = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlTestMic1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTestMic3.SuspendLayout()
        CType(Me.picMicKO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMicOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTestMic2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSelWebcam
        '
        Me.lblSelWebcam.AutoSize = True
        Me.lblSelWebcam.Location = New System.Drawing.Point(6, 25)
        Me.lblSelWebcam.Name = "lblSelWebcam"
        Me.lblSelWebcam.Size = New System.Drawing.Size(280, 13)
        Me.lblSelWebcam.TabIndex = 1
        Me.lblSelWebcam.Text = "Web Cam(ATTENZIONE Contrassegnate eventuali microfoni)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "ANTEPRIMA(ATTENZIONE Contrassegnate eventuali microfoni)"
        '
        'comboBoxCameras
        '
        Me.comboBoxCameras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comboBoxCameras.BackColor = System.Drawing.Color.White
        Me.comboBoxCameras.FormattingEnabled = True
        Me.comboBoxCameras.Location = New System.Drawing.Point(7, 41)
        Me.comboBoxCameras.Name = "comboBoxCameras"
        Me.comboBoxCameras.Size = New System.Drawing.Size(337, 21)
        Me.comboBoxCameras.TabIndex = 19
        '
        'btnConfig
        '
        Me.btnConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfig.Location = New System.Drawing.Point(350, 40)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(92, 21)
        Me.btnConfig.TabIndex = 18
        Me.btnConfig.Text = "Configura"
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'btnPlayRecMic
        '
        Me.btnPlayRecMic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlayRecMic.Location = New System.Drawing.Point(177, 278)
        Me.btnPlayRecMic.Name = "btnPlayRecMic"
        Me.btnPlayRecMic.Size = New System.Drawing.Size(75, 23)
        Me.btnPlayRecMic.TabIndex = 24
        Me.btnPlayRecMic.Text = "ASCOLTA"
        Me.btnPlayRecMic.UseVisualStyleBackColor = True
        '
        'btnSaveConfig
        '
        Me.btnSaveConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveConfig.Location = New System.Drawing.Point(811, 504)
        Me.btnSaveConfig.Name = "btnSaveConfig"
        Me.btnSaveConfig.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveConfig.TabIndex = 25
        Me.btnSaveConfig.Text = "OK"
        Me.btnSaveConfig.UseVisualStyleBackColor = True
        '
        'VideoSourcePlayer1
        '
        Me.VideoSourcePlayer1.BackColor = System.Drawing.SystemColors.Control
        Me.VideoSourcePlayer1.Location = New System.Drawing.Point(7, 81)
        Me.VideoSourcePlayer1.Name = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.Size = New System.Drawing.Size(435, 323)
        Me.VideoSourcePlayer1.TabIndex = 26
        Me.VideoSourcePlayer1.Text = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.VideoSource = Nothing
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblSelWebcam)
        Me.GroupBox1.Controls.Add(Me.VideoSourcePlayer1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnConfig)
        Me.GroupBox1.Controls.Add(Me.comboBoxCameras)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 416)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seleziona Webcam"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pnlTestMic3)
        Me.GroupBox2.Controls.Add(Me.pnlTestMic1)
        Me.GroupBox2.Controls.Add(Me.pnlTestMic2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.vpbMicVolume)
        Me.GroupBox2.Controls.Add(Me.btnConfigMic)
        Me.GroupBox2.Controls.Add(Me.cboMic)
        Me.GroupBox2.Location = New System.Drawing.Point(457, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(429, 416)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Configura Microfono"
        '
        'pnlTestMic1
        '
        Me.pnlTestMic1.Controls.Add(Me.PictureBox3)
        Me.pnlTestMic1.Controls.Add(Me.btnStep1)
        Me.pnlTestMic1.Controls.Add(Me.TextBox1)
        Me.pnlTestMic1.Location = New System.Drawing.Point(55, 80)
        Me.pnlTestMic1.Name = "pnlTestMic1"
        Me.pnlTestMic1.Size = New System.Drawing.Size(358, 323)
        Me.pnlTestMic1.TabIndex = 29
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(2, 14)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 30
        Me.PictureBox3.TabStop = False
        '
        'btnStep1
        '
        Me.btnStep1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStep1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStep1.Location = New System.Drawing.Point(114, 237)
        Me.btnStep1.Name = "btnStep1"
        Me.btnStep1.Size = New System.Drawing.Size(117, 23)
        Me.btnStep1.TabIndex = 29
        Me.btnStep1.Text = "CONTINUA"
        Me.btnStep1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(118, 14)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(224, 192)
        Me.TextBox1.TabIndex = 28
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'pnlTestMic3
        '
        Me.pnlTestMic3.Controls.Add(Me.btnRieseguiTest)
        Me.pnlTestMic3.Controls.Add(Me.picMicOK)
        Me.pnlTestMic3.Controls.Add(Me.txtFineReg)
        Me.pnlTestMic3.Controls.Add(Me.btnPlayRecMic)
        Me.pnlTestMic3.Controls.Add(Me.txtFineRegKO)
        Me.pnlTestMic3.Controls.Add(Me.picMicKO)
        Me.pnlTestMic3.Location = New System.Drawing.Point(53, 78)
        Me.pnlTestMic3.Name = "pnlTestMic3"
        Me.pnlTestMic3.Size = New System.Drawing.Size(361, 323)
        Me.pnlTestMic3.TabIndex = 31
        '
        'btnRieseguiTest
        '
        Me.btnRieseguiTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRieseguiTest.Location = New System.Drawing.Point(258, 278)
        Me.btnRieseguiTest.Name = "btnRieseguiTest"
        Me.btnRieseguiTest.Size = New System.Drawing.Size(85, 23)
        Me.btnRieseguiTest.TabIndex = 32
        Me.btnRieseguiTest.Text = "RIESEGUI TEST"
        Me.btnRieseguiTest.UseVisualStyleBackColor = True
        '
        'picMicKO
        '
        Me.picMicKO.Image = CType(resources.GetObject("picMicKO.Image"), System.Drawing.Image)
        Me.picMicKO.Location = New System.Drawing.Point(4, 5)
        Me.picMicKO.Name = "picMicKO"
        Me.picMicKO.Size = New System.Drawing.Size(100, 100)
        Me.picMicKO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMicKO.TabIndex = 30
        Me.picMicKO.TabStop = False
        '
        'picMicOK
        '
        Me.picMicOK.Image = CType(resources.GetObject("picMicOK.Image"), System.Drawing.Image)
        Me.picMicOK.Location = New System.Drawing.Point(4, 5)
        Me.picMicOK.Name = "picMicOK"
        Me.picMicOK.Size = New System.Drawing.Size(100, 100)
        Me.picMicOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMicOK.TabIndex = 29
        Me.picMicOK.TabStop = False
        '
        'txtFineReg
        '
        Me.txtFineReg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFineReg.BackColor = System.Drawing.Color.White
        Me.txtFineReg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFineReg.Location = New System.Drawing.Point(116, 5)
        Me.txtFineReg.Multiline = True
        Me.txtFineReg.Name = "txtFineReg"
        Me.txtFineReg.ReadOnly = True
        Me.txtFineReg.Size = New System.Drawing.Size(227, 195)
        Me.txtFineReg.TabIndex = 28
        Me.txtFineReg.Text = resources.GetString("txtFineReg.Text")
        '
        'txtFineRegKO
        '
        Me.txtFineRegKO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFineRegKO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFineRegKO.Location = New System.Drawing.Point(116, 5)
        Me.txtFineRegKO.Multiline = True
        Me.txtFineRegKO.Name = "txtFineRegKO"
        Me.txtFineRegKO.ReadOnly = True
        Me.txtFineRegKO.Size = New System.Drawing.Size(227, 195)
        Me.txtFineRegKO.TabIndex = 31
        Me.txtFineRegKO.Text = "NON SEMBRA ESSERCI AUDIO NEL TUO FILE DI TEST, PROVA DI NUOVO A COMPIERE IL TEST "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Livello sonoro del Microfono. Deve aumentare quando parli"
        '
        'pnlTestMic2
        '
        Me.pnlTestMic2.Controls.Add(Me.PictureBox2)
        Me.pnlTestMic2.Controls.Add(Me.btnStep2)
        Me.pnlTestMic2.Controls.Add(Me.TextBox2)
        Me.pnlTestMic2.Location = New System.Drawing.Point(54, 80)
        Me.pnlTestMic2.Name = "pnlTestMic2"
        Me.pnlTestMic2.Size = New System.Drawing.Size(358, 323)
        Me.pnlTestMic2.TabIndex = 30
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(4, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'btnStep2
        '
        Me.btnStep2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStep2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStep2.Location = New System.Drawing.Point(101, 257)
        Me.btnStep2.Name = "btnStep2"
        Me.btnStep2.Size = New System.Drawing.Size(131, 23)
        Me.btnStep2.TabIndex = 30
        Me.btnStep2.Text = "ESEGUI TEST"
        Me.btnStep2.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(120, 14)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(224, 217)
        Me.TextBox2.TabIndex = 28
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'vpbMicVolume
        '
        Me.vpbMicVolume.Location = New System.Drawing.Point(9, 81)
        Me.vpbMicVolume.Name = "vpbMicVolume"
        Me.vpbMicVolume.Size = New System.Drawing.Size(41, 323)
        Me.vpbMicVolume.TabIndex = 32
        '
        'btnConfigMic
        '
        Me.btnConfigMic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigMic.Location = New System.Drawing.Point(339, 40)
        Me.btnConfigMic.Name = "btnConfigMic"
        Me.btnConfigMic.Size = New System.Drawing.Size(75, 23)
        Me.btnConfigMic.TabIndex = 26
        Me.btnConfigMic.Text = "Configura"
        Me.btnConfigMic.UseVisualStyleBackColor = True
        Me.btnConfigMic.Visible = False
        '
        'cboMic
        '
        Me.cboMic.FormattingEnabled = True
        Me.cboMic.Location = New System.Drawing.Point(9, 42)
        Me.cboMic.Name = "cboMic"
        Me.cboMic.Size = New System.Drawing.Size(324, 21)
        Me.cboMic.TabIndex = 25
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 417)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(884, 83)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(47, 12)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(831, 65)
        Me.TextBox3.TabIndex = 29
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(893, 532)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSaveConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazioni Esame"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlTestMic1.ResumeLayout(False)
        Me.pnlTestMic1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTestMic3.ResumeLayout(False)
        Me.pnlTestMic3.PerformLayout()
        CType(Me.picMicKO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMicOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTestMic2.ResumeLayout(False)
        Me.pnlTestMic2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSelWebcam As Label
    Friend WithEvents Label1 As Label
    Private WithEvents comboBoxCameras As ComboBox
    Private WithEvents btnConfig As Button
    Friend WithEvents btnPlayRecMic As Button
    Friend WithEvents btnSaveConfig As Button
    Friend WithEvents VideoSourcePlayer1 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnConfigMic As Button
    Friend WithEvents cboMic As ComboBox
    Friend WithEvents pnlTestMic1 As Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents pnlTestMic2 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents btnStep2 As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents btnStep1 As Button
    Friend WithEvents pnlTestMic3 As Panel
    Friend WithEvents picMicOK As PictureBox
    Friend WithEvents txtFineReg As TextBox
    Friend WithEvents picMicKO As PictureBox
    Friend WithEvents btnRieseguiTest As Button
    Friend WithEvents txtFineRegKO As TextBox
    Friend WithEvents vpbMicVolume As VerticalProgressBar
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents PictureBox1 As PictureBox
End Class

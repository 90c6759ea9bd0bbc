<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttesaAccettazione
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttesaAccettazione))
        Me.tmrAttesaAccettazioneExternal = New System.Windows.Forms.Timer(Me.components)
        Me.lblStato = New System.Windows.Forms.Label()
        Me.tmrAttesaTestConnessioneExternal = New System.Windows.Forms.Timer(Me.components)
        Me.lblCodiceTest = New System.Windows.Forms.Label()
        Me.lblPosizioneDevice = New System.Windows.Forms.Label()
        Me.picEsempioPosizione = New System.Windows.Forms.PictureBox()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.picQRCodeCredenziali = New System.Windows.Forms.PictureBox()
        Me.picFotoExt = New System.Windows.Forms.PictureBox()
        Me.picRecording = New System.Windows.Forms.PictureBox()
        Me.htxtIstruzioni = New System.Windows.Forms.HtmlPanel()
        Me.lblImgDevice = New System.Windows.Forms.Label()
        Me.lblbTitoloQR = New System.Windows.Forms.Label()
        CType(Me.picEsempioPosizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picQRCodeCredenziali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFotoExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRecording, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrAttesaAccettazioneExternal
        '
        Me.tmrAttesaAccettazioneExternal.Interval = 1000
        '
        'lblStato
        '
        Me.lblStato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStato.Font = New System.Drawing.Font(t(34484), 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStato.Location = New System.Drawing.Point(356, 632)
        Me.lblStato.Name = t(45140)
        Me.lblStato.Size = New System.Drawing.Size(410, 28)
        Me.lblStato.TabIndex = 3
        Me.lblStato.Text = t(45160)
        Me.lblStato.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrAttesaTestConnessioneExternal
        '
        '
        'lblCodiceTest
        '
        Me.lblCodiceTest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCodiceTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCodiceTest.Font = New System.Drawing.Font(t(34484), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceTest.Location = New System.Drawing.Point(412, 485)
        Me.lblCodiceTest.Name = t(45252)
        Me.lblCodiceTest.Size = New System.Drawing.Size(206, 40)
        Me.lblCodiceTest.TabIndex = 6
        Me.lblCodiceTest.Text = t(45282)
        Me.lblCodiceTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPosizioneDevice
        '
        Me.lblPosizioneDevice.AutoSize = True
        Me.lblPosizioneDevice.Font = New System.Drawing.Font(t(34484), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosizioneDevice.Location = New System.Drawing.Point(12, 197)
        Me.lblPosizioneDevice.Name = t(45330)
        Me.lblPosizioneDevice.Size = New System.Drawing.Size(231, 18)
        Me.lblPosizioneDevice.TabIndex = 12
        Me.lblPosizioneDevice.Text = t(45370)
        Me.lblPosizioneDevice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picEsempioPosizione
        '
        Me.picEsempioPosizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picEsempioPosizione.Image = CType(resources.GetObject(t(45448)), System.Drawing.Image)
        Me.picEsempioPosizione.Location = New System.Drawing.Point(15, 218)
        Me.picEsempioPosizione.Name = t(45502)
        Me.picEsempioPosizione.Size = New System.Drawing.Size(373, 198)
        Me.picEsempioPosizione.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEsempioPosizione.TabIndex = 11
        Me.picEsempioPosizione.TabStop = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font(t(34484), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.Image = CType(resources.GetObject(t(45544)), System.Drawing.Image)
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(898, 628)
        Me.btnAnnulla.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAnnulla.Name = t(45580)
        Me.btnAnnulla.Size = New System.Drawing.Size(103, 37)
        Me.btnAnnulla.TabIndex = 10
        Me.btnAnnulla.Text = t(45604)
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font(t(34484), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = CType(resources.GetObject(t(45622)), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(784, 628)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOK.Name = t(45648)
        Me.btnOK.Size = New System.Drawing.Size(103, 37)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = t(45662)
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'picQRCodeCredenziali
        '
        Me.picQRCodeCredenziali.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picQRCodeCredenziali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picQRCodeCredenziali.Location = New System.Drawing.Point(412, 281)
        Me.picQRCodeCredenziali.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picQRCodeCredenziali.Name = t(45682)
        Me.picQRCodeCredenziali.Size = New System.Drawing.Size(206, 182)
        Me.picQRCodeCredenziali.TabIndex = 0
        Me.picQRCodeCredenziali.TabStop = False
        '
        'picFotoExt
        '
        Me.picFotoExt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picFotoExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFotoExt.Location = New System.Drawing.Point(407, 218)
        Me.picFotoExt.Name = t(45726)
        Me.picFotoExt.Size = New System.Drawing.Size(594, 402)
        Me.picFotoExt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFotoExt.TabIndex = 7
        Me.picFotoExt.TabStop = False
        Me.picFotoExt.Visible = False
        '
        'picRecording
        '
        Me.picRecording.BackColor = System.Drawing.Color.White
        Me.picRecording.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picRecording.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picRecording.Image = CType(resources.GetObject(t(45750)), System.Drawing.Image)
        Me.picRecording.Location = New System.Drawing.Point(410, 222)
        Me.picRecording.Name = t(45790)
        Me.picRecording.Size = New System.Drawing.Size(31, 30)
        Me.picRecording.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRecording.TabIndex = 13
        Me.picRecording.TabStop = False
        Me.picRecording.Visible = False
        '
        'htxtIstruzioni
        '
        Me.htxtIstruzioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.htxtIstruzioni.AutoScroll = True
        Me.htxtIstruzioni.AutoScrollMinSize = New System.Drawing.Size(1005, 18)
        Me.htxtIstruzioni.BackColor = System.Drawing.SystemColors.Control
        Me.htxtIstruzioni.Font = New System.Drawing.Font(t(34484), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htxtIstruzioni.Location = New System.Drawing.Point(1, 1)
        Me.htxtIstruzioni.Name = t(45818)
        Me.htxtIstruzioni.Size = New System.Drawing.Size(1005, 193)
        Me.htxtIstruzioni.TabIndex = 14
        Me.htxtIstruzioni.Text = t(45850)
        Me.htxtIstruzioni.TextHtmlEncoded = t(45850)
        '
        'lblImgDevice
        '
        Me.lblImgDevice.AutoSize = True
        Me.lblImgDevice.Font = New System.Drawing.Font(t(34484), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImgDevice.Location = New System.Drawing.Point(408, 197)
        Me.lblImgDevice.Name = t(45860)
        Me.lblImgDevice.Size = New System.Drawing.Size(205, 18)
        Me.lblImgDevice.TabIndex = 15
        Me.lblImgDevice.Text = t(45888)
        Me.lblImgDevice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblbTitoloQR
        '
        Me.lblbTitoloQR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblbTitoloQR.BackColor = System.Drawing.Color.DarkGreen
        Me.lblbTitoloQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbTitoloQR.Font = New System.Drawing.Font(t(34484), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbTitoloQR.ForeColor = System.Drawing.Color.White
        Me.lblbTitoloQR.Location = New System.Drawing.Point(412, 237)
        Me.lblbTitoloQR.Name = t(45954)
        Me.lblbTitoloQR.Size = New System.Drawing.Size(206, 40)
        Me.lblbTitoloQR.TabIndex = 16
        Me.lblbTitoloQR.Text = t(37994)
        Me.lblbTitoloQR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAttesaAccettazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        ' Il nome del carattere è un testo nascosto (t): senza scala la finestra resta come disegnata.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 674)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblbTitoloQR)
        Me.Controls.Add(Me.picQRCodeCredenziali)
        Me.Controls.Add(Me.lblCodiceTest)
        Me.Controls.Add(Me.lblImgDevice)
        Me.Controls.Add(Me.picRecording)
        Me.Controls.Add(Me.htxtIstruzioni)
        Me.Controls.Add(Me.lblPosizioneDevice)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.picEsempioPosizione)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.picFotoExt)
        Me.Font = New System.Drawing.Font(t(34484), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = t(45982)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = t(46028)
        Me.TopMost = True
        CType(Me.picEsempioPosizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picQRCodeCredenziali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFotoExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRecording, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picQRCodeCredenziali As System.Windows.Forms.PictureBox
    Friend WithEvents tmrAttesaAccettazioneExternal As System.Windows.Forms.Timer
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents tmrAttesaTestConnessioneExternal As System.Windows.Forms.Timer
    Friend WithEvents lblCodiceTest As System.Windows.Forms.Label
    Friend WithEvents picFotoExt As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents picEsempioPosizione As System.Windows.Forms.PictureBox
    Friend WithEvents lblPosizioneDevice As System.Windows.Forms.Label
    Friend WithEvents picRecording As System.Windows.Forms.PictureBox
    Friend WithEvents htxtIstruzioni As System.Windows.Forms.HtmlPanel
    Friend WithEvents lblImgDevice As System.Windows.Forms.Label
    Friend WithEvents lblbTitoloQR As System.Windows.Forms.Label
End Class

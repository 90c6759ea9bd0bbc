<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttesaAvvioProva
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttesaAvvioProva))
        Me.txtOraInizioProva = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNominativo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTempoMancante = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.htxtMessaggioAttesa = New System.Windows.Forms.HtmlPanel()
        Me.pnlAvvisoChat = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tmrAttesaAvvio = New System.Windows.Forms.Timer(Me.components)
        Me.pboxLogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.htxtMessaggioAttesa.SuspendLayout()
        Me.pnlAvvisoChat.SuspendLayout()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOraInizioProva
        '
        Me.txtOraInizioProva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOraInizioProva.BackColor = System.Drawing.Color.White
        Me.txtOraInizioProva.Enabled = False
        Me.txtOraInizioProva.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOraInizioProva.ForeColor = System.Drawing.Color.Black
        Me.txtOraInizioProva.Location = New System.Drawing.Point(242, 40)
        Me.txtOraInizioProva.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtOraInizioProva.Name = "txtOraInizioProva"
        Me.txtOraInizioProva.Size = New System.Drawing.Size(231, 26)
        Me.txtOraInizioProva.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 42)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(212, 22)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Ora di in&&zio prova"
        '
        'txtNominativo
        '
        Me.txtNominativo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNominativo.BackColor = System.Drawing.Color.White
        Me.txtNominativo.Enabled = False
        Me.txtNominativo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNominativo.ForeColor = System.Drawing.Color.Black
        Me.txtNominativo.Location = New System.Drawing.Point(242, 11)
        Me.txtNominativo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNominativo.Name = "txtNominativo"
        Me.txtNominativo.Size = New System.Drawing.Size(231, 26)
        Me.txtNominativo.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 22)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Nominati&&vo"
        '
        'txtTempoMancante
        '
        Me.txtTempoMancante.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTempoMancante.BackColor = System.Drawing.Color.White
        Me.txtTempoMancante.Enabled = False
        Me.txtTempoMancante.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempoMancante.ForeColor = System.Drawing.Color.Black
        Me.txtTempoMancante.Location = New System.Drawing.Point(242, 70)
        Me.txtTempoMancante.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTempoMancante.Name = "txtTempoMancante"
        Me.txtTempoMancante.Size = New System.Drawing.Size(231, 26)
        Me.txtTempoMancante.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 72)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 22)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "T&&empo mancante al test"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.htxtMessaggioAttesa)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(991, 579)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'htxtMessaggioAttesa
        '
        Me.htxtMessaggioAttesa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.htxtMessaggioAttesa.AutoScroll = True
        Me.htxtMessaggioAttesa.AutoScrollMinSize = New System.Drawing.Size(983, 0)
        Me.htxtMessaggioAttesa.BackColor = System.Drawing.SystemColors.Window
        Me.htxtMessaggioAttesa.Controls.Add(Me.pnlAvvisoChat)
        Me.htxtMessaggioAttesa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.htxtMessaggioAttesa.Location = New System.Drawing.Point(4, 11)
        Me.htxtMessaggioAttesa.Name = "htxtMessaggioAttesa"
        Me.htxtMessaggioAttesa.Size = New System.Drawing.Size(983, 563)
        Me.htxtMessaggioAttesa.TabIndex = 3
        Me.htxtMessaggioAttesa.TextHtmlEncoded = ""
        '
        'pnlAvvisoChat
        '
        Me.pnlAvvisoChat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAvvisoChat.Controls.Add(Me.btnOk)
        Me.pnlAvvisoChat.Controls.Add(Me.Label2)
        Me.pnlAvvisoChat.Location = New System.Drawing.Point(266, 175)
        Me.pnlAvvisoChat.Name = "pnlAvvisoChat"
        Me.pnlAvvisoChat.Size = New System.Drawing.Size(477, 149)
        Me.pnlAvvisoChat.TabIndex = 0
        Me.pnlAvvisoChat.Visible = False
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(195, 93)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(88, 37)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(350, 44)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "E&&' richiesta al candidato assistenza da parte del docente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "L'operazione in c" &
    "orso verrà sospesa, per consentire la chat tra il candidato ed il docente."
        '
        'tmrAttesaAvvio
        '
        Me.tmrAttesaAvvio.Enabled = True
        Me.tmrAttesaAvvio.Interval = 1000
        '
        'pboxLogo
        '
        Me.pboxLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pboxLogo.BackColor = System.Drawing.Color.Transparent
        Me.pboxLogo.Image = Global.EsameOnline.My.Resources.Resources.Logo
        Me.pboxLogo.Location = New System.Drawing.Point(9, 1)
        Me.pboxLogo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pboxLogo.Name = "pboxLogo"
        Me.pboxLogo.Size = New System.Drawing.Size(511, 99)
        Me.pboxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pboxLogo.TabIndex = 7
        Me.pboxLogo.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtOraInizioProva)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtTempoMancante)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtNominativo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(527, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(478, 100)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        'frmAttesaAvvioProva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 674)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pboxLogo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttesaAvvioProva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ple&&se wait"
        Me.GroupBox1.ResumeLayout(False)
        Me.htxtMessaggioAttesa.ResumeLayout(False)
        Me.pnlAvvisoChat.ResumeLayout(False)
        Me.pnlAvvisoChat.PerformLayout()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pboxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents txtOraInizioProva As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNominativo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTempoMancante As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tmrAttesaAvvio As System.Windows.Forms.Timer
    Friend WithEvents htxtMessaggioAttesa As System.Windows.Forms.HtmlPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlAvvisoChat As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
End Class

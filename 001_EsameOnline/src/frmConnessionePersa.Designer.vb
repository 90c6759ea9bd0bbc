<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnessionePersa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnessionePersa))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtMessaggio = New System.Windows.Forms.TextBox()
        Me.btnRiConnetti = New System.Windows.Forms.Button()
        Me.pboxLogo = New System.Windows.Forms.PictureBox()
        Me.btnTerminaProva = New System.Windows.Forms.Button()
        Me.txtRiconnessioneKO = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 85)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(807, 124)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(155, 20)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(637, 68)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "Siamo spiacenti, ma per raggiungere il limite di tempo previsto per la prova la s" & _
    "ua connessione ad internet è stata persa in modo definitivo. L'esame non potrà p" & _
    "ertanto essere valutato."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(18, 11)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtMessaggio)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 236)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(807, 270)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'txtMessaggio
        '
        Me.txtMessaggio.AcceptsReturn = True
        Me.txtMessaggio.AcceptsTab = True
        Me.txtMessaggio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessaggio.BackColor = System.Drawing.Color.White
        Me.txtMessaggio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessaggio.Location = New System.Drawing.Point(4, 15)
        Me.txtMessaggio.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMessaggio.Multiline = True
        Me.txtMessaggio.Name = "txtMessaggio"
        Me.txtMessaggio.ReadOnly = True
        Me.txtMessaggio.Size = New System.Drawing.Size(799, 251)
        Me.txtMessaggio.TabIndex = 2
        Me.txtMessaggio.Text = resources.GetString("txtMessaggio.Text")
        '
        'btnRiConnetti
        '
        Me.btnRiConnetti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRiConnetti.Image = CType(resources.GetObject("btnRiConnetti.Image"), System.Drawing.Image)
        Me.btnRiConnetti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRiConnetti.Location = New System.Drawing.Point(209, 512)
        Me.btnRiConnetti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRiConnetti.Name = "btnRiConnetti"
        Me.btnRiConnetti.Size = New System.Drawing.Size(199, 47)
        Me.btnRiConnetti.TabIndex = 11
        Me.btnRiConnetti.Text = "Effettua Tentativo Riconnessione"
        Me.btnRiConnetti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRiConnetti.UseVisualStyleBackColor = True
        '
        'pboxLogo
        '
        Me.pboxLogo.Image = Global.EsameOnline.My.Resources.Resources.Logo
        Me.pboxLogo.Location = New System.Drawing.Point(12, 4)
        Me.pboxLogo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pboxLogo.Name = "pboxLogo"
        Me.pboxLogo.Size = New System.Drawing.Size(290, 75)
        Me.pboxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pboxLogo.TabIndex = 12
        Me.pboxLogo.TabStop = False
        '
        'btnTerminaProva
        '
        Me.btnTerminaProva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTerminaProva.Image = CType(resources.GetObject("btnTerminaProva.Image"), System.Drawing.Image)
        Me.btnTerminaProva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTerminaProva.Location = New System.Drawing.Point(432, 512)
        Me.btnTerminaProva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTerminaProva.Name = "btnTerminaProva"
        Me.btnTerminaProva.Size = New System.Drawing.Size(199, 47)
        Me.btnTerminaProva.TabIndex = 13
        Me.btnTerminaProva.Text = "Termina Prova"
        Me.btnTerminaProva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTerminaProva.UseVisualStyleBackColor = True
        '
        'txtRiconnessioneKO
        '
        Me.txtRiconnessioneKO.AcceptsReturn = True
        Me.txtRiconnessioneKO.AcceptsTab = True
        Me.txtRiconnessioneKO.BackColor = System.Drawing.Color.White
        Me.txtRiconnessioneKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRiconnessioneKO.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRiconnessioneKO.ForeColor = System.Drawing.Color.Red
        Me.txtRiconnessioneKO.Location = New System.Drawing.Point(166, 177)
        Me.txtRiconnessioneKO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRiconnessioneKO.Multiline = True
        Me.txtRiconnessioneKO.Name = "txtRiconnessioneKO"
        Me.txtRiconnessioneKO.ReadOnly = True
        Me.txtRiconnessioneKO.Size = New System.Drawing.Size(566, 62)
        Me.txtRiconnessioneKO.TabIndex = 2
        Me.txtRiconnessioneKO.Text = "TENTATIVO DI RICONNESSIONE NON RIUSCITO"
        Me.txtRiconnessioneKO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRiconnessioneKO.Visible = False
        '
        'frmConnessionePersa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(832, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtRiconnessioneKO)
        Me.Controls.Add(Me.btnTerminaProva)
        Me.Controls.Add(Me.pboxLogo)
        Me.Controls.Add(Me.btnRiConnetti)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConnessionePersa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connessione ad Internet Assente"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRiConnetti As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMessaggio As System.Windows.Forms.TextBox
    Friend WithEvents pboxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnTerminaProva As System.Windows.Forms.Button
    Friend WithEvents txtRiconnessioneKO As System.Windows.Forms.TextBox
End Class

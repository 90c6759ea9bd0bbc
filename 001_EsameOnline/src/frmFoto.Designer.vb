<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoto))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblVolto = New System.Windows.Forms.Label()
        Me.VideoSourcePlayer1 = New AForge.Controls.VideoSourcePlayer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnScattaFoto = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Verifica che in questa inquadratura sia presente il tuo volto, e premi CATTURA ES" & _
    "PRESSIONE (sono richieste foto identificabili, chiare e frontali)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblVolto
        '
        Me.lblVolto.AutoSize = True
        Me.lblVolto.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolto.ForeColor = System.Drawing.Color.Red
        Me.lblVolto.Location = New System.Drawing.Point(396, 323)
        Me.lblVolto.Name = "lblVolto"
        Me.lblVolto.Size = New System.Drawing.Size(268, 16)
        Me.lblVolto.TabIndex = 27
        Me.lblVolto.Text = "QUI APPARE IL TUO VOLTO. VOLTO DA INSERIRE NEL REGISTRO"
        Me.lblVolto.Visible = False
        '
        'VideoSourcePlayer1
        '
        Me.VideoSourcePlayer1.BackColor = System.Drawing.SystemColors.Control
        Me.VideoSourcePlayer1.Location = New System.Drawing.Point(12, 25)
        Me.VideoSourcePlayer1.Name = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.Size = New System.Drawing.Size(359, 295)
        Me.VideoSourcePlayer1.TabIndex = 0
        Me.VideoSourcePlayer1.Text = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.VideoSource = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(12, 323)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(359, 34)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "CENTRARE IL VOLTO IN QUESTO RIQUADRO"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(398, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(359, 295)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'btnScattaFoto
        '
        Me.btnScattaFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScattaFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScattaFoto.Image = CType(resources.GetObject("btnScattaFoto.Image"), System.Drawing.Image)
        Me.btnScattaFoto.Location = New System.Drawing.Point(132, 362)
        Me.btnScattaFoto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnScattaFoto.Name = "btnScattaFoto"
        Me.btnScattaFoto.Size = New System.Drawing.Size(117, 57)
        Me.btnScattaFoto.TabIndex = 23
        Me.btnScattaFoto.Text = "Cattura Espressione"
        Me.btnScattaFoto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnScattaFoto.UseVisualStyleBackColor = True
        '
        'frmFoto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(383, 424)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.VideoSourcePlayer1)
        Me.Controls.Add(Me.lblVolto)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnScattaFoto)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scatto Foto"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnScattaFoto As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblVolto As System.Windows.Forms.Label
    Friend WithEvents VideoSourcePlayer1 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEsito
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEsito))
        Me.pboxLogo = New System.Windows.Forms.PictureBox()
        Me.grpIstruzioni = New System.Windows.Forms.GroupBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEsito = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIstruzioni.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pboxLogo
        '
        Me.pboxLogo.BackColor = System.Drawing.Color.Transparent
        Me.pboxLogo.Image = Global.EsameOnline.My.Resources.Logo
        Me.pboxLogo.Location = New System.Drawing.Point(12, 13)
        Me.pboxLogo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pboxLogo.Name = "pboxLogo"
        Me.pboxLogo.Size = New System.Drawing.Size(293, 86)
        Me.pboxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pboxLogo.TabIndex = 15
        Me.pboxLogo.TabStop = False
        '
        'grpIstruzioni
        '
        Me.grpIstruzioni.Controls.Add(Me.lblstatus)
        Me.grpIstruzioni.Location = New System.Drawing.Point(9, 222)
        Me.grpIstruzioni.Margin = New System.Windows.Forms.Padding(2)
        Me.grpIstruzioni.Name = "grpIstruzioni"
        Me.grpIstruzioni.Padding = New System.Windows.Forms.Padding(2)
        Me.grpIstruzioni.Size = New System.Drawing.Size(750, 278)
        Me.grpIstruzioni.TabIndex = 14
        Me.grpIstruzioni.TabStop = False
        '
        'lblstatus
        '
        Me.lblstatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblstatus.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.Location = New System.Drawing.Point(14, 25)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(731, 241)
        Me.lblstatus.TabIndex = 0
        Me.lblstatus.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEsito)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 94)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(750, 124)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'txtEsito
        '
        Me.txtEsito.AcceptsReturn = True
        Me.txtEsito.AcceptsTab = True
        Me.txtEsito.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEsito.BackColor = System.Drawing.Color.White
        Me.txtEsito.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEsito.Font = New System.Drawing.Font("Segoe UI Semibold", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsito.Location = New System.Drawing.Point(125, 33)
        Me.txtEsito.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEsito.Multiline = True
        Me.txtEsito.Name = "txtEsito"
        Me.txtEsito.ReadOnly = True
        Me.txtEsito.Size = New System.Drawing.Size(621, 59)
        Me.txtEsito.TabIndex = 1
        Me.txtEsito.Text = "Esito della prova....."
        Me.txtEsito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(18, 11)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(103, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'frmEsito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(771, 511)
        Me.Controls.Add(Me.pboxLogo)
        Me.Controls.Add(Me.grpIstruzioni)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEsito"
        Me.Text = "Autovalutazione BASIC"
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIstruzioni.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pboxLogo As PictureBox
    Friend WithEvents grpIstruzioni As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtEsito As TextBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblstatus As Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChat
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblChatTitle = New System.Windows.Forms.Label()
        Me.rtbChat = New System.Windows.Forms.RichTextBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.btnSendMsgChat = New System.Windows.Forms.Button()
        Me.tmrChat = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblChatTitle
        '
        Me.lblChatTitle.AutoSize = True
        Me.lblChatTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblChatTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblChatTitle.Name = "lblChatTitle"
        Me.lblChatTitle.TabIndex = 0
        Me.lblChatTitle.Text = "Chat con la commissione"
        '
        'rtbChat
        '
        Me.rtbChat.BackColor = System.Drawing.Color.White
        Me.rtbChat.Location = New System.Drawing.Point(12, 40)
        Me.rtbChat.Name = "rtbChat"
        Me.rtbChat.ReadOnly = True
        Me.rtbChat.Size = New System.Drawing.Size(496, 290)
        Me.rtbChat.TabIndex = 1
        Me.rtbChat.TabStop = False
        Me.rtbChat.Text = ""
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(12, 342)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(392, 26)
        Me.txtMessage.TabIndex = 2
        '
        'btnSendMsgChat
        '
        Me.btnSendMsgChat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendMsgChat.Location = New System.Drawing.Point(410, 338)
        Me.btnSendMsgChat.Name = "btnSendMsgChat"
        Me.btnSendMsgChat.Size = New System.Drawing.Size(98, 34)
        Me.btnSendMsgChat.TabIndex = 3
        Me.btnSendMsgChat.Text = "&Invia"
        Me.btnSendMsgChat.UseVisualStyleBackColor = True
        '
        'tmrChat
        '
        Me.tmrChat.Enabled = True
        Me.tmrChat.Interval = 2000
        '
        'frmChat
        '
        Me.AcceptButton = Me.btnSendMsgChat
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(520, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblChatTitle)
        Me.Controls.Add(Me.rtbChat)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.btnSendMsgChat)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmChat"
        Me.TopMost = True
        Me.Text = "Chat"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblChatTitle As System.Windows.Forms.Label
    Friend WithEvents rtbChat As System.Windows.Forms.RichTextBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSendMsgChat As System.Windows.Forms.Button
    Friend WithEvents tmrChat As System.Windows.Forms.Timer
End Class

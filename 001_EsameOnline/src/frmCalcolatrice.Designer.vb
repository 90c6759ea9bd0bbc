Partial Class frmCalcolatrice
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btnPlusMinus As System.Windows.Forms.Button
    Friend WithEvents btnPlus As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btnBkSpace As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btnDecimal As System.Windows.Forms.Button
    Friend WithEvents btn00 As System.Windows.Forms.Button
    Friend WithEvents btnEquals As System.Windows.Forms.Button
    Friend WithEvents lblHistory As System.Windows.Forms.Label
    Friend WithEvents txtDisplay As System.Windows.Forms.TextBox
    Friend WithEvents StandardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnx2 As System.Windows.Forms.Button
    Friend WithEvents btnxy As System.Windows.Forms.Button
    Friend WithEvents btne As System.Windows.Forms.Button
    Friend WithEvents btnln As System.Windows.Forms.Button
    Friend WithEvents btnEX As System.Windows.Forms.Button
    Friend WithEvents btnPi As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btnMinus As System.Windows.Forms.Button
    Friend WithEvents btnMulti As System.Windows.Forms.Button
    Friend WithEvents btnDivide As System.Windows.Forms.Button
    Friend WithEvents btnMod As System.Windows.Forms.Button
    Friend WithEvents pnlScientifica As System.Windows.Forms.Panel
    Friend WithEvents btnx3 As System.Windows.Forms.Button
    Friend WithEvents btnx4 As System.Windows.Forms.Button
    Friend WithEvents btnTruncate As System.Windows.Forms.Button
    Friend WithEvents btnCeiling As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    ' A key at column, row of the grid of its container.
    Private Function Tasto(testo As String, colonna As Integer, riga As Integer, contenitore As Control) As Button
        Tasto = New Button With {.Text = testo, .Size = New Size(50, 40), .Location = New Point(colonna * 55, riga * 45)}
        contenitore.Controls.Add(Tasto)
    End Function

    Private Sub InitializeComponent()
        Me.Text = "Calcolatrice"
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.KeyPreview = True
        Me.ClientSize = New Size(565, 450)
        Dim menu As New MenuStrip
        Me.StandardToolStripMenuItem = New ToolStripMenuItem("Standard")
        menu.Items.Add(Me.StandardToolStripMenuItem)
        Me.txtDisplay = New TextBox With {.Location = New Point(10, 32), .Width = 545, .ReadOnly = True, .BackColor = Color.White,
            .TextAlign = HorizontalAlignment.Right, .Font = New Font(Me.Font.FontFamily, 16), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
        Me.lblMemory = New Label With {.Text = "M", .Location = New Point(10, 66), .AutoSize = True, .Visible = False}
        Dim pnlStandard As New Panel With {.Location = New Point(10, 85), .Size = New Size(270, 220)}
        Me.btn7 = Tasto("7", 0, 0, pnlStandard) : Me.btn8 = Tasto("8", 1, 0, pnlStandard) : Me.btn9 = Tasto("9", 2, 0, pnlStandard)
        Me.btnDivide = Tasto("/", 3, 0, pnlStandard) : Me.btnClear = Tasto("C", 4, 0, pnlStandard)
        Me.btn4 = Tasto("4", 0, 1, pnlStandard) : Me.btn5 = Tasto("5", 1, 1, pnlStandard) : Me.btn6 = Tasto("6", 2, 1, pnlStandard)
        Me.btnMulti = Tasto("*", 3, 1, pnlStandard) : Me.btnBkSpace = Tasto("←", 4, 1, pnlStandard)
        Me.btn1 = Tasto("1", 0, 2, pnlStandard) : Me.btn2 = Tasto("2", 1, 2, pnlStandard) : Me.btn3 = Tasto("3", 2, 2, pnlStandard)
        Me.btnMinus = Tasto("-", 3, 2, pnlStandard) : Me.btnMod = Tasto("Mod", 4, 2, pnlStandard)
        Me.btn0 = Tasto("0", 0, 3, pnlStandard) : Me.btn00 = Tasto("00", 1, 3, pnlStandard) : Me.btnDecimal = Tasto(",", 2, 3, pnlStandard)
        Me.btnPlus = Tasto("+", 3, 3, pnlStandard) : Me.btnEquals = Tasto("=", 4, 3, pnlStandard)
        Me.btnPlusMinus = Tasto("±", 0, 4, pnlStandard) : Me.btn_MemClear = Tasto("MC", 1, 4, pnlStandard)
        Me.pnlScientifica = New Panel With {.Location = New Point(290, 85), .Size = New Size(270, 220)}
        Me.btnsin = Tasto("sin", 0, 0, pnlScientifica) : Me.btncos = Tasto("cos", 1, 0, pnlScientifica) : Me.btntan = Tasto("tan", 2, 0, pnlScientifica)
        Me.btnsinh = Tasto("sinh", 3, 0, pnlScientifica) : Me.btncosh = Tasto("cosh", 4, 0, pnlScientifica)
        Me.btntanh = Tasto("tanh", 0, 1, pnlScientifica) : Me.btnx2 = Tasto("x²", 1, 1, pnlScientifica) : Me.btnx3 = Tasto("x³", 2, 1, pnlScientifica)
        Me.btnx4 = Tasto("x⁴", 3, 1, pnlScientifica) : Me.btnxy = Tasto("xʸ", 4, 1, pnlScientifica)
        Me.btnEX = Tasto("eˣ", 0, 2, pnlScientifica) : Me.btnln = Tasto("ln", 1, 2, pnlScientifica) : Me.btnlog = Tasto("log", 2, 2, pnlScientifica)
        Me.btnFactorial = Tasto("n!", 3, 2, pnlScientifica) : Me.btn1x = Tasto("1/x", 4, 2, pnlScientifica)
        Me.btnPi = Tasto("π", 0, 3, pnlScientifica) : Me.btne = Tasto("e", 1, 3, pnlScientifica) : Me.btnRound = Tasto("Round", 2, 3, pnlScientifica)
        Me.btnFloor = Tasto("Floor", 3, 3, pnlScientifica) : Me.btnTruncate = Tasto("Trunc", 4, 3, pnlScientifica)
        Me.btnCeiling = Tasto("Ceil", 0, 4, pnlScientifica)
        Me.lblHistory = New Label With {.Text = "Cronologia", .Location = New Point(10, 318), .AutoSize = True}
        Me.btnClearHistory = New Button With {.Text = "Cancella", .Location = New Point(475, 312), .Size = New Size(80, 24), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Me.txtHistory = New TextBox With {.Location = New Point(10, 340), .Size = New Size(545, 100), .Multiline = True, .ReadOnly = True,
            .ScrollBars = ScrollBars.Vertical, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
        Me.Controls.AddRange(New Control() {Me.txtDisplay, Me.lblMemory, pnlStandard, Me.pnlScientifica, Me.lblHistory, Me.btnClearHistory, Me.txtHistory, menu})
        Me.MainMenuStrip = menu
        Me.AcceptButton = Me.btnEquals
    End Sub
End Class

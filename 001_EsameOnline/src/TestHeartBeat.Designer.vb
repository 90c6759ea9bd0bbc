<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestHeartBeat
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
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btnEcg = New System.Windows.Forms.Button()
        Me.nudPacchetti = New System.Windows.Forms.NumericUpDown()
        Me.btnEar = New System.Windows.Forms.Button()
        CType(Me.nudPacchetti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pBar
        '
        Me.pBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pBar.Location = New System.Drawing.Point(12, 75)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(512, 23)
        Me.pBar.TabIndex = 0
        '
        'btnEcg
        '
        Me.btnEcg.Location = New System.Drawing.Point(153, 23)
        Me.btnEcg.Name = "btnEcg"
        Me.btnEcg.Size = New System.Drawing.Size(84, 23)
        Me.btnEcg.TabIndex = 1
        Me.btnEcg.Text = "ECG + EAR"
        Me.btnEcg.UseVisualStyleBackColor = True
        '
        'nudPacchetti
        '
        Me.nudPacchetti.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudPacchetti.Location = New System.Drawing.Point(12, 23)
        Me.nudPacchetti.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudPacchetti.Name = "nudPacchetti"
        Me.nudPacchetti.Size = New System.Drawing.Size(120, 20)
        Me.nudPacchetti.TabIndex = 2
        Me.nudPacchetti.Value = New Decimal(New Integer() {600, 0, 0, 0})
        '
        'btnEar
        '
        Me.btnEar.Location = New System.Drawing.Point(243, 23)
        Me.btnEar.Name = "btnEar"
        Me.btnEar.Size = New System.Drawing.Size(84, 23)
        Me.btnEar.TabIndex = 3
        Me.btnEar.Text = "ECG + IMPED."
        Me.btnEar.UseVisualStyleBackColor = True
        '
        'TestHeartBeat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 111)
        Me.Controls.Add(Me.btnEar)
        Me.Controls.Add(Me.nudPacchetti)
        Me.Controls.Add(Me.btnEcg)
        Me.Controls.Add(Me.pBar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TestHeartBeat"
        Me.Text = "TestHeartBeat"
        CType(Me.nudPacchetti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pBar As ProgressBar
    Friend WithEvents btnEcg As Button
    Friend WithEvents nudPacchetti As NumericUpDown
    Friend WithEvents btnEar As Button
End Class

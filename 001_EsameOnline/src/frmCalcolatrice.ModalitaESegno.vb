Partial Public Class frmCalcolatrice

    ' Layout: 1 standard (the scientific keys hidden), 2 scientific.
    Private Sub Standard_Scientific(modo As Integer)
        pnlScientifica.Visible = (modo = 2)
        StandardToolStripMenuItem.Checked = (modo = 1)
        Menu_Checked = (modo = 1)
        ClientSize = New Size(If(modo = 2, 565, 290), ClientSize.Height)
    End Sub

    Private Sub StandardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandardToolStripMenuItem.Click
        Standard_Scientific(If(Menu_Checked, 2, 1))
    End Sub

    Private Sub btnBkSpace_Click(sender As Object, e As EventArgs) Handles btnBkSpace.Click
        If txtDisplay.TextLength > 0 Then txtDisplay.Text = txtDisplay.Text.Substring(0, txtDisplay.TextLength - 1)
        btnEquals.Select()
    End Sub

    ''' <summary>The number on the display, as Val reads it: the decimal comma as a point, and the exponent, shown as ^, as E.</summary>
    Private Function ValoreDisplay() As Double
        Return Val(txtDisplay.Text.Replace(",", ".").Replace("^", "E"))
    End Function

    Private Sub btnPlusMinus_Click(sender As Object, e As EventArgs) Handles btnPlusMinus.Click
        If txtDisplay.TextLength > 0 Then txtDisplay.Text = -ValoreDisplay()
        btnEquals.Select()
    End Sub

    ' Minus and Mod work as btnPlus_Click: apply the pending operator, write the history, wait for the next number.
    Private Sub btnMinus_Click(sender As Object, e As EventArgs) Handles btnMinus.Click, btnMod.Click
        Dim operatore As String = If(sender Is btnMod, "%", "-")
        powerOf = False
        If txtDisplay.TextLength > 0 Then
            performCalculation()
            txtHistory.AppendText(txtDisplay.Text & " " & operatore & " ")
            txtDisplay.Clear()
        End If
        lastOperator = operatore
        lastShownOperator = operatore
        btnEquals.Select()
    End Sub
End Class

' Holds the mouse-effect and scientific-function handlers of the calculator form. Most buttons
' have a MouseDown and a MouseHover handler, and both call MDown_MHover with that button's own
' number: 1 comes from MouseDown and 2 from MouseHover. All of their MouseLeave and MouseUp
' handlers are empty. The sin, exp, ln, log and 1/x buttons read the shown value through
' ValoreDisplay, append a labelled entry to txtHistory, scroll the history to its end and
' overwrite txtDisplay with the result, while pi and e write a constant into txtDisplay. Each of
' these click handlers swallows any exception inside its Try and then moves focus to btnEquals.
Partial Public Class frmCalcolatrice
    Inherits Form

    Private functionFlag As Boolean

    Private Sub btnMinus_MouseLeave(sender As Object, e As EventArgs) Handles btnMinus.MouseLeave
    End Sub

    Private Sub btnMinus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnMinus.MouseUp
    End Sub

    Private Sub btn1_MouseDown(sender As Object, e As MouseEventArgs) Handles btn1.MouseDown
        ' Passes 18, this button's number, with 1 for a press; the MouseHover handler below passes
        ' the same 18 with 2, and each button with both handlers repeats this pairing with its own
        ' number.
        MDown_MHover(18, 1)
    End Sub

    Private Sub btn1_MouseHover(sender As Object, e As EventArgs) Handles btn1.MouseHover
        ' MouseHover is raised once after the pointer rests on the control, not on every movement,
        ' so this call runs about once per visit of the pointer.
        MDown_MHover(18, 2)
    End Sub

    Private Sub btn1_MouseLeave(sender As Object, e As EventArgs) Handles btn1.MouseLeave
    End Sub

    Private Sub btn1_MouseUp(sender As Object, e As MouseEventArgs) Handles btn1.MouseUp
    End Sub


    'button 2
    Private Sub btn2_MouseDown(sender As Object, e As MouseEventArgs) Handles btn2.MouseDown
        MDown_MHover(19, 1)
    End Sub

    Private Sub btn2_MouseHover(sender As Object, e As EventArgs) Handles btn2.MouseHover
        MDown_MHover(19, 2)
    End Sub

    Private Sub btn2_MouseLeave(sender As Object, e As EventArgs) Handles btn2.MouseLeave
    End Sub

    Private Sub btn2_MouseUp(sender As Object, e As MouseEventArgs) Handles btn2.MouseUp
    End Sub

    Private Sub btn3_MouseDown(sender As Object, e As MouseEventArgs) Handles btn3.MouseDown
        MDown_MHover(20, 1)
    End Sub

    Private Sub btn3_MouseHover(sender As Object, e As EventArgs) Handles btn3.MouseHover
        MDown_MHover(20, 2)
    End Sub

    Private Sub btn3_MouseLeave(sender As Object, e As EventArgs) Handles btn3.MouseLeave
    End Sub

    Private Sub btn3_MouseUp(sender As Object, e As MouseEventArgs) Handles btn3.MouseUp
    End Sub

    Private Sub btnPlus_MouseDown(sender As Object, e As MouseEventArgs) Handles btnPlus.MouseDown
        MDown_MHover(21, 1)
    End Sub

    Private Sub btnPlus_MouseHover(sender As Object, e As EventArgs) Handles btnPlus.MouseHover
        MDown_MHover(21, 2)
    End Sub

    Private Sub btnPlus_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus.MouseLeave
    End Sub

    Private Sub btnPlus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnPlus.MouseUp
    End Sub

    Private Sub btnPlusMinus_MouseDown(sender As Object, e As MouseEventArgs) Handles btnPlusMinus.MouseDown
        MDown_MHover(22, 1)
    End Sub

    Private Sub btnPlusMinus_MouseHover(sender As Object, e As EventArgs) Handles btnPlusMinus.MouseHover
        MDown_MHover(22, 2)
    End Sub

    Private Sub btnPlusMinus_MouseLeave(sender As Object, e As EventArgs) Handles btnPlusMinus.MouseLeave
    End Sub

    Private Sub btnPlusMinus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnPlusMinus.MouseUp
    End Sub

    Private Sub btn0_MouseDown(sender As Object, e As MouseEventArgs) Handles btn0.MouseDown
        MDown_MHover(23, 1)
    End Sub

    Private Sub btn0_MouseHover(sender As Object, e As EventArgs) Handles btn0.MouseHover
        MDown_MHover(23, 2)
    End Sub

    Private Sub btn0_MouseLeave(sender As Object, e As EventArgs) Handles btn0.MouseLeave
    End Sub

    Private Sub btn0_MouseUp(sender As Object, e As MouseEventArgs) Handles btn0.MouseUp
    End Sub

    Private Sub btn00_MouseDown(sender As Object, e As MouseEventArgs) Handles btn00.MouseDown
        MDown_MHover(24, 1)
    End Sub

    Private Sub btn00_MouseHover(sender As Object, e As EventArgs) Handles btn00.MouseHover
        MDown_MHover(24, 2)
    End Sub

    Private Sub btn00_MouseLeave(sender As Object, e As EventArgs) Handles btn00.MouseLeave
    End Sub

    Private Sub btn00_MouseUp(sender As Object, e As MouseEventArgs) Handles btn00.MouseUp
    End Sub

    Private Sub btnDecimal_MouseDown(sender As Object, e As MouseEventArgs) Handles btnDecimal.MouseDown
        MDown_MHover(25, 1)
    End Sub

    Private Sub btnDecimal_MouseHover(sender As Object, e As EventArgs) Handles btnDecimal.MouseHover
        MDown_MHover(25, 2)
    End Sub

    Private Sub btnDecimal_MouseLeave(sender As Object, e As EventArgs) Handles btnDecimal.MouseLeave
    End Sub

    Private Sub btnDecimal_MouseUp(sender As Object, e As MouseEventArgs) Handles btnDecimal.MouseUp
    End Sub

    Private Sub btnEquals_MouseDown(sender As Object, e As MouseEventArgs) Handles btnEquals.MouseDown
        MDown_MHover(26, 1)
    End Sub

    Private Sub btnEquals_MouseHover(sender As Object, e As EventArgs) Handles btnEquals.MouseHover
        MDown_MHover(26, 2)
    End Sub

    Private Sub btnEquals_MouseLeave(sender As Object, e As EventArgs) Handles btnEquals.MouseLeave
    End Sub

    Private Sub btnEquals_MouseUp(sender As Object, e As MouseEventArgs) Handles btnEquals.MouseUp
    End Sub

    ''' <summary>
    ''' No Handles clause wires this handler to any event, so it runs only if it is subscribed by
    ''' other means.
    ''' </summary>
    Private Sub btnPowerof_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnsin_Click(sender As Object, e As EventArgs) Handles btnsin.Click

        Try
            ' Trim makes a display holding only spaces count as empty, so in that case nothing is
            ' appended to the history and nothing is computed.
            If Len(txtDisplay.Text.Trim) <> 0 Then
                ' ValoreDisplay is read here for the label and again below for the computation;
                ' the entry has no trailing " = ", so the history shows only the function applied
                ' to the value, for example sin(0) when the value is 0.
                txtHistory.Text += "sin(" & ValoreDisplay() & ")"
                ' Moving the caret to the end of the text before ScrollToCaret scrolls the history
                ' box down so the newest entry is visible.
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Math.Sin takes radians, so a value of 3.14159265359 gives a result close to zero
                ' but not exactly zero, because that literal is rounded; the Double result is
                ' converted to text when it is assigned.
                txtDisplay.Text = (Math.Sin(ValoreDisplay()))
            End If
        Catch ex As Exception
        End Try
        ' This call sits outside the Try, so focus moves to the equals button after every click,
        ' including when the display was empty or an exception was swallowed.
        btnEquals.Select()
        Exit Sub
    End Sub

    '-------------------------------COS BUTTON ----------------------
    Private Sub btnCos_MouseLeave(sender As Object, e As EventArgs) Handles btncos.MouseLeave
    End Sub

    Private Sub btnCos_MouseUp(sender As Object, e As MouseEventArgs) Handles btncos.MouseUp
    End Sub

    Private Sub btnPi_Click(sender As Object, e As EventArgs) Handles btnPi.Click

        Try
            ' Pi is written as fixed text, so it always shows a point and eleven decimals whatever
            ' the current culture, unlike the e button, which converts a Double.
            txtDisplay.Text = "3.14159265359"
        Catch ex As Exception
        End Try
        btnEquals.Select()
        Exit Sub
    End Sub

    Private Sub btnPi_MouseDown(sender As Object, e As MouseEventArgs) Handles btnPi.MouseDown
        MDown_MHover(28, 1)
    End Sub

    Private Sub btnPi_MouseHover(sender As Object, e As EventArgs) Handles btnPi.MouseHover
        MDown_MHover(28, 2)
    End Sub

    Private Sub btnPi_MouseLeave(sender As Object, e As EventArgs) Handles btnPi.MouseLeave
    End Sub

    Private Sub btnPi_MouseUp(sender As Object, e As MouseEventArgs) Handles btnPi.MouseUp
    End Sub

    Private Sub btnEX_Click(sender As Object, e As EventArgs) Handles btnEX.Click

        Try
            ' Without Trim a display of spaces passes this check; any exception that is raised
            ' while reading the value is then swallowed by the Catch.
            If Len(txtDisplay.Text) <> 0 Then
                txtHistory.Text += "exp(" & ValoreDisplay() & ")"
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Example: a value of 1 gives about 2.718281828459045; very large inputs make
                ' Math.Exp return positive infinity rather than throw.
                txtDisplay.Text = (Math.Exp(ValoreDisplay()))
            End If
        Catch ex As Exception
        End Try
        btnEquals.Select()
        Exit Sub
    End Sub

    Private Sub btnEX_MouseDown(sender As Object, e As MouseEventArgs) Handles btnEX.MouseDown
        MDown_MHover(29, 1)
    End Sub

    Private Sub btnEX_MouseHover(sender As Object, e As EventArgs) Handles btnEX.MouseHover
        MDown_MHover(29, 2)
    End Sub

    Private Sub btnEX_MouseLeave(sender As Object, e As EventArgs) Handles btnEX.MouseLeave
    End Sub

    Private Sub btnEX_MouseUp(sender As Object, e As MouseEventArgs) Handles btnEX.MouseUp
    End Sub

    Private Sub btnln_Click(sender As Object, e As EventArgs) Handles btnln.Click

        Try
            If txtDisplay.Text.Length <> 0 Then
                txtHistory.Text += "ln(" & ValoreDisplay() & ")"
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Math.Log with base Math.E yields the natural logarithm: 1 gives 0, 0 gives
                ' negative infinity and a negative value gives NaN, and none of these throws.
                txtDisplay.Text = (Math.Log(ValoreDisplay(), Math.E))
            End If
        Catch ex As Exception
        End Try
        btnEquals.Select()
        Exit Sub
    End Sub

    Private Sub btnln_MouseDown(sender As Object, e As MouseEventArgs) Handles btnln.MouseDown
        MDown_MHover(30, 1)
    End Sub

    Private Sub btnln_MouseHover(sender As Object, e As EventArgs) Handles btnln.MouseHover
        MDown_MHover(30, 2)
    End Sub

    Private Sub btnln_MouseLeave(sender As Object, e As EventArgs) Handles btnln.MouseLeave
    End Sub

    Private Sub btnln_MouseUp(sender As Object, e As MouseEventArgs) Handles btnln.MouseUp
    End Sub

    Private Sub btne_Click(sender As Object, e As EventArgs) Handles btne.Click

        Try
            ' Math.E is a Double, so it is converted to text using the current culture's number
            ' format, including its decimal separator.
            txtDisplay.Text = (Math.E)
        Catch ex As Exception
        End Try
        btnEquals.Select()
        Exit Sub
    End Sub

    Private Sub btne_MouseDown(sender As Object, e As MouseEventArgs) Handles btne.MouseDown
        MDown_MHover(31, 1)
    End Sub

    Private Sub btne_MouseHover(sender As Object, e As EventArgs) Handles btne.MouseHover
        MDown_MHover(31, 2)
    End Sub

    Private Sub btn1x_Click(sender As Object, e As EventArgs) Handles btn1x.Click

        Try
            ' Unlike the other function buttons there is no emptiness check, and the entry ends
            ' with " = "; because the entry is appended before the division runs, an exception
            ' raised by the division leaves the entry in the history.
            txtHistory.Text += "1/" & ValoreDisplay() & " = "
            txtHistory.SelectionStart = txtHistory.TextLength
            txtHistory.ScrollToCaret()
            ' Example: a value of 4 writes 0.25; the Catch absorbs any exception from reading the
            ' value or dividing, and the display is then left unchanged.
            txtDisplay.Text = (1 / ValoreDisplay())
        Catch ex As Exception
        End Try
        btnEquals.Select()
        Exit Sub
    End Sub

    Private Sub btn1x_MouseDown(sender As Object, e As MouseEventArgs) Handles btn1x.MouseDown
        MDown_MHover(32, 1)
    End Sub

    Private Sub btn1x_MouseHover(sender As Object, e As EventArgs) Handles btn1x.MouseHover
        MDown_MHover(32, 2)
    End Sub

    Private Sub btn1x_MouseLeave(sender As Object, e As EventArgs) Handles btn1x.MouseLeave
    End Sub

    Private Sub btn1x_MouseUp(sender As Object, e As MouseEventArgs) Handles btn1x.MouseUp
    End Sub

    Private Sub btnAutoCos_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Like the other btnAutoCos handlers, this one has no Handles clause; if subscribed, it passes
    ''' 33 with 1.
    ''' </summary>
    Private Sub btnAutoCos_MouseDown(sender As Object, e As MouseEventArgs)
        MDown_MHover(33, 1)
    End Sub

    Private Sub btnAutoCos_MouseHover(sender As Object, e As EventArgs)
        MDown_MHover(33, 2)
    End Sub

    Private Sub btnAutoCos_MouseLeave(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnAutoCos_MouseUp(sender As Object, e As MouseEventArgs)
    End Sub

    '---------------------------------x2----------------------------------------
    '---------------------------------x3----------------------------------------
    '---------------------------------log----------------------------------------
    Private Sub btnlog_Click(sender As Object, e As EventArgs) Handles btnlog.Click

        Try
            ' Length counts spaces, so only a truly empty display skips the computation.
            If txtDisplay.Text.Length <> 0 Then
                txtHistory.Text += "log(" & ValoreDisplay() & ")"
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Math.Log10 gives the base-10 logarithm, for example 100 gives 2 and 0.001 gives
                ' -3, while 0 gives negative infinity without throwing.
                txtDisplay.Text = (Math.Log10(ValoreDisplay()))
            End If
        Catch ex As Exception
        End Try
        btnEquals.Select()
        Exit Sub
    End Sub

    Private Sub btnlog_MouseDown(sender As Object, e As MouseEventArgs) Handles btnlog.MouseDown
        ' Passes 36 with 1 for a press, and the hover handler passes 36 with 2, following the same
        ' pairing as the other buttons.
        MDown_MHover(36, 1)
    End Sub

    Private Sub btnlog_MouseHover(sender As Object, e As EventArgs) Handles btnlog.MouseHover
        MDown_MHover(36, 2)
    End Sub

    Private Sub btnlog_MouseLeave(sender As Object, e As EventArgs) Handles btnlog.MouseLeave
    End Sub

    Private Sub btnlog_MouseUp(sender As Object, e As MouseEventArgs) Handles btnlog.MouseUp
    End Sub
End Class

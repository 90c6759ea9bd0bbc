' Handles the scientific buttons of the calculator form. Each Click handler reads the current
' entry through ValoreDisplay(), applies one function (factorial, rounding, truncation, ceiling, a
' power, cosine or tangent) and writes the result back into txtDisplay as text. Several handlers
' also append a readable record to txtHistory, scroll it to the end and then move focus to
' btnEquals. The x^y button instead stores the base in shared fields and clears the display, so
' the exponent is typed next and the calculation is finished elsewhere in the class. Option
' Compare Text makes string comparisons here case-insensitive, including the blank check on
' myNextOperator.
Option Compare Text

Imports System.Net.Mail
Imports EsameOnline.clsUtility


Partial Public Class frmCalcolatrice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pending operator text shared with the rest of the class; btnxy only checks whether it is
    ''' blank after trimming, to decide whether to log the running result.
    ''' </summary>
    Dim myNextOperator As String
    ''' <summary>
    ''' Flag tested at the start of each Click handler before any computation.
    ''' </summary>
    Dim bAudioFeedBack As Boolean
    ''' <summary>
    ''' Set by btnxy to record that an operator button, not a digit, was the last input.
    ''' </summary>
    Dim btnOperatorPressed As Boolean
    ''' <summary>
    ''' Set after factorial and the constant buttons replace the display with a computed value.
    ''' </summary>
    Dim btnFunctionPressed As Boolean
    ''' <summary>
    ''' Captures the display value at the moment x^y is pressed; the same value is copied into
    ''' powerBase.
    ''' </summary>
    Dim secondValue As Double
    ''' <summary>
    ''' Running result of the current chain; btnxy logs it to the history before zeroing it.
    ''' </summary>
    Dim resultOperation As Double

    Private Sub btnFactorial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFactorial.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' The history line is written before the computation, so "n!" is recorded even when
            ' the calculation then fails.
            txtHistory.Text = txtHistory.Text & ValoreDisplay() & "!" & vbCrLf
            ' Moving the caret to the end and scrolling keeps the newest history entry visible.
            txtHistory.SelectionStart = txtHistory.TextLength
            txtHistory.ScrollToCaret()

            ' Iterative product n·(n−1)·… down to the first factor not above 1, e.g. 5 gives
            ' 5·4·3·2 = 120. Inputs of 1, 0 or any negative skip the loop and give 1. A fractional
            ' input keeps its fraction, e.g. 3.5 gives 3.5·2.5·1.5 = 13.125. Large inputs overflow
            ' Double to Infinity rather than throwing.
            Dim tmpN As Double = ValoreDisplay()
            Dim tmpResult As Double = 1
            While tmpN > 1
                tmpResult *= tmpN
                tmpN -= 1
            End While
            ' The Double result is converted implicitly to its string form for the display.
            txtDisplay.Text = tmpResult
        Catch ex As Exception
            ' Any exception, for example when ValoreDisplay() cannot produce a number, leaves the
            ' literal text "Error" in the display.
            txtDisplay.Text = "Error"
        End Try
        ' These two steps run after the Try block, so they happen whether or not the computation
        ' succeeded.
        btnFunctionPressed = True
        ' Gives the equals button keyboard focus instead of leaving it on the button just clicked.
        btnEquals.Select()
    End Sub

    Private Sub btnFactorial_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFactorial.MouseDown
        ' MouseDown and MouseHover pass the same per-button number to MDown_MHover and differ only
        ' in the second argument, 1 for press and 2 for hover.
        MDown_MHover(37, 1)
    End Sub

    Private Sub btnFactorial_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFactorial.MouseHover
        MDown_MHover(37, 2)
    End Sub

    Private Sub btnFactorial_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFactorial.MouseLeave

    End Sub

    Private Sub btnFactorial_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFactorial.MouseUp

    End Sub

    Private Sub btnConstant1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If bAudioFeedBack = True Then
            End If
            ' Empties the display and marks the entry as produced by a function, so a later key
            ' press is treated accordingly by the rest of the class.
            txtDisplay.Text = ""
            btnFunctionPressed = True
        Catch
        End Try
    End Sub

    Private Sub btnConstant2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If bAudioFeedBack = True Then
            End If
            txtDisplay.Text = ""
            btnFunctionPressed = True
        Catch
        End Try
    End Sub

    Private Sub btnConstant2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same press/hover pattern as the other buttons, with this button's own number.
        MDown_MHover(51, 2)
    End Sub

    Private Sub btnConstant2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnConstant2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub btnTenPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bAudioFeedBack = True Then
        End If
    End Sub

    Private Sub btnTenPower_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MDown_MHover(52, 1)
    End Sub

    Private Sub btnTenPower_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MDown_MHover(52, 2)
    End Sub

    Private Sub btnTenPower_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnTenPower_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub btnSquareRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bAudioFeedBack = True Then
        End If
    End Sub

    Private Sub btnSquareRoot_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MDown_MHover(53, 1)
    End Sub

    Private Sub btnSquareRoot_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MDown_MHover(53, 2)
    End Sub

    Private Sub btnSquareRoot_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnSquareRoot_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub btnRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRound.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' ValoreDisplay() is called twice, once for the history text and once for the
            ' computation, so both read the same display contents.
            txtHistory.Text = txtHistory.Text & "Round(" & ValoreDisplay() & ")" & vbCrLf
            txtHistory.SelectionStart = txtHistory.TextLength
            txtHistory.ScrollToCaret()

            ' Math.Round with no digits argument rounds to the nearest integer and sends exact
            ' halves to the even neighbour: 2.5 gives 2 and 3.5 gives 4.
            txtDisplay.Text = Math.Round(ValoreDisplay())
        Catch ex As Exception
            ' Unlike the other handlers, a failure here shows the full exception text in a message
            ' box.
            MessageBox.Show(ex.ToString)
        End Try
        btnEquals.Select()
    End Sub

    Private Sub btnRound_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRound.MouseDown
        MDown_MHover(54, 1)
    End Sub

    Private Sub btnRound_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRound.MouseHover
        MDown_MHover(54, 2)
    End Sub

    Private Sub btnRound_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRound.MouseLeave

    End Sub

    Private Sub btnRound_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRound.MouseUp

    End Sub

    Private Sub btnFloor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFloor.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' The history records "Floor(x)" for this button.
            txtHistory.Text = txtHistory.Text & "Floor(" & ValoreDisplay() & ")" & vbCrLf
            txtHistory.SelectionStart = txtHistory.TextLength
            txtHistory.ScrollToCaret()

            ' Rounds to two decimal places, with halves going to the even digit, e.g. 3.14159
            ' gives 3.14.
            txtDisplay.Text = Math.Round(ValoreDisplay(), 2)
        Catch ex As Exception
        End Try
        btnEquals.Select()
    End Sub

    Private Sub btnFloor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFloor.MouseDown
        MDown_MHover(55, 1)
    End Sub

    Private Sub btnFloor_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFloor.MouseHover
        MDown_MHover(55, 2)
    End Sub

    Private Sub btnFloor_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFloor.MouseLeave

    End Sub

    Private Sub btnFloor_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFloor.MouseUp

    End Sub

    Private Sub btnTruncate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTruncate.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' Math.Truncate drops the fraction toward zero, so −2.7 gives −2 while 2.7 gives 2. No
            ' history entry is written and focus stays on this button.
            txtDisplay.Text = Math.Truncate(ValoreDisplay())
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnTruncate_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTruncate.MouseDown
        MDown_MHover(56, 1)
    End Sub

    Private Sub btnTruncate_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTruncate.MouseHover
        MDown_MHover(56, 2)
    End Sub

    Private Sub btnTruncate_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTruncate.MouseLeave

    End Sub

    Private Sub btnTruncate_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnTruncate.MouseUp

    End Sub

    Private Sub btnCeiling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCeiling.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' Math.Ceiling rounds up toward positive infinity, so 2.1 gives 3 and −2.7 gives −2.
            ' Like truncate, it writes no history and does not move focus.
            txtDisplay.Text = Math.Ceiling(ValoreDisplay())
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnCeiling_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCeiling.MouseDown
        MDown_MHover(57, 1)
    End Sub

    Private Sub btnCeiling_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCeiling.MouseHover
        MDown_MHover(57, 2)
    End Sub

    Private Sub btnCeiling_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCeiling.MouseLeave

    End Sub

    Private Sub btnCeiling_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCeiling.MouseUp

    End Sub

    Private Sub btnxy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxy.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' Starts the binary power operation: the current display value becomes the base,
            ' stored both in secondValue and powerBase, and powerOf signals that the next
            ' evaluation should raise it to the exponent typed next.
            btnOperatorPressed = True
            secondValue = ValoreDisplay()
            powerOf = True
            powerBase = secondValue
            ' The pending running result is written to the history followed by "^" only when an
            ' operator is already pending. It must happen before resultOperation is zeroed, or the
            ' log would always show 0.
            If Trim(myNextOperator) <> "" Then
                txtHistory.Text = txtHistory.Text & resultOperation & "^"
            End If
            resultOperation = 0
            ' Clearing the display lets the user type the exponent from scratch.
            txtDisplay.Text = ""
        Catch ex As Exception
        End Try

        btnEquals.Select()
    End Sub

    Private Sub btnxy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnxy.MouseDown
        MDown_MHover(58, 1)
    End Sub

    Private Sub btnxy_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxy.MouseHover
        MDown_MHover(58, 2)
    End Sub

    Private Sub btnxy_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxy.MouseLeave

    End Sub

    Private Sub btnxy_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnxy.MouseUp

    End Sub

    Private Sub btnx2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx2.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' Builds a history line such as "3^2" from the display value and the fixed exponent.
            txtHistory.Text = txtHistory.Text & ValoreDisplay() & "^" & 2 & vbCrLf
            txtHistory.SelectionStart = txtHistory.TextLength
            txtHistory.ScrollToCaret()

            ' Math.Pow(x, 2), e.g. 3 gives 9 and −3 gives 9.
            txtDisplay.Text = Math.Pow(ValoreDisplay(), 2)
        Catch ex As Exception
        End Try
        btnEquals.Select()
    End Sub

    Private Sub btnx2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnx2.MouseDown
        MDown_MHover(59, 1)
    End Sub

    Private Sub btnx2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx2.MouseHover
        MDown_MHover(59, 2)
    End Sub

    Private Sub btnx2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx2.MouseLeave

    End Sub

    Private Sub btnx2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnx2.MouseUp

    End Sub

    Private Sub btnx3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx3.Click
        Try
            If bAudioFeedBack = True Then
            End If
            ' Cube of the display value, e.g. −2 gives −8. This handler writes no history and
            ' leaves focus where it is, and errors are silently ignored.
            txtDisplay.Text = Math.Pow(ValoreDisplay(), 3)
        Catch

        End Try
    End Sub

    Private Sub btnx3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnx3.MouseDown
        MDown_MHover(60, 1)
    End Sub

    Private Sub btnx3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx3.MouseHover
        MDown_MHover(60, 2)
    End Sub

    Private Sub btnx3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx3.MouseLeave

    End Sub

    Private Sub btnx3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnx3.MouseUp

    End Sub

    Private Sub btnx4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx4.Click
        Try
            If bAudioFeedBack = True Then
            End If
            ' Fourth power, e.g. −2 gives 16. Same behaviour as the cube button otherwise.
            txtDisplay.Text = Math.Pow(ValoreDisplay(), 4)
        Catch

        End Try

    End Sub

    Private Sub btnx4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnx4.MouseDown
        MDown_MHover(61, 1)
    End Sub

    Private Sub btnx4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx4.MouseHover
        MDown_MHover(61, 2)
    End Sub

    Private Sub btnx4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnx4.MouseLeave

    End Sub

    Private Sub btnx4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnx4.MouseUp

    End Sub

    Private Sub btnsin_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnsin.MouseDown
        ' The sine button's press and hover follow the same MDown_MHover pattern.
        MDown_MHover(62, 1)
    End Sub

    Private Sub btnsin_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsin.MouseHover
        MDown_MHover(62, 2)
    End Sub

    Private Sub btnsin_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsin.MouseLeave

    End Sub

    Private Sub btnsin_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnsin.MouseUp

    End Sub

    Private Sub btncos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncos.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' An empty display is skipped entirely, so nothing is logged or computed. Any other
            ' text that ValoreDisplay() rejects throws, and the exception is swallowed.
            If Len(txtDisplay.Text) <> 0 Then
                txtHistory.Text = txtHistory.Text & "Cos(" & ValoreDisplay() & ")" & vbCrLf
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Math.Cos treats the value as radians, so 0 gives 1 and 3.14159 gives about −1.
                txtDisplay.Text = Math.Cos(ValoreDisplay())
            End If

        Catch ex As Exception
        End Try

        btnEquals.Select()
    End Sub

    Private Sub btncos_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btncos.MouseDown
        MDown_MHover(63, 1)
    End Sub

    Private Sub btncos_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncos.MouseHover
        MDown_MHover(63, 2)
    End Sub

    Private Sub btntan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntan.Click
        If bAudioFeedBack = True Then
        End If
        Try
            ' Same empty-display guard as cosine; the history entry and the result are produced
            ' only together.
            If Len(txtDisplay.Text) <> 0 Then
                txtHistory.Text = txtHistory.Text & "Tan(" & ValoreDisplay() & ")" & vbCrLf
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Math.Tan also works in radians; values near an odd multiple of π/2, such as
                ' 1.5708, give very large magnitudes rather than an error.
                txtDisplay.Text = Math.Tan(ValoreDisplay())
            End If

        Catch
        End Try
        ' Focus moves to the equals button even when the display was empty and nothing was
        ' computed.
        btnEquals.Select()
    End Sub

End Class

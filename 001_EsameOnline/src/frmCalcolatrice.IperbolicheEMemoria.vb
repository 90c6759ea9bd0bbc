' Implements the hyperbolic-function buttons, display and history upkeep, memory clear and
' keyboard shortcuts of the calculator form. Sinh, Cosh and Tanh each read the display through
' ValoreDisplay, log the operation and its input to txtHistory, write the result back to
' txtDisplay and return focus to btnEquals. The TextChanged handlers cap the display at 30
' characters and the history at its newest 10000 characters. Key presses are routed to the
' matching button's PerformClick. Option Compare Text makes the Select Case string matches in the
' key handler case-insensitive.
Option Compare Text

Partial Public Class frmCalcolatrice
    Inherits System.Windows.Forms.Form

    Dim V_BOOL_TREE_IsCalendar As Boolean 'Usare questa var in IsCalendar
    Dim V_BOOL_TREE_FirstCalc As Boolean 'Usare questo in Base e in btn_Mem* al posto del check
    Dim V_DBL_TREE_NumeroBaseMemory As Double 'Usare questa in Base, Memory, e btn_Mem* al posto della label 1
    Dim V_DBL_TREE_NumeroAggiungereOSottraere As Double 'Usare questo per make upgrade memory value

    ''' <summary>
    ''' Mouse handlers pass a per-button index (64 tan, 65 sinh, 66 cosh, 67 tanh) with 1 on press
    ''' and 2 on hover.
    ''' </summary>
    Private Sub btntan_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btntan.MouseDown
        MDown_MHover(64, 1)

    End Sub

    Private Sub btntan_MouseHover(sender As Object, e As System.EventArgs) Handles btntan.MouseHover
        MDown_MHover(64, 2)
    End Sub

    Private Sub btntan_MouseLeave(sender As Object, e As System.EventArgs) Handles btntan.MouseLeave
    End Sub

    Private Sub btntan_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btntan.MouseUp

    End Sub

    Private Sub btnsinh_Click(sender As Object, e As System.EventArgs) Handles btnsinh.Click
        Try
            ' An empty display skips both the calculation and the history entry. Any exception is
            ' swallowed by the empty Catch, leaving the display as it was. Focus still moves to
            ' btnEquals because the Select call follows the Try block.
            If Len(txtDisplay.Text) = 0 Then
            Else
                ' The history gets the input value before the display is replaced by the result.
                txtHistory.Text += vbNewLine & "Sinh" & vbNewLine & ValoreDisplay() & vbNewLine
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' The Double result is converted implicitly to the display string; for example, an
                ' input of 0 shows 0.
                txtDisplay.Text = Math.Sinh(ValoreDisplay())
            End If
        Catch ex As Exception
        End Try
        btnEquals.Select()
    End Sub

    Private Sub btnsinh_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnsinh.MouseDown
        MDown_MHover(65, 1)

    End Sub

    Private Sub btnsinh_MouseHover(sender As Object, e As System.EventArgs) Handles btnsinh.MouseHover
        MDown_MHover(65, 2)
    End Sub

    Private Sub btncosh_Click(sender As Object, e As System.EventArgs) Handles btncosh.Click
        Try
            If Len(txtDisplay.Text) = 0 Then
            Else
                txtHistory.Text += vbNewLine & "Cosh" & vbNewLine & ValoreDisplay() & vbNewLine
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                ' Cosh is never below 1, so an input of 0 displays 1.
                txtDisplay.Text = Math.Cosh(ValoreDisplay())
            End If
        Catch ex As Exception
        End Try
        btnEquals.Select()
    End Sub

    Private Sub btncosh_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btncosh.MouseDown
        MDown_MHover(66, 1)
    End Sub

    Private Sub btncosh_MouseHover(sender As Object, e As System.EventArgs) Handles btncosh.MouseHover
        MDown_MHover(66, 2)
    End Sub

    Private Sub btncosh_MouseLeave(sender As Object, e As System.EventArgs) Handles btncosh.MouseLeave
    End Sub

    Private Sub btncosh_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btncosh.MouseUp
    End Sub

    Private Sub btntanh_Click(sender As Object, e As System.EventArgs) Handles btntanh.Click
        Try
            If Len(txtDisplay.Text) = 0 Then
            Else
                txtHistory.Text += vbNewLine & "Tanh" & vbNewLine & ValoreDisplay() & vbNewLine
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
                txtDisplay.Text = Math.Tanh(ValoreDisplay())
            End If
            ' Unlike Sinh and Cosh, the focus move sits inside the Try here, so an exception
            ' raised earlier skips it.
            btnEquals.Select()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btntanh_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btntanh.MouseDown
        MDown_MHover(67, 1)
    End Sub


    Private Sub txtDisplay_TextChanged(sender As Object, e As System.EventArgs) Handles txtDisplay.TextChanged
        Try
            ' Setting Text here raises TextChanged again. The nested call finds at most 30
            ' characters and no "E", so it changes nothing and the recursion stops.
            If txtDisplay.Text.Length > 30 Then
                txtDisplay.Text = txtDisplay.Text.Substring(0, 30)
            End If
            ' Exponent notation is shown with a caret, so "1.5E+20" displays as "1.5^+20".
            ' String.Replace compares ordinally, so Option Compare Text does not apply to it and a
            ' lowercase "e" is left as is.
            txtDisplay.Text = txtDisplay.Text.Replace("E", "^")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtHistory_TextChanged(sender As Object, e As System.EventArgs) Handles txtHistory.TextChanged
        Try
            ' Only the newest 10000 characters are kept; for example, at 10050 characters the
            ' substring starts at index 50. The reassignment fires this handler again, but the
            ' length is then exactly 10000 and fails the > test.
            If txtHistory.TextLength > 10000 Then
                txtHistory.Text = txtHistory.Text.Substring(txtHistory.TextLength - 10000, 10000)
                ' After the text is replaced, the caret is put back at the end and scrolled to, so
                ' the latest entries stay in view.
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btntan_MouseLeave_1(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub btntan_MouseHover_1(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub btnsinh_MouseLeave(sender As Object, e As System.EventArgs) Handles btnsinh.MouseLeave

    End Sub

    Private Sub btntanh_MouseHover(sender As Object, e As System.EventArgs) Handles btntanh.MouseHover
        MDown_MHover(67, 2)
    End Sub

    Private Sub btntanh_MouseLeave(sender As Object, e As System.EventArgs) Handles btntanh.MouseLeave
    End Sub

    Private Sub btnClearHistory_Click(sender As Object, e As System.EventArgs) Handles btnClearHistory.Click
        Try
            txtHistory.Text = ""
            btnEquals.Select()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btntanh_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btntanh.MouseUp
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub btn_MemClear_Click(sender As Object, e As System.EventArgs) Handles btn_MemClear.Click
        Try
            V_DBL_TREE_NumeroBaseMemory = 0
            ' The add/subtract value is copied from the base value rather than set separately, so
            ' both end at 0 together before the indicator label is hidden.
            V_DBL_TREE_NumeroAggiungereOSottraere = V_DBL_TREE_NumeroBaseMemory
            V_BOOL_TREE_FirstCalc = True
            lblMemory.Visible = False
            btnEquals.Select()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmCalculator_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            ' Cases are tested top to bottom and only the first match runs. Under Option Compare
            ' Text, the typed character is compared with each button caption case-insensitively.
            ' Enter (vbCr) triggers equals, characters 27 and 127 trigger clear, and Backspace
            ' triggers btnBkSpace. A caption longer than one character can never equal a single
            ' typed character.
            Select Case e.KeyChar.ToString
                Case btn1.Text
                    btn1.PerformClick()
                Case btn2.Text
                    btn2.PerformClick()
                Case btn3.Text
                    btn3.PerformClick()
                Case btn4.Text
                    btn4.PerformClick()
                Case btn5.Text
                    btn5.PerformClick()
                Case btn6.Text
                    btn6.PerformClick()
                Case btn7.Text
                    btn7.PerformClick()
                Case btn8.Text
                    btn8.PerformClick()
                Case btn9.Text
                    btn9.PerformClick()
                Case btn0.Text
                    btn0.PerformClick()
                Case vbCr
                    btnEquals.PerformClick()
                Case btnPlus.Text
                    btnPlus.PerformClick()
                Case btnMinus.Text
                    btnMinus.PerformClick()
                Case btnMulti.Text
                    btnMulti.PerformClick()
                Case btnDivide.Text
                    btnDivide.PerformClick()
                Case "%"
                    btnMod.PerformClick()
                Case Chr(27), Chr(127)
                    btnClear.PerformClick()
                Case vbBack
                    btnBkSpace.PerformClick()
            End Select
        Catch ex As Exception
        End Try

    End Sub

    Function MDown_MHover(ByVal btnIndex As Integer, ByVal SCase As Integer) As Integer
    End Function

End Class

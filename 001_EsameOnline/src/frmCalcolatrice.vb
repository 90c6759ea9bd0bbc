' Holds the state and digit handling of a calculator form. The digit buttons build the number
' being typed in txtDisplay, and the clear button puts every state field back to its starting
' value. The digit handlers share one pattern driven by three flags: SHinv blocks input, while
' isEqualClicked and oprChosen decide whether the next digit starts a new number or extends the
' current one. Clearing resets these flags too, so the first digit after a clear appends to an
' empty display.
Imports System.Math

Partial Public Class frmCalcolatrice
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn1x As System.Windows.Forms.Button
    Friend WithEvents btnFactorial As System.Windows.Forms.Button
    Friend WithEvents btnlog As System.Windows.Forms.Button
    Friend WithEvents txtHistory As System.Windows.Forms.TextBox
    Friend WithEvents btnFloor As System.Windows.Forms.Button
    Friend WithEvents btnRound As System.Windows.Forms.Button
    Friend WithEvents btntan As System.Windows.Forms.Button
    Friend WithEvents btncos As System.Windows.Forms.Button
    Friend WithEvents btnsin As System.Windows.Forms.Button
    Friend WithEvents btncosh As System.Windows.Forms.Button
    Friend WithEvents btnsinh As System.Windows.Forms.Button
    Friend WithEvents btntanh As System.Windows.Forms.Button
    Friend WithEvents lblMemory As System.Windows.Forms.Label
    Friend WithEvents btn_MemClear As System.Windows.Forms.Button
    Friend WithEvents tt_Tooltip As System.Windows.Forms.ToolTip
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents btnClearHistory As Button

    ''' <summary>
    ''' Shared calculator state read and written by the handlers; btnClearAll_Click is the place
    ''' shown that resets every one of these fields, so a field added here needs a matching reset
    ''' there.
    ''' </summary>
    Dim Menu_Checked As Boolean
    Dim Number_1 As Double
    Dim Number_2 As Double
    Dim method_Name As String
    Dim isCalculating As String
    Dim prevFunc As String
    Dim decrem As Boolean
    ''' <summary>
    ''' While SHinv is True, every digit handler returns before the display is changed.
    ''' </summary>
    Dim SHinv As Boolean
    ''' <summary>
    ''' When oprChosen is True, the display holds a finished value, so the next digit clears it
    ''' before appending; each digit handler sets the flag back to False.
    ''' </summary>
    Dim oprChosen As Boolean
    Dim DegOn As Boolean
    Dim Memory As Double
    ''' <summary>
    ''' The bracket counters are Doubles; clearing sets each open and close counter to 0.
    ''' </summary>
    Dim openPar As Double
    Dim closePar As Double
    Dim openBrack As Double
    Dim closeBrack As Double
    Dim openCurly As Double
    Dim closeCurly As Double
    Dim BodMaths As Double
    Dim ESmmode As Double

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'Clear input field, numbers and operators
        Try
            ' This is called first, so any of the fields below that it sets are overwritten by the
            ' resets that follow.
            Standard_Scientific(2)
            txtDisplay.Text = ""
            Number_1 = 0
            Number_2 = 0
            isCalculating = ""
            Memory = 0
            openPar = 0
            Menu_Checked = False
            ' Not every field returns to zero or False: decrem and DegOn restart as True, and
            ' SHinv restarts as False so digits are accepted again.
            decrem = True
            SHinv = False
            DegOn = True
            openCurly = 0
            closeCurly = 0
            BodMaths = 0
            ESmmode = 0
            closePar = 0
            openBrack = 0
            closeBrack = 0
            method_Name = ""
            prevFunc = ""
            ' Memory is zeroed and its label hidden in the same reset, so the memory indicator
            ' disappears with the value.
            lblMemory.Visible = False
            oprChosen = False
            result = 0
            lastOperator = Nothing
            lastShownOperator = Nothing
            powerOf = False

        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        Try
            ' Appending an empty string leaves the display unchanged, so while SHinv is set the
            ' press has no visible effect.
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            ' Only the first digit after an operator or equals clears the display. Resetting the flag here
            ' makes the digits that follow append to that new number.
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            ' Example: the display shows 12 and oprChosen is True; pressing 7 empties the display,
            ' appends 7 and clears the flag, so pressing 5 next gives 75.
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            ' The digit comes from the pressed button's own Text, so the same body works for any
            ' digit button; only the Handles clause ties it to one button.
            txtDisplay.Text &= CType(sender, Button).Text
        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        Try
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            txtDisplay.Text &= CType(sender, Button).Text
        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn9.Click
        Try
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            txtDisplay.Text &= CType(sender, Button).Text
            ' Unlike the handlers for 7, 8, 4, 5 and 6, this one moves focus to btnEquals, so a
            ' following Space or Enter key press clicks equals instead of this digit.
            btnEquals.Select()
        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        Try
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            txtDisplay.Text &= CType(sender, Button).Text
        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        Try
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            txtDisplay.Text &= CType(sender, Button).Text
        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        Try
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            txtDisplay.Text &= CType(sender, Button).Text
        Catch exception As Exception

        End Try
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        Try
            If SHinv Then
                txtDisplay.Text &= ""
                Exit Sub
            End If
            If isEqualClicked Then oprChosen = True : isEqualClicked = False
            If oprChosen Then
                txtDisplay.Text = ""
                oprChosen = False
            End If
            txtDisplay.Text &= CType(sender, Button).Text
            ' This does the same focus move to btnEquals as btn9_Click, which the other digit
            ' handlers shown do not do.
            btnEquals.Select()
        Catch exception As Exception

        End Try
    End Sub
End Class

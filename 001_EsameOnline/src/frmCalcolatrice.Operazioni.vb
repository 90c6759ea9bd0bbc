' Runs the calculator's digit, decimal, operator and equals buttons around a running total kept in
' result. An operator press calls performCalculation, which folds the display value into result
' using the previously pending lastOperator. The press then records the new operator, appends the
' display and operator to txtHistory, and clears the display. Equals applies the pending operator
' once more, shows the total on the display and in the history, then resets the total and operator
' fields so the next sequence starts from zero. When powerOf is set, equals instead raises
' powerBase to the display value, and isEqualClicked makes the next digit replace the shown
' answer.
Option Compare Text

Partial Public Class frmCalcolatrice
    Inherits Form

    ''' <summary>
    ''' When set, digit keys always append, and equals raises powerBase to the typed value.
    ''' </summary>
    Dim powerOf As Boolean
    Dim firstNumber As Double
    Dim secondNumber As Double
    ''' <summary>
    ''' Operator still waiting for its right operand. A Nothing value matches Case "" because Visual
    ''' Basic string comparison treats Nothing as empty, so the first value typed becomes result.
    ''' </summary>
    Dim lastOperator As String
    ''' <summary>
    ''' Operator most recently written into txtHistory. Operator handlers read it to detect a second
    ''' operator press with an empty display, and equals reads it to pick the history format.
    ''' </summary>
    Dim lastShownOperator As String
    Dim lastProcess As String
    Dim isOperatorClicked As Boolean
    Dim isEqualClicked As Boolean
    Dim newOperation As Boolean
    Dim baseNumber As Double
    Dim CurrentOpStart As Double
    Dim powerBase As Double
    Dim fattore1 As Double
    ''' <summary>
    ''' Running total. It starts at 0 and goes back to 0 after every equals press, including the
    ''' power branch.
    ''' </summary>
    Dim result As Double

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        Try
            If (powerOf) Then
                txtDisplay.Text &= "3"
            Else
                ' After equals, the display still shows the previous answer, so the first digit
                ' clears it before appending; later digits append normally.
                If (isEqualClicked) Then
                    txtDisplay.Text = ""
                    isEqualClicked = False
                End If
                txtDisplay.Text &= "3"
                ' Focus is moved to the equals button after every key, not left on the digit just
                ' pressed.
                btnEquals.Select()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        Try
            If (powerOf) Then
                txtDisplay.Text &= "2"
            Else
                If (isEqualClicked) Then
                    txtDisplay.Text = ""
                    isEqualClicked = False
                End If
                txtDisplay.Text &= "2"
                btnEquals.Select()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn0_Click(sender As Object, e As EventArgs) Handles btn0.Click
        Try
            If (powerOf) Then
                txtDisplay.Text &= "0"
            Else
                If (isEqualClicked) Then
                    txtDisplay.Text = ""
                    isEqualClicked = False
                End If
                txtDisplay.Text &= "0"
                btnEquals.Select()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends two zeros in one press, under the same equals-clearing rule as the single digits.
    ''' </summary>
    Private Sub btn00_Click(sender As Object, e As EventArgs) Handles btn00.Click
        Try
            If (powerOf) Then
                txtDisplay.Text &= "00"
            Else
                If (isEqualClicked) Then
                    txtDisplay.Text = ""
                    isEqualClicked = False
                End If
                txtDisplay.Text &= "00"
                btnEquals.Select()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDecimal_Click(sender As Object, e As EventArgs) Handles btnDecimal.Click
        Try
            ' The decimal separator is a comma and only one is allowed. This handler never checks
            ' isEqualClicked, so after equals a comma is appended to the shown answer.
            If (Not txtDisplay.Text.Contains(",")) Then
                txtDisplay.Text &= ","
            End If
            btnEquals.Select()
        Catch ex As Exception
        End Try
    End Sub
    ' Funzione che viene lanciata quando effettivamente si vogliono fare calcoli \\
    Private Sub performCalculation()
        ' Example: result 0 with no pending operator and display "5" makes result 5; with "+"
        ' pending and display "3", result becomes 8. Dividing a Double by 0 gives Infinity rather
        ' than an error.
        Try
            isOperatorClicked = False
            secondNumber = ValoreDisplay()

            ' A blank display leaves result unchanged, but secondNumber and CurrentOpStart are
            ' still overwritten from ValoreDisplay.
            CurrentOpStart = secondNumber
            If (txtDisplay.Text.Trim <> "") Then
                Select Case lastOperator
                    Case "-"
                        result -= secondNumber
                    Case "+"
                        result += secondNumber
                    Case "/"
                        result /= secondNumber
                    Case "*"
                        result *= secondNumber
                    Case "%"
                        result = result Mod secondNumber
                    Case ""
                        result = secondNumber
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub
    ' Fine Performcalculation
    ' Funzione che mostra il risultato sullo schermo e resetta i campi \\
    Private Sub btnEquals_Click(sender As Object, e As EventArgs) Handles btnEquals.Click
        Try

            If (powerOf) Then
                ' In this mode the display holds an exponent for powerBase: base 2 and display
                ' "3" give 8.
                txtDisplay.Text = powerBase ^ (ValoreDisplay())

                ' Leaving power mode here means the next equals press takes the normal path. The
                ' Return also skips the resets after End Try.
                powerOf = False
                result = 0
                isEqualClicked = True
                Return
            End If

            isOperatorClicked = False
            secondNumber = ValoreDisplay()
            CurrentOpStart = secondNumber
            ' Equals with a blank display (e.g. right after an operator press) closes the history
            ' line with the running total instead of combining it.
            If (txtDisplay.Text.Trim = "") Then
                txtHistory.Text &= " = " & result & vbCrLf

                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
            Else

                ' Example: result 8, lastOperator "-", display "3" shows 5, and baseNumber
                ' re-reads the display so the history prints the value exactly as shown.
                Select Case lastOperator
                    Case "-"
                        txtDisplay.Text = result - secondNumber
                        baseNumber = ValoreDisplay()
                    Case "+"
                        txtDisplay.Text = result + secondNumber
                        baseNumber = ValoreDisplay()
                    Case "/"
                        txtDisplay.Text = result / secondNumber
                        baseNumber = ValoreDisplay()
                    Case "*"
                        txtDisplay.Text = result * secondNumber
                        baseNumber = ValoreDisplay()
                    Case "%"
                        txtDisplay.Text = result Mod secondNumber
                        baseNumber = ValoreDisplay()
                    ' No operator is pending (e.g. equals pressed twice), so the display is left
                    ' as it is. baseNumber is taken from it only when no operator was ever written
                    ' to the history.
                    Case Else
                        If lastShownOperator = "" Then
                            baseNumber = ValoreDisplay()
                        End If
                        fattore1 = 0
                        CurrentOpStart = 0
                        secondNumber = 0
                        firstNumber = 0
                End Select
                ' With an operator shown, the history already holds "8 - ", so appending the
                ' second operand and total completes it to "8 - 3 = 5".
                If lastShownOperator = "" Then
                    txtHistory.Text &= " = " & baseNumber & vbCrLf
                Else
                    txtHistory.Text &= CurrentOpStart & " = " & baseNumber & vbCrLf
                End If

                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
            End If

            lastOperator = ""
            isEqualClicked = True
            txtHistory.SelectionStart = txtHistory.TextLength
            txtHistory.ScrollToCaret()
        Catch ex As Exception
        End Try


        ' These resets follow End Try, so they run even when the Try body throws and the Catch
        ' swallows the exception. They do not run after the power branch's Return.
        baseNumber = 0
        result = 0
        btnEquals.Select()
        lastShownOperator = ""
        lastProcess = ""
        lastOperator = ""
        fattore1 = 0
        CurrentOpStart = 0

    End Sub
    Private Sub btnMulti_Click(sender As Object, e As EventArgs) Handles btnMulti.Click
        Try
            powerOf = False

            ' A typed number is folded into result before "*" becomes the pending operator.
            ' Because the display is not cleared in this block, the test below is false and the
            ' Else branch empties the display.
            If txtDisplay.Text <> "" Then
                firstNumber = ValoreDisplay()


                performCalculation()

                lastOperator = "*"
                isOperatorClicked = False
                ' fattore1 holds the display as it stood when the operator was pressed.
                fattore1 = ValoreDisplay()
                lastProcess = "moltiplicazione"
                lastShownOperator = "*"
                txtHistory.Text &= txtDisplay.Text & " " & lastShownOperator & " "
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

            End If
            ' An operator pressed twice with an empty display replaces the last operator instead
            ' of adding one. performCalculation leaves result unchanged because the display is
            ' blank.
            If (txtDisplay.Text = "" And lastShownOperator <> "") Then
                performCalculation()
                Dim tmpStr As String
                ' Drops the last three characters (" * ") that the previous operator press left in
                ' the history.
                tmpStr = txtHistory.Text.Substring(0, txtHistory.TextLength - 3)
                txtHistory.Clear()
                txtHistory.Text &= tmpStr
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

                lastOperator = "*"
                isOperatorClicked = False
                lastProcess = "moltiplicazione"
                lastShownOperator = "*"
                ' The display is empty here, so only " * " is appended, e.g. turning "8" back into
                ' "8 * ".
                txtHistory.Text &= txtDisplay.Text & " " & lastShownOperator & " "
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

            Else
                txtDisplay.Text = ""

            End If


        Catch ex As Exception
        End Try

        btnEquals.Select()
    End Sub
    Private Sub btnPlus_Click(sender As Object, e As EventArgs) Handles btnPlus.Click
        Try
            powerOf = False

            ' Same flow as multiplication, with "+" as the pending operator.
            If txtDisplay.Text <> "" Then
                firstNumber = ValoreDisplay()
                performCalculation()


                lastOperator = "+"
                isOperatorClicked = False
                fattore1 = ValoreDisplay()
                lastProcess = "addizione"
                lastShownOperator = "+"
                txtHistory.Text &= txtDisplay.Text & " " & lastShownOperator & " "
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

            End If
            If (txtDisplay.Text = "" And lastShownOperator <> "") Then
                performCalculation()
                Dim tmpStr As String
                ' Example: history "8 * " loses its last three characters to become "8", and the
                ' line below appends " + ".
                tmpStr = txtHistory.Text.Substring(0, txtHistory.TextLength - 3)
                txtHistory.Clear()
                txtHistory.Text &= tmpStr
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

                lastOperator = "+"
                isOperatorClicked = False
                lastProcess = "addizione"
                lastShownOperator = "+"
                txtHistory.Text &= txtDisplay.Text & " " & lastShownOperator & " "
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

            Else
                ' Reached after a number was folded in or when nothing was typed, so the display
                ' is emptied for the next operand.
                txtDisplay.Text = ""

            End If


        Catch ex As Exception
        End Try
        btnEquals.Select()
    End Sub

    Private Sub btnDivide_Click(sender As Object, e As EventArgs) Handles btnDivide.Click
        Try
            powerOf = False

            ' Same flow as multiplication, with "/" as the pending operator. A zero typed next
            ' makes result Infinity rather than raising an error.
            If txtDisplay.Text <> "" Then
                firstNumber = ValoreDisplay()
                performCalculation()

                lastOperator = "/"
                isOperatorClicked = False

                ' Takes firstNumber instead of re-reading the display. Both were read from the
                ' same unchanged display, so the value is the same.
                fattore1 = firstNumber
                lastProcess = "divisione"
                lastShownOperator = "/"
                txtHistory.Text &= txtDisplay.Text & " " & lastShownOperator & " "
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
            End If
            If (txtDisplay.Text = "" And lastShownOperator <> "") Then
                performCalculation()

                Dim tmpStr As String
                ' Removes the three-character operator suffix left by the previous press, e.g. "8
                ' + " becomes "8".
                tmpStr = txtHistory.Text.Substring(0, txtHistory.TextLength - 3)
                txtHistory.Clear()
                txtHistory.Text &= tmpStr
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()

                lastOperator = "/"
                isOperatorClicked = False
                lastProcess = "divisione"
                lastShownOperator = "/"
                txtHistory.Text &= txtDisplay.Text & " " & lastShownOperator & " "
                txtHistory.SelectionStart = txtHistory.TextLength
                txtHistory.ScrollToCaret()
            Else
                txtDisplay.Text = ""
            End If

        Catch ex As Exception
        End Try
        btnEquals.Select()
    End Sub
End Class

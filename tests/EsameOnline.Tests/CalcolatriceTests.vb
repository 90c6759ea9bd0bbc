Imports System.Windows.Forms

Public Class CalcolatriceTests

    ' Clicks the keys of the shown calculator in order and returns the display.
    Private Shared Function Premi(ParamArray tasti As Button()) As String
        For Each t As Button In tasti
            t.PerformClick()
        Next
        ' Reads the display of the form that owns the first key, so at least one key must be
        ' passed.
        Return CType(tasti(0).FindForm(), frmCalcolatrice).txtDisplay.Text
    End Function

    Private Shared Function Calcolatrice() As frmCalcolatrice
        Dim f As New frmCalcolatrice
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub OperazioniConLaVirgolaDecimale()
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Italian culture makes the comma the decimal separator, so 12,5 + 7 displays 19,5.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Using f = Calcolatrice()
            Assert.Equal("19,5", Premi(f.btn1, f.btn2, f.btnDecimal, f.btn5, f.btnPlus, f.btn7, f.btnEquals))
            Assert.EndsWith("12,5 + 7 = 19,5" & vbCrLf, f.txtHistory.Text)
            ' Un risultato in forma esponenziale (mostrato con ^) entra intero nel calcolo seguente.
            Assert.Equal("1", Premi(f.btn5, f.btn0, f.btncosh, f.btntanh))
            ' After Clear, cosh(50) is about 2.6e21, and squaring it gives about 6.7e42, which
            ' appears with the exponent ^+42.
            Assert.Contains("^+42", Premi(f.btnClear, f.btn5, f.btn0, f.btncosh, f.btnx2))
        End Using
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Using f = Calcolatrice()
            ' With the previous culture back, CStr gives the expected text. Operators apply left
            ' to right to the running result: 7 mod 5 = 2, times 4 = 8.
            Assert.Equal(CStr(8), Premi(f.btn7, f.btnMod, f.btn5, f.btnMulti, f.btn4, f.btnEquals))
            Assert.Equal(CStr(-1), Premi(f.btn3, f.btnMinus, f.btn4, f.btnEquals))
        End Using
    End Sub

    <Fact>
    Public Sub FunzioniScientifiche()
        Using f = Calcolatrice()
            Assert.Equal("9", Premi(f.btn3, f.btnx2))
            Assert.Equal("1", Premi(f.btnClear, f.btn0, f.btncos))
            ' 2 to the power 3 gives 8.
            Assert.Equal("8", Premi(f.btnClear, f.btn2, f.btnxy, f.btn3, f.btnEquals))
        End Using
    End Sub

    <Fact>
    Public Sub UnSecondoOperatoreSostituisceIlPrimo()
        Using f = Calcolatrice()
            ' The × pressed after + replaces it, so the result is 5 × 2 = 10 and not 5 + 2 = 7.
            Assert.Equal("10", Premi(f.btn5, f.btnPlus, f.btnMulti, f.btn2, f.btnEquals))
            ' After a result, the digits start a new number, and + replacing - leaves the history
            ' ending with 12 + .
            Premi(f.btn1, f.btn2, f.btnMinus, f.btnPlus)
            Assert.EndsWith("12 + ", f.txtHistory.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BackspaceEClearAnnullanoAncheLOperazioneInSospeso()
        Using f = Calcolatrice()
            ' Backspace drops the last digit: 123 becomes 12.
            Assert.Equal("12", Premi(f.btn1, f.btn2, f.btn3, f.btnBkSpace))
            ' Clear empties the display and drops the pending 12 +, so the next line gives 4
            ' instead of 12 + 4 = 16.
            Assert.Equal("", Premi(f.btnPlus, f.btn5, f.btnClear))
            Assert.Equal("4", Premi(f.btn4, f.btnEquals))
        End Using
    End Sub

    <Fact>
    Public Sub MemoriaAzzerata()
        Using f = Calcolatrice()
            ' The label is forced visible so the test can see the memory clear hide it.
            f.lblMemory.Visible = True
            f.btn_MemClear.PerformClick()
            Assert.False(f.lblMemory.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub MenuStandardCambiaLaDisposizione()
        Using f = Calcolatrice()
            ' The first Standard click hides the scientific panel and narrows the form; the second
            ' restores exactly the same width.
            Dim larga As Integer = f.ClientSize.Width
            f.StandardToolStripMenuItem.PerformClick()
            Assert.False(f.pnlScientifica.Visible)
            Assert.True(f.ClientSize.Width < larga)
            f.StandardToolStripMenuItem.PerformClick()
            Assert.True(f.pnlScientifica.Visible)
            Assert.Equal(larga, f.ClientSize.Width)
        End Using
    End Sub
End Class

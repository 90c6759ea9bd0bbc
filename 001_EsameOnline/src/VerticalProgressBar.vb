' Makes the standard progress bar fill vertically. It asks the native control for an extra style
' when the control is created, and under Mono it draws the bar itself.
Imports System.Runtime.InteropServices

<ComVisible(True)> _
<System.ComponentModel.Description("Vertical ProgressBar.")> _
<System.ComponentModel.Browsable(True)> _
Public NotInheritable Class VerticalProgressBar
    Inherits ProgressBar

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one style bit into the base parameters, which keeps the styles already set.
            cp.Style = (cp.Style Or &H4)
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Mono draws a ProgressBar across, whatever its style: there the bar is drawn here, filling
    ''' bottom to top.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Type.GetType("Mono.Runtime") Is Nothing Then Return
        e.Graphics.Clear(BackColor)
        ' With Height 102, range 0 to 100 and Value 50, this gives 100*50/100 = 50 pixels, drawn
        ' from y = 51 down to the border. Math.Max avoids dividing by a zero range.
        Dim alto As Integer = CInt((Height - 2) * (Value - Minimum) / Math.Max(1, Maximum - Minimum))
        e.Graphics.FillRectangle(SystemBrushes.Highlight, 1, Height - 1 - alto, Width - 2, alto)
        ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.SunkenOuter)
    End Sub
End Class

' Stands in for the HtmlPanel control of the System.Drawing.Html library (System.Windows.Forms.HtmlPanel),
' which no registry serves. It shows the HTML as plain text: tags stripped, <br> and <p> as line
' breaks, entities decoded, word-wrapped and scrollable.
Namespace System.Windows.Forms

    Public Class HtmlPanel
        Inherits ScrollableControl

        Private _html As String = ""
        Private _larghezzaMisurata As Integer

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        ' The HTML shown; Text becomes its plain-text form.
        Public Property TextHtmlEncoded As String
            Get
                Return _html
            End Get
            Set(value As String)
                _html = If(value, "")
                Dim s As String = Regex.Replace(_html, "<!--.*?-->|<(script|style)\b.*?</\1\s*>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\s+", " ")
                s = Regex.Replace(s, "<br\s*/?>|</?p\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
                s = Net.WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
                s = Regex.Replace(s, " *\n *", vbLf)
                Text = Regex.Replace(s, "\n{3,}", vbLf & vbLf).Trim().Replace(vbLf, vbCrLf)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Misura()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Misura()
        End Sub

        Protected Overrides Sub OnClientSizeChanged(e As EventArgs)
            MyBase.OnClientSizeChanged(e)
            Misura()
        End Sub

        ' The scrollable area is as tall as the text wrapped to the width beside the scroll bar
        ' (measured again when that width changes).
        Private Sub Misura()
            Dim larghezza As Integer = LarghezzaTesto()
            If larghezza <= 0 Then Return
            _larghezzaMisurata = larghezza
            Dim altezza As Integer
            Using b As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(b)
                altezza = CInt(Math.Ceiling(g.MeasureString(Text, Font, larghezza).Height)) + Padding.Vertical
            End Using
            If AutoScrollMinSize.Height <> altezza OrElse AutoScrollMinSize.Width <> 0 Then AutoScrollMinSize = New Size(0, altezza)
            Invalidate()
        End Sub

        Private Function LarghezzaTesto() As Integer
            Return DisplayRectangle.Width - Padding.Horizontal
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If LarghezzaTesto() <> _larghezzaMisurata Then Misura()
            Dim area As New RectangleF(Padding.Left + AutoScrollPosition.X, Padding.Top + AutoScrollPosition.Y, LarghezzaTesto(), Math.Max(AutoScrollMinSize.Height, ClientSize.Height))
            Using pennello As New SolidBrush(ForeColor)
                e.Graphics.DrawString(Text, Font, pennello, area)
            End Using
        End Sub

    End Class

End Namespace

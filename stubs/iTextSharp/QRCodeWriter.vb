' Stands in for iTextSharp 5's QR code writer (iTextSharp.text.pdf.qrcode.QRCodeWriter and its
' ByteMatrix), which no registry serves. The QR symbol itself is made by QRCoder (NuGet).
Imports QRCoder

Namespace iTextSharp.text.pdf.qrcode

    Public Class QRCodeWriter

        ' Encodes contents as a QR symbol (quiet zone included) scaled by a whole factor into a
        ' width x height matrix, centred: 0 is a dark module, 1 a light one.
        Public Function Encode(contents As String, width As Integer, height As Integer) As ByteMatrix
            Dim moduli = QRCodeGenerator.GenerateQrCode(contents, QRCodeGenerator.ECCLevel.M).ModuleMatrix
            Dim n As Integer = moduli.Count
            Dim scala As Integer = Math.Max(1, Math.Min(width, height) \ n)
            width = Math.Max(width, n * scala)
            height = Math.Max(height, n * scala)
            Dim sx As Integer = (width - n * scala) \ 2
            Dim sy As Integer = (height - n * scala) \ 2
            Dim righe(height - 1)() As SByte
            For y As Integer = 0 To height - 1
                Dim riga(width - 1) As SByte
                For x As Integer = 0 To width - 1
                    Dim mx As Integer = (x - sx) \ scala, my As Integer = (y - sy) \ scala
                    Dim scuro As Boolean = x >= sx AndAlso y >= sy AndAlso mx < n AndAlso my < n AndAlso moduli(my)(mx)
                    riga(x) = If(scuro, CSByte(0), CSByte(1))
                Next
                righe(y) = riga
            Next
            Return New ByteMatrix(righe)
        End Function

    End Class

    Public Class ByteMatrix

        Private ReadOnly righe As SByte()()

        Friend Sub New(righe As SByte()())
            Me.righe = righe
        End Sub

        ' Rows top to bottom, each row left to right.
        Public Function GetArray() As SByte()()
            Return righe
        End Function

    End Class

End Namespace

' Stand-in for WaveFormRendererLib (a waveform drawing library on NAudio): draws the peaks of a WAV
' file as bars above and below a centre line, and keeps in listMaxPeakValues the peaks it drew.
Namespace WaveFormRendererLib

    Public Interface IPeakProvider
        ' The peak, from 0 to 1, of count samples from start.
        Function Peak(samples As Single(), start As Integer, count As Integer) As Single
    End Interface

    ' The peak of a group is the highest RMS of its blocks of blockSize samples.
    Public Class RmsPeakProvider
        Implements IPeakProvider

        Private ReadOnly blockSize As Integer

        Public Sub New(blockSize As Integer)
            Me.blockSize = blockSize
        End Sub

        Public Function Peak(samples As Single(), start As Integer, count As Integer) As Single Implements IPeakProvider.Peak
            Dim massimo As Single = 0
            For b = start To start + count - 1 Step blockSize
                Dim n = Math.Min(blockSize, start + count - b)
                Dim somma As Double = 0
                For i = b To b + n - 1
                    somma += samples(i) * samples(i)
                Next
                massimo = Math.Max(massimo, CSng(Math.Sqrt(somma / n)))
            Next
            Return massimo
        End Function
    End Class

    Public Class SoundCloudOriginalSettings
        Public Property Name As String
        Public Property PixelsPerPeak As Integer = 1
        Public Property SpacerPixels As Integer
        Public Property BackgroundColor As Color = Color.White
        Public Property Width As Integer = 800
        Public Property TopHeight As Integer = 50
        Public Property BottomHeight As Integer = 50
        Public Property DecibelScale As Boolean
    End Class

    Public Class WaveFormRenderer
        Public listMaxPeakValues As New List(Of Single)

        Public Function Render(selectedFile As String, peakProvider As IPeakProvider, settings As SoundCloudOriginalSettings) As Image
            Dim mono As New List(Of Single)
            ' Only WAV files open here, through WaveFileReader, whereas the library's own Render
            ' opens the file with AudioFileReader, which also reads MP3 and other formats.
            Using reader As New WaveFileReader(selectedFile)
                Dim sp = reader.ToSampleProvider()
                Dim canali = sp.WaveFormat.Channels
                Dim buffer(sp.WaveFormat.SampleRate * canali - 1) As Single
                Dim n = sp.Read(buffer, 0, buffer.Length)
                While n > 0
                    For i = 0 To n - canali Step canali
                        Dim somma As Single = 0
                        For c = 0 To canali - 1
                            somma += buffer(i + c)
                        Next
                        mono.Add(somma / canali)
                    Next
                    n = sp.Read(buffer, 0, buffer.Length)
                End While
            End Using
            Dim campioni = mono.ToArray()
            Dim passo = settings.PixelsPerPeak + settings.SpacerPixels
            Dim perPicco = Math.Max(1, CInt(Math.Ceiling(campioni.Length / Math.Max(1, settings.Width \ passo))))
            Dim bmp As New Bitmap(settings.Width, settings.TopHeight + settings.BottomHeight)
            listMaxPeakValues.Clear()
            Using g = Graphics.FromImage(bmp), sopra As New SolidBrush(Color.FromArgb(255, 120, 0)), sotto As New SolidBrush(Color.FromArgb(255, 190, 140))
                g.Clear(settings.BackgroundColor)
                Dim x = 0
                For inizio = 0 To campioni.Length - 1 Step perPicco
                    If x >= settings.Width Then Exit For
                    Dim v = peakProvider.Peak(campioni, inizio, Math.Min(perPicco, campioni.Length - inizio))
                    If settings.DecibelScale Then v = If(v > 0, Math.Max(0, 1 + 20 * CSng(Math.Log10(v)) / 48), 0)
                    listMaxPeakValues.Add(v)
                    Dim alto = CInt(v * settings.TopHeight), basso = CInt(v * settings.BottomHeight)
                    g.FillRectangle(sopra, x, settings.TopHeight - alto, settings.PixelsPerPeak, alto)
                    g.FillRectangle(sotto, x, settings.TopHeight, settings.PixelsPerPeak, basso)
                    x += passo
                Next
            End Using
            Return bmp
        End Function
    End Class

End Namespace

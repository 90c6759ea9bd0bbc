' Stand-in for AForge.Video.DirectShow.VideoCaptureDevice (AForge.NET): a virtual webcam. Its frames,
' five a second on a thread, are the picture named by the appSetting "WebcamImmagine" of the host
' program, or else colour bars with the time drawn on them.
Namespace AForge.Video.DirectShow

    Public Class VideoCapabilities
        Friend Sub New(frameSize As Size)
            Me.FrameSize = frameSize
        End Sub

        Public ReadOnly Property FrameSize As Size
    End Class

    Public Class VideoCaptureDevice
        Implements IVideoSource

        Friend Const NomeWebcam As String = "Webcam virtuale"
        Friend Const MonikerWebcam As String = "@device:sw:webcam-virtuale"

        Private ReadOnly moniker As String
        Private ReadOnly fermare As New ManualResetEvent(False)
        Private thread As Thread

        Public Event NewFrame As NewFrameEventHandler Implements IVideoSource.NewFrame
        Public Event SnapshotFrame As NewFrameEventHandler

        Public Sub New(deviceMoniker As String)
            moniker = deviceMoniker
        End Sub

        Public ReadOnly Property VideoCapabilities As VideoCapabilities() = {New VideoCapabilities(New Size(320, 240)), New VideoCapabilities(New Size(640, 480))}
        Public ReadOnly Property SnapshotCapabilities As VideoCapabilities() = VideoCapabilities
        Public Property DesiredFrameSize As Size
        Public Property DesiredSnapshotSize As Size
        ' When set, the still pin gives one snapshot at DesiredSnapshotSize as capture starts.
        Public Property ProvideSnapshots As Boolean

        Public ReadOnly Property IsRunning As Boolean Implements IVideoSource.IsRunning
            Get
                Return thread IsNot Nothing AndAlso thread.IsAlive
            End Get
        End Property

        Public Sub Start() Implements IVideoSource.Start
            If IsRunning Then Return
            fermare.Reset()
            thread = New Thread(AddressOf Cattura) With {.IsBackground = True, .Name = NomeWebcam}
            thread.Start()
        End Sub

        Public Sub SignalToStop() Implements IVideoSource.SignalToStop
            fermare.Set()
        End Sub

        Public Sub WaitForStop() Implements IVideoSource.WaitForStop
            If thread IsNot Nothing Then thread.Join()
        End Sub

        Public Sub DisplayPropertyPage(parentWindow As IntPtr)
            Dim file = FileImmagine()
            Using f As New Form With {.Text = "Proprietà - " & NomeWebcam, .FormBorderStyle = FormBorderStyle.FixedDialog,
                                      .StartPosition = FormStartPosition.CenterParent, .MinimizeBox = False, .MaximizeBox = False,
                                      .ShowInTaskbar = False, .ClientSize = New Size(360, 130)}
                Dim info As New Label With {.Location = New Point(10, 10), .Size = New Size(340, 75),
                    .Text = "Dispositivo: " & NomeWebcam & vbCrLf & "Moniker: " & moniker & vbCrLf &
                            "Sorgente: " & If(file, "immagine di prova (barre colorate)") & vbCrLf &
                            "Risoluzione: " & Dimensione(DesiredFrameSize).Width & "x" & Dimensione(DesiredFrameSize).Height}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(270, 95)}
                f.Controls.AddRange({info, ok})
                f.AcceptButton = ok
                f.ShowDialog(Control.FromHandle(parentWindow))
            End Using
        End Sub

        Private Sub Cattura()
            Dim immagine As Bitmap = Nothing
            Dim file = FileImmagine()
            If file IsNot Nothing Then
                Using s As New MemoryStream(IO.File.ReadAllBytes(file)), img = Image.FromStream(s)
                    immagine = New Bitmap(img)
                End Using
            End If
            Try
                Dim primo = True
                Do
                    Using f = Fotogramma(immagine, Dimensione(DesiredFrameSize))
                        RaiseEvent NewFrame(Me, New NewFrameEventArgs(f))
                    End Using
                    If primo AndAlso ProvideSnapshots Then
                        Using f = Fotogramma(immagine, Dimensione(DesiredSnapshotSize))
                            RaiseEvent SnapshotFrame(Me, New NewFrameEventArgs(f))
                        End Using
                    End If
                    primo = False
                Loop Until fermare.WaitOne(200)
            Finally
                If immagine IsNot Nothing Then immagine.Dispose()
            End Try
        End Sub

        Private Function Dimensione(richiesta As Size) As Size
            Return If(richiesta.IsEmpty, VideoCapabilities(0).FrameSize, richiesta)
        End Function

        Private Shared Function FileImmagine() As String
            Dim file = Configuration.ConfigurationManager.AppSettings("WebcamImmagine")
            If String.IsNullOrEmpty(file) Then Return Nothing
            file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file)
            Return If(IO.File.Exists(file), file, Nothing)
        End Function

        Private Shared Function Fotogramma(immagine As Bitmap, dimensione As Size) As Bitmap
            Dim bmp As New Bitmap(dimensione.Width, dimensione.Height, Imaging.PixelFormat.Format24bppRgb)
            Using g = Graphics.FromImage(bmp)
                If immagine IsNot Nothing Then
                    g.DrawImage(immagine, New Rectangle(Point.Empty, dimensione))
                Else
                    Dim colori = {Color.White, Color.Yellow, Color.Cyan, Color.Lime, Color.Magenta, Color.Red, Color.Blue, Color.Black}
                    Dim larghezza = dimensione.Width / colori.Length
                    For i = 0 To colori.Length - 1
                        Using b As New SolidBrush(colori(i))
                            g.FillRectangle(b, CInt(i * larghezza), 0, CInt(larghezza) + 1, dimensione.Height)
                        End Using
                    Next
                    Using font As New Font(FontFamily.GenericSansSerif, dimensione.Height / 12.0F, FontStyle.Bold, GraphicsUnit.Pixel)
                        Dim testo = Now.ToString("HH:mm:ss.f")
                        Dim misura = g.MeasureString(testo, font)
                        Dim box As New RectangleF((dimensione.Width - misura.Width) / 2, dimensione.Height * 0.75F, misura.Width, misura.Height)
                        g.FillRectangle(Brushes.Black, box)
                        g.DrawString(testo, font, Brushes.White, box.Location)
                    End Using
                End If
            End Using
            Return bmp
        End Function

    End Class

End Namespace

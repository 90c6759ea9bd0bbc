' Stand-in for AForge.Controls.VideoSourcePlayer (AForge.NET): a control that shows the latest frame
' of its video source, stretched to its size.
Namespace AForge.Controls

    Public Class VideoSourcePlayer
        Inherits Control

        Private sorgente As IVideoSource
        Private fotogramma As Bitmap
        Private ReadOnly blocco As New Object

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property VideoSource As IVideoSource
            Get
                Return sorgente
            End Get
            Set(value As IVideoSource)
                If sorgente IsNot Nothing Then RemoveHandler sorgente.NewFrame, AddressOf NuovoFotogramma
                sorgente = value
                ImpostaFotogramma(Nothing)
                If sorgente IsNot Nothing Then AddHandler sorgente.NewFrame, AddressOf NuovoFotogramma
            End Set
        End Property

        Public ReadOnly Property IsRunning As Boolean
            Get
                Return sorgente IsNot Nothing AndAlso sorgente.IsRunning
            End Get
        End Property

        Public Sub Start()
            If sorgente Is Nothing Then Return
            ImpostaFotogramma(Nothing)
            sorgente.Start()
        End Sub

        Public Sub SignalToStop()
            If sorgente IsNot Nothing Then sorgente.SignalToStop()
        End Sub

        Public Sub WaitForStop()
            If sorgente IsNot Nothing Then sorgente.WaitForStop()
        End Sub

        ' A copy of the frame shown now, or Nothing before the first frame.
        Public Function GetCurrentVideoFrame() As Bitmap
            SyncLock blocco
                Return If(fotogramma Is Nothing, Nothing, DirectCast(fotogramma.Clone(), Bitmap))
            End SyncLock
        End Function

        Private Sub NuovoFotogramma(sender As Object, e As NewFrameEventArgs)
            ImpostaFotogramma(DirectCast(e.Frame.Clone(), Bitmap))
        End Sub

        Private Sub ImpostaFotogramma(bmp As Bitmap)
            SyncLock blocco
                If fotogramma IsNot Nothing Then fotogramma.Dispose()
                fotogramma = bmp
            End SyncLock
            Try
                If IsHandleCreated AndAlso Not IsDisposed Then BeginInvoke(New MethodInvoker(AddressOf Invalidate))
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            SyncLock blocco
                If fotogramma IsNot Nothing Then e.Graphics.DrawImage(fotogramma, ClientRectangle)
            End SyncLock
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Black, ButtonBorderStyle.Solid)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso sorgente IsNot Nothing Then
                RemoveHandler sorgente.NewFrame, AddressOf NuovoFotogramma
                sorgente = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

' Shows a live webcam preview when the form loads, lets the candidate capture one frame, and hands
' a compressed copy back through AccFotoCandidato with DialogResult OK. Load picks the device
' matching the stored config name, or the only device when no name is stored; any other case is
' thrown into the catch, which shows a message, sets Cancel and closes the form. Closing the form
' always stops the webcam.
Option Compare Text

Imports AForge.Video.DirectShow
Imports System.Drawing.Imaging
Imports System.IO

Public Class frmFoto
    ''' <summary>
    ''' Holds the first captured frame; nothing resets it, so later clicks reuse the same frame.
    ''' </summary>
    Dim img As Image = Nothing
    Private Sub frmFoto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Starts as None so that only the success and failure paths below set the final result.
        Me.DialogResult = Windows.Forms.DialogResult.None

        Dim tNow As DateTime
        Dim tAfter As DateTime

        Try

            tNow = Now

            Dim CameraName As String = getConfigAttrib("WindowsVideoDeviceName", "")
            ' This combo is never shown; it only carries the device list from LoadCboWebcam_AF and
            ' the selection that CameraSelect_AF reads.
            Dim myTmpCmb As New ComboBox
            LoadCboWebcam_AF(myTmpCmb)

            Dim CamBoxWasFound As Boolean = False

            ' A stored name must match a device exactly, though Option Compare Text makes the =
            ' comparison ignore case.
            If CameraName IsNot Nothing AndAlso CameraName.Length > 0 Then
                For i As Integer = 0 To myTmpCmb.Items.Count - 1
                    If myTmpCmb.Items(i).ToString = CameraName Then
                        myTmpCmb.SelectedItem = myTmpCmb.Items(i)
                        CameraSelect_AF(myTmpCmb)
                        setConfigAttrib("WindowsVideoDeviceName", myTmpCmb.SelectedItem.ToString)
                        CamBoxWasFound = True
                        Exit For
                    End If
                Next
                If CamBoxWasFound = True Then
                    StartWebCam_AF(VideoSourcePlayer1)
                Else
                    ' Caught below, so a stored device that is not found ends in the same message
                    ' and Cancel result.
                    Throw New Exception()
                End If

            Else
                ' Without a stored name, it proceeds only with exactly one device; zero or several
                ' devices fail.
                If myTmpCmb.Items.Count = 1 Then
                    CameraSelect_AF(myTmpCmb)
                    StartWebCam_AF(VideoSourcePlayer1)

                Else
                    Throw New Exception()
                End If

            End If

            tAfter = Now
            LogToFile_Timing("AcceptConditions_ScaricaProveEsame", tNow, tAfter)

        Catch ex As Exception

            ' Timing is logged under the same label on failure, so failed attempts appear in the
            ' log too.
            tAfter = Now
            LogToFile_Timing("AcceptConditions_ScaricaProveEsame", tNow, tAfter)

            MsgBox("Non è possibile accedere alla webcam. Verificare eventuali copn flitti con software esterni e riaprire l'esame", MsgBoxStyle.Information, "Errore su WebCam")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        End Try

    End Sub

#Region "FinestraFotoCandidato"

    Private Sub frmFoto_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            StopWebcam_AF(VideoSourcePlayer1)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Information, Nothing)
        End Try
    End Sub

    Private Sub btnScattaFoto_Click(sender As Object, e As EventArgs) Handles btnScattaFoto.Click
        Try
            Dim tNow As DateTime
            Dim tAfter As DateTime

            tNow = Now

            If img Is Nothing Then
                img = VideoSourcePlayer1.GetCurrentVideoFrame
            End If

            AccFotoCandidato = SaveCompressedImage(img)

            tAfter = Now
            LogToFile_Timing("ScattaFotoCandidato", tNow, tAfter)

            ' A Nothing result keeps the form open with a message; clicking again reuses the
            ' cached frame.
            If Not AccFotoCandidato Is Nothing Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("Nessuna immagine di volto Verificare la data in cui sono state create le ultime immagini sulla cartella 'Zoom' della root dell'unità da cui è stato lanciato il sistema", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox("Nessuna immagine di volto Verificare la data in cui sono state create le ultime immagini sulla cartella 'Zoom' della root dell'unità da cui è stato lanciato il sistema", MsgBoxStyle.Information)

        End Try
    End Sub


    ''' <summary>
    ''' Copies the top-left square whose side is the image height, pixel by pixel, into a new 24bpp
    ''' bitmap; for a 640x480 frame it copies columns 0 to 479 of every row into a 480x480 output,
    ''' and it returns True once the copy completes.
    ''' </summary>
    Private Function SaveImage(ByVal imgInput As Image, ByRef bmpOutput As Bitmap) As Boolean

        Dim intSquareSize As Integer
        Dim i As Integer = 0
        Dim j As Integer
        Dim pixelColor As Color


        intSquareSize = imgInput.Size.Height
        Dim bmpInput As Bitmap = New Bitmap(imgInput)


        '*** Final file size setting - a square as large as the image height

        bmpOutput = New Bitmap(intSquareSize, intSquareSize, PixelFormat.Format24bppRgb)

        'start writting the image row by row ....
        For i = 0 To intSquareSize - 1

            For j = 0 To intSquareSize - 1

                'setting each pixel of the output image by the corresponding pixel of the original image
                pixelColor = bmpInput.GetPixel(j, i)
                ' GetPixel and SetPixel take x then y, so j is the column and i the row.
                bmpOutput.SetPixel(j, i, pixelColor)

            Next
        Next

        Return True

    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    End Sub

#End Region

End Class

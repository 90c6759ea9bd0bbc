''' <summary>
''' Il registratore MCI di Windows (winmm).
''' </summary>
Public Class Audio

    Public Declare Function mciSendString Lib "winmm.dll" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

End Class

Partial Public Class frmDomande

    ''' <summary>Ascolta il file audio della domanda ("D") o di una risposta ("R1".."R4") mostrata.</summary>
    Private Sub PlayAudioDomanda(tipo As String)
        CaricaProssimoFile(tipo)
    End Sub

End Class

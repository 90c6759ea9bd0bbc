Imports System.Drawing
Imports System.Windows.Forms

<Collection("Servizio")>
Public Class AccettazioneTests

    Private ReadOnly servizio As ServizioFixture

    Public Sub New(servizio As ServizioFixture)
        Me.servizio = servizio
    End Sub


    <Fact>
    Public Sub FotoDellaWebcamMandataEIlCandidatoAccettato()
        ' Removing the token from the accepted set makes the first check return 1, and after the
        ' photo it returns 0.
        ProveValutativeWS.ProveValutativeWS.Accettati.Remove("ESAME-0002")
        Assert.Equal(1, CheckAccettazione("VRDLGU85T10F205N", "Segreta22", "ESAME-0002"))
        Using f As New frmFoto
            f.Show()
            ' The button is pressed only once the substitute webcam has delivered a frame, waiting
            ' up to 10 seconds.
            Assert.True(Attendi(Function() f.VideoSourcePlayer1.GetCurrentVideoFrame() IsNot Nothing, 10))
            f.btnScattaFoto.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Dim nominativo As String = ""
        Assert.Equal(0, frmAccesso.LoginAccettazioneFoto(nominativo))
        Assert.Equal("Luigi Verdi", nominativo)
        ' The file the service stored must equal AccFotoCandidato byte for byte.
        Assert.Equal(AccFotoCandidato, File.ReadAllBytes(Path.Combine(servizio.Cartella, "ricevuti", "accettazione_webcam_ESAME-0002.jpg")))
        Assert.Equal(0, CheckAccettazione("VRDLGU85T10F205N", "Segreta22", "ESAME-0002"))

        ' After a check with a token the service rejects, LoginAccettazioneFoto must return the
        ' service's wrong-token code.
        CheckAccettazione("VRDLGU85T10F205N", "Segreta22", "ESAME-9999")
        Assert.Equal(ProveValutativeWS.ProveValutativeWS.TokenEsameErrato, frmAccesso.LoginAccettazioneFoto(nominativo))
    End Sub

    ''' <summary>La foto del telefono, scritta nei dati del servizio all'ora data.</summary>
    Private Sub FotoTelefono(token As String, ora As Date)
        Dim file As String = Path.Combine(servizio.Cartella, "telefono_" & token & ".jpg")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        ' The write time, not the content, dates the photo; the waiting form compares it with when
        ' it started waiting.
        IO.File.SetLastWriteTime(file, ora)
    End Sub

    <Fact>
    Public Sub FotoDelTelefonoPiuVecchiaDellaRichiestaNonPresa()
        ' A photo five minutes old must stay ignored for 2 seconds; then one dated now is picked
        ' up within 10 seconds.
        FotoTelefono("ESAME-0001", Now.AddMinutes(-5))
        Using f As New frmAttesaAccettazione(Encrypt("RSRLWX43Y41X667P"), Encrypt("Password1"), "ESAME-0001")
            f.Show()
            Assert.False(Attendi(Function() f.picFotoExt.Image IsNot Nothing, 2))
            FotoTelefono("ESAME-0001", Now)
            Assert.True(Attendi(Function() f.picFotoExt.Image IsNot Nothing, 10))
            f.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("Mario Rossi", f.NominativoCandidato)
        End Using
    End Sub

    <Fact>
    Public Sub AccettazioneColTelefonoRifiutataRiprendeAdAttendereLaFoto()
        ' Dated a minute ahead, so it counts as newer than the request however long the form takes
        ' to open.
        FotoTelefono("ESAME-0001", Now.AddMinutes(1))
        Using f As New frmAttesaAccettazione(Encrypt("RSRLWX43Y41X667P"), Encrypt("sbagliata"), "ESAME-0001")
            f.Show()
            Assert.True(Attendi(Function() f.picFotoExt.Image IsNot Nothing, 10))
            f.btnOK.PerformClick()
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            Assert.Null(f.NominativoCandidato)
            ' After the refused confirmation, the waiting timer is running again, so the form
            ' keeps polling for a new photo.
            Assert.True(f.tmrAttesaAccettazioneExternal.Enabled)
        End Using
    End Sub

End Class

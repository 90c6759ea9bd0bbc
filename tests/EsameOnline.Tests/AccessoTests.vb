<Collection("Servizio")>
Public Class AccessoTests

    ''' <summary>
    ''' Builds a login form with only its three fields filled; callers dispose of it with Using.
    ''' </summary>
    Private Shared Function Accesso(username As String, password As String, token As String) As frmAccesso
        Dim f As New frmAccesso
        f.txtUsername.Text = username
        f.txtPassword.Text = password
        f.txtToken.Text = token
        Return f
    End Function

    <Fact>
    Public Sub AccessoConCredenzialiGiusteImpostaTokenECredenzialiCifrate()
        Using f = Accesso("RSRLWX43Y41X667P", "Password1", "ESAME-0001")
            ' An empty string from Accedi is the success case; any other value is the message
            ' shown to the candidate.
            Assert.Equal("", f.Accedi())
        End Using
        Assert.Equal("ESAME-0001", ModMain.TokenEsame)
        Assert.Equal("RSRLWX43Y41X667P", Decrypt(ModMain.encUsername))
        Assert.Equal("Password1", Decrypt(ModMain.encPassword))
    End Sub

    <Fact>
    Public Sub PasswordErrataRifiutataConIlCodiceDelServizio()
        ' The service code is checked directly, so the form's wording is tied to a real rejection;
        ' the wrong-token case is checked only at the service level.
        Assert.Equal(ProveValutativeWS.ProveValutativeWS.CredenzialiErrate, CheckAccettazione("RSRLWX43Y41X667P", "sbagliata", "ESAME-0001"))
        Using f = Accesso("RSRLWX43Y41X667P", "sbagliata", "ESAME-0001")
            Assert.Equal("Nome utente o password errati", f.Accedi())
        End Using
        Assert.Equal(ProveValutativeWS.ProveValutativeWS.TokenEsameErrato, CheckAccettazione("RSRLWX43Y41X667P", "Password1", "ESAME-9999"))
    End Sub

    <Fact>
    Public Sub CodiceFiscaleNonValidoRifiutatoSenzaChiamareIlServizio()
        ' The same code with only its last character changed must fail the local check, and the
        ' form must answer with its own message instead of the service's.
        Assert.True(ControllaCodiceFiscale("RSRLWX43Y41X667P"))
        Assert.False(ControllaCodiceFiscale("RSLUWY31K01E474N"))
        Using f = Accesso("RSLUWY31K01E474N", "Password1", "ESAME-0001")
            Assert.Equal("Il codice fiscale inserito non è valido.", f.Accedi())
        End Using
    End Sub

    <Fact>
    Public Sub CifraturaReversibile()
        Dim cifrato As String = Encrypt("RSRLWX43Y41X667P|Pàssword|ESAME-0001")
        Assert.NotEqual("RSRLWX43Y41X667P|Pàssword|ESAME-0001", cifrato)
        Assert.Equal("RSRLWX43Y41X667P|Pàssword|ESAME-0001", Decrypt(cifrato))
    End Sub

    <Fact>
    Public Sub AccessoSalvatoRipresoInGiornataEScartatoDopoDueOreEMezza()
        ' The saved login file is named after today's date and sits next to the executable.
        Dim file As String = Path.Combine(System.Windows.Forms.Application.StartupPath, Format(Now, "yyyy-MM-dd") & ".am3a")
        Dim u As String = "", p As String = "", t As String = ""
        SalvaDatiAccettazione("VRDLGU85T10F205N", "Segreta22", "ESAME-0002")
        LeggiDatiAccettazione(u, p, t)
        Assert.Equal({"VRDLGU85T10F205N", "Segreta22", "ESAME-0002"}, {u, p, t})
        ' Backdating the file by 151 minutes puts it just past two and a half hours (150 minutes),
        ' so the next read must empty the username and delete the file.
        IO.File.SetLastWriteTime(file, Now.AddMinutes(-151))
        LeggiDatiAccettazione(u, p, t)
        Assert.Equal("", u)
        Assert.False(IO.File.Exists(file))
    End Sub

End Class

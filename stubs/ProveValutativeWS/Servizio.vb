' Sostituto del servizio d'esame ProveValutativeWS: accesso, impostazioni, ora e descrizioni degli errori.
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple, UseSynchronizationContext:=False)>
Partial Public Class ProveValutativeWS
    Implements IProveValutativeWS

    Public Const ErroreGenerico As Integer = -1
    Public Const TokenServizioErrato As Integer = -2
    Public Const CredenzialiErrate As Integer = -3
    Public Const TokenEsameErrato As Integer = -4

    ''' <summary>I token d'esame dei candidati accettati.</summary>
    Public Shared ReadOnly Accettati As New HashSet(Of String)

    Private Shared Function TokenValido(wsToken As String) As Boolean
        Return wsToken = Dati.Impostazione("TOKEN_SERVIZIO")
    End Function

    ''' <summary>0 se token del servizio, token d'esame e credenziali (cifrate) sono del candidato, altrimenti il codice d'errore.</summary>
    Public Shared Function ControllaCandidato(wsToken As String, username As String, password As String, tokenEsame As String, ByRef candidato As String()) As Integer
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        candidato = Dati.Candidato(tokenEsame)
        If candidato Is Nothing Then Return TokenEsameErrato
        If Not String.Equals(Dati.Decifra(username), candidato(0), StringComparison.OrdinalIgnoreCase) OrElse Dati.Decifra(password) <> candidato(1) Then Return CredenzialiErrate
        Return 0
    End Function

    Public Function VerificaCredenziali(wsToken As String, Username As String, Password As String, ClientToken As String, ByRef NominativoCandidato As String) As Integer Implements IProveValutativeWS.VerificaCredenziali
        Dim candidato As String() = Nothing
        Dim esito As Integer = ControllaCandidato(wsToken, Username, Password, ClientToken, candidato)
        If esito <> 0 Then Return esito
        NominativoCandidato = candidato(3)
        ' 0: accettazione già avviata; 1: credenziali valide, accettazione da fare.
        Return If(Accettati.Contains(ClientToken), 0, 1)
    End Function

    Public Function GetDescrizioneErrore(IdErrore As Integer) As String Implements IProveValutativeWS.GetDescrizioneErrore
        Return If(Dati.Righe("errori.txt").Where(Function(r) CInt(r(0)) = IdErrore).Select(Function(r) r(1)).FirstOrDefault(), "Errore " & IdErrore)
    End Function

    Public Function GetValoreImpostazione(request As ServiceReference.GetValoreImpostazioneRequest) As ServiceReference.GetValoreImpostazioneResponse Implements IProveValutativeWS.GetValoreImpostazione
        Dim valore As String = ""
        Return New ServiceReference.GetValoreImpostazioneResponse(GetValoreImpostazioneWS(request.wsToken, request.NomeChiave, valore), valore)
    End Function

    Public Function GetValoreImpostazioneWS(wsToken As String, NomeChiave As String, ByRef ValoreChiave As String) As Integer Implements IProveValutativeWS.GetValoreImpostazioneWS
        If Not TokenValido(wsToken) Then Return TokenServizioErrato
        ValoreChiave = Dati.Impostazione(NomeChiave)
        ' La versione pubblicata del client è l'hash del file che l'impostazione indica.
        If NomeChiave = "HASHDOWNLOADCLIENT" AndAlso ValoreChiave IsNot Nothing Then ValoreChiave = CommonFunction.Hash(File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ValoreChiave)))
        Return If(ValoreChiave Is Nothing, ErroreGenerico, 0)
    End Function

    Public Function GetServerTime(request As ServiceReference.GetServerTimeRequest) As ServiceReference.GetServerTimeResponse Implements IProveValutativeWS.GetServerTime
        Return New ServiceReference.GetServerTimeResponse(Now)
    End Function

End Class

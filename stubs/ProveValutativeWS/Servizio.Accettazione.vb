' Sostituto del servizio d'esame ProveValutativeWS: l'accettazione del candidato con la foto della webcam del PC
' o del telefono. La foto del telefono è il file telefono_<token d'esame>.jpg che un tester scrive nei dati; la sua
' ora è quella del file.
Partial Public Interface IProveValutativeWS

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/LoginAccettazione", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LoginAccettazione(ByVal request As ServiceReference.LoginAccettazioneRequest) As ServiceReference.LoginAccettazioneResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/LoginAccettazioneExternal", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LoginAccettazioneExternal(ByVal request As ServiceReference.LoginAccettazioneExternalRequest) As ServiceReference.LoginAccettazioneExternalResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetTimeFotoAccettazioneCandidatoExternal", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTimeFotoAccettazioneCandidatoExternal(ByVal request As ServiceReference.GetTimeFotoAccettazioneCandidatoExternalRequest) As ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse

End Interface

Partial Public Class ProveValutativeWS

    Public Function LoginAccettazione(r As ServiceReference.LoginAccettazioneRequest) As ServiceReference.LoginAccettazioneResponse Implements IProveValutativeWS.LoginAccettazione
        Dim nominativo As String = Nothing
        Return New ServiceReference.LoginAccettazioneResponse(Accetta(r.wsToken, r.Username, r.Password, r.FotoCandidato, r.ClientToken, "webcam", nominativo), nominativo)
    End Function

    Public Function LoginAccettazioneExternal(r As ServiceReference.LoginAccettazioneExternalRequest) As ServiceReference.LoginAccettazioneExternalResponse Implements IProveValutativeWS.LoginAccettazioneExternal
        Dim nominativo As String = Nothing
        Return New ServiceReference.LoginAccettazioneExternalResponse(Accetta(r.wsToken, r.Username, r.Password, r.FotoCandidato, r.ClientToken, "telefono", nominativo), nominativo)
    End Function

    ''' <summary>Controlla il candidato, salva la foto in ricevuti\ e lo accetta (VerificaCredenziali darà poi 0).</summary>
    Private Shared Function Accetta(wsToken As String, username As String, password As String, foto As Byte(), token As String, origine As String, ByRef nominativo As String) As Integer
        Dim candidato As String() = Nothing
        Dim esito As Integer = ControllaCandidato(wsToken, username, password, token, candidato)
        If esito <> 0 Then Return esito
        If foto Is Nothing OrElse foto.Length = 0 Then Return ErroreGenerico
        Dati.Salva("accettazione_" & origine & "_" & token & ".jpg", foto)
        SyncLock Accettati
            Accettati.Add(token)
        End SyncLock
        nominativo = candidato(3)
        Return 0
    End Function

    ''' <summary>La foto del telefono per il token d'esame con l'ora in cui è stata scritta; nessuna ora se non c'è ancora.</summary>
    Public Function GetTimeFotoAccettazioneCandidatoExternal(r As ServiceReference.GetTimeFotoAccettazioneCandidatoExternalRequest) As ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse Implements IProveValutativeWS.GetTimeFotoAccettazioneCandidatoExternal
        If Not TokenValido(r.wsToken) Then Return New ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse(TokenServizioErrato, Nothing, Nothing)
        If Dati.Candidato(r.token) Is Nothing Then Return New ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse(TokenEsameErrato, Nothing, Nothing)
        Dim file As String = Path.Combine(Dati.Cartella, "telefono_" & r.token & ".jpg")
        If Not IO.File.Exists(file) Then Return New ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse(0, Nothing, Nothing)
        Return New ServiceReference.GetTimeFotoAccettazioneCandidatoExternalResponse(0, IO.File.GetLastWriteTime(file), IO.File.ReadAllBytes(file))
    End Function

End Class

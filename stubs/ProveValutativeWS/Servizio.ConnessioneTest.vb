' Sostituto del servizio d'esame ProveValutativeWS: le operazioni del test di connessione (scaricamento,
' invio, chiamate ripetute, risultati e allegati, salvati in dati\ricevuti\test_<id>*), del test col telefono
' (ciò che il telefono manderebbe è letto da dati\telefono.jpg e dati\telefono.txt "MAC|tempi ms|esito")
' e la verifica di un token d'esame per la diagnostica del battito.
Imports EsameOnline

Partial Public Interface IProveValutativeWS

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TestDownload", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestDownload(ByVal request As ServiceReference.TestDownloadRequest) As ServiceReference.TestDownloadResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TestUpload", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestUpload(ByVal request As ServiceReference.TestUploadRequest) As ServiceReference.TestUploadResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/TestConnection", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestConnection(ByVal UserName As String, ByVal Password As String, ByVal MAC_Address As String) As Boolean

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioRisultatiTestConnessione", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioRisultatiTestConnessione(ByVal Username As String, ByVal Password As String, ByVal DataOraTest As System.DateTime, ByVal MAC_Address As String, ByVal Download_MS As Integer, ByVal Download_Esito As Integer, ByVal Upload_MS As Integer, ByVal Upload_Esito As Integer, ByVal Affidabilità As String, ByVal Affidabilità_Esito As Integer) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioRisultatiTestConnessioneAV", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioRisultatiTestConnessioneAV(ByVal IdTest As Integer, ByVal Foto_MS As String, ByVal Foto_Esito As Integer, ByVal Audio_MS As Integer, ByVal Audio_Esito As Integer) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioAllegatoTestConnessione", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioAllegatoTestConnessione(ByVal request As ServiceReference.InvioAllegatoTestConnessioneRequest) As ServiceReference.InvioAllegatoTestConnessioneResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/InvioRisultatiTestConnessioneExternal", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InvioRisultatiTestConnessioneExternal(ByVal IdTest As Integer, ByRef MAC_Address As String, ByRef FotoExt_MS As String, ByRef FotoExt_Esito As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetStatoTestConnessioneExt", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatoTestConnessioneExt(ByVal request As ServiceReference.GetStatoTestConnessioneExtRequest) As ServiceReference.GetStatoTestConnessioneExtResponse

End Interface

Partial Public Class ProveValutativeWS

    Private Shared ReadOnly BloccoTest As New Object

    ''' <summary>Vero se le credenziali (cifrate) sono di un candidato.</summary>
    Private Shared Function CandidatoValido(username As String, password As String) As Boolean
        Return Dati.Righe("candidati.txt").Any(Function(r) String.Equals(r(0), Dati.Decifra(username), StringComparison.OrdinalIgnoreCase) AndAlso r(1) = Dati.Decifra(password))
    End Function

    ''' <summary>Aggiunge una riga (valori separati da |) al file dei risultati del test.</summary>
    Private Shared Sub Registra(idTest As Integer, ParamArray valori As Object())
        SyncLock BloccoTest
            Dim file As String = Path.Combine(Dati.Cartella, "ricevuti", "test_" & idTest & ".txt")
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            IO.File.AppendAllText(file, String.Join("|", valori) & vbLf)
        End SyncLock
    End Sub

    ''' <summary>Il contenuto da scaricare: TEST_DOWNLOAD_KB (impostazioni) kilobyte casuali.</summary>
    Public Function TestDownload(request As ServiceReference.TestDownloadRequest) As ServiceReference.TestDownloadResponse Implements IProveValutativeWS.TestDownload
        Dim contenuto(If(CandidatoValido(request.UserName, request.Password), CInt(If(Dati.Impostazione("TEST_DOWNLOAD_KB"), "512")) * 1024, 0) - 1) As Byte
        Call New Random().NextBytes(contenuto)
        Return New ServiceReference.TestDownloadResponse(contenuto)
    End Function

    Public Function TestUpload(request As ServiceReference.TestUploadRequest) As ServiceReference.TestUploadResponse Implements IProveValutativeWS.TestUpload
        Return New ServiceReference.TestUploadResponse(CandidatoValido(request.UserName, request.Password) AndAlso request.fileUpload IsNot Nothing AndAlso request.fileUpload.Length > 0)
    End Function

    Public Function TestConnection(UserName As String, Password As String, MAC_Address As String) As Boolean Implements IProveValutativeWS.TestConnection
        Return CandidatoValido(UserName, Password)
    End Function

    ''' <summary>Apre un nuovo test (il numero seguente a quelli già in ricevuti\) e ne restituisce l'id.</summary>
    Public Function InvioRisultatiTestConnessione(Username As String, Password As String, DataOraTest As Date, MAC_Address As String, Download_MS As Integer, Download_Esito As Integer, Upload_MS As Integer, Upload_Esito As Integer, Affidabilità As String, Affidabilità_Esito As Integer) As Integer Implements IProveValutativeWS.InvioRisultatiTestConnessione
        If Not CandidatoValido(Username, Password) Then Return CredenzialiErrate
        SyncLock BloccoTest
            Dim dir As String = Path.Combine(Dati.Cartella, "ricevuti")
            Directory.CreateDirectory(dir)
            Dim idTest As Integer = Directory.GetFiles(dir, "test_*.txt").Length + 1
            Registra(idTest, "Risultati", Dati.Decifra(Username), DataOraTest.ToString("s"), MAC_Address, Download_MS, Download_Esito, Upload_MS, Upload_Esito, Affidabilità, Affidabilità_Esito)
            Return idTest
        End SyncLock
    End Function

    Public Function InvioRisultatiTestConnessioneAV(IdTest As Integer, Foto_MS As String, Foto_Esito As Integer, Audio_MS As Integer, Audio_Esito As Integer) As Integer Implements IProveValutativeWS.InvioRisultatiTestConnessioneAV
        Registra(IdTest, "AV", Foto_MS, Foto_Esito, Audio_MS, Audio_Esito)
        Return 0
    End Function

    ''' <summary>Salva l'allegato (1 foto, 2 audio, 3 log, 4 immagine dell'onda) in ricevuti\test_id_tipo_progressivo.</summary>
    Public Function InvioAllegatoTestConnessione(request As ServiceReference.InvioAllegatoTestConnessioneRequest) As ServiceReference.InvioAllegatoTestConnessioneResponse Implements IProveValutativeWS.InvioAllegatoTestConnessione
        Dim estensione As String = If(request.TipoAllegato >= 1 AndAlso request.TipoAllegato <= 4, {".jpg", ".mp3", ".log", ".png"}(request.TipoAllegato - 1), ".bin")
        Dati.Salva("test_" & request.IdTest & "_" & request.TipoAllegato & "_" & request.ProgressivoTest & estensione, request.fileUpload)
        Return New ServiceReference.InvioAllegatoTestConnessioneResponse(0)
    End Function

    Public Function InvioRisultatiTestConnessioneExternal(IdTest As Integer, ByRef MAC_Address As String, ByRef FotoExt_MS As String, ByRef FotoExt_Esito As String) As Integer Implements IProveValutativeWS.InvioRisultatiTestConnessioneExternal
        Registra(IdTest, "Telefono", MAC_Address, FotoExt_MS, FotoExt_Esito)
        Return 0
    End Function

    ''' <summary>Ciò che il telefono ha mandato: la foto (telefono.jpg) e MAC, tempi ed esito (telefono.txt); "" finché manca.</summary>
    Public Function GetStatoTestConnessioneExt(request As ServiceReference.GetStatoTestConnessioneExtRequest) As ServiceReference.GetStatoTestConnessioneExtResponse Implements IProveValutativeWS.GetStatoTestConnessioneExt
        If Not TokenValido(request.wsToken) Then Return New ServiceReference.GetStatoTestConnessioneExtResponse(TokenServizioErrato, "", "", "", Nothing)
        Dim telefono As String() = If(Dati.Righe("telefono.txt").FirstOrDefault(), {""})
        Dim foto As String = Path.Combine(Dati.Cartella, "telefono.jpg")
        Return New ServiceReference.GetStatoTestConnessioneExtResponse(0, telefono(0), If(telefono.Length > 1, telefono(1), ""), If(telefono.Length > 2, telefono(2), ""), If(IO.File.Exists(foto), IO.File.ReadAllBytes(foto), Nothing))
    End Function

End Class

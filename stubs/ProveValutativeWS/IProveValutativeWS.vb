' Sostituto del servizio d'esame ProveValutativeWS (SOAP, non disponibile qui): il contratto dichiara solo
' le operazioni che il client chiama, con le stesse Action e gli stessi namespace di ServiceReference.
Imports EsameOnline

<ServiceContract(Namespace:="http://www.examservice.example/", Name:="ProveValutativeWSSoap")>
Public Interface IProveValutativeWS

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/VerificaCredenziali", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function VerificaCredenziali(ByVal wsToken As String, ByVal Username As String, ByVal Password As String, ByVal ClientToken As String, ByRef NominativoCandidato As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetDescrizioneErrore", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDescrizioneErrore(ByVal IdErrore As Integer) As String

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetValoreImpostazione", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetValoreImpostazione(ByVal request As ServiceReference.GetValoreImpostazioneRequest) As ServiceReference.GetValoreImpostazioneResponse

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetValoreImpostazioneWS", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetValoreImpostazioneWS(ByVal wsToken As String, ByVal NomeChiave As String, ByRef ValoreChiave As String) As Integer

        <ServiceModel.OperationContractAttribute(Action:="http://www.examservice.example/GetServerTime", ReplyAction:="*"),  _
         ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetServerTime(ByVal request As ServiceReference.GetServerTimeRequest) As ServiceReference.GetServerTimeResponse

End Interface

' Sostituto del servizio d'esame ProveValutativeWS: programma console che ospita il servizio (ServiceHost,
' BasicHttpBinding su 127.0.0.1) sui dati della sua cartella.
Imports System.Configuration
Imports System.ServiceModel.Description

Public Module Programma

    Public Const Percorso As String = "/ProveValutativeWS.asmx"

    Public Sub Main(args As String())
        Dim porta As Integer = CInt(If(ConfigurationManager.AppSettings("Porta"), "8731"))
        Dim cartella As String = If(args.Length > 0, args(0), If(ConfigurationManager.AppSettings("CartellaDati"), "dati"))
        If Not Path.IsPathRooted(cartella) Then cartella = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, cartella)
        Dim host As ServiceHost = Avvia(porta, cartella)
        Console.WriteLine("Servizio in ascolto su http://127.0.0.1:{0}{1}, dati in {2}", porta, Percorso, cartella)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Avvia il servizio sulla porta data, con i dati della cartella data.</summary>
    Public Function Avvia(porta As Integer, cartella As String) As ServiceHost
        Dati.Cartella = cartella
        Dim binding As New BasicHttpBinding() With {.MaxReceivedMessageSize = 50000000, .MaxBufferSize = 50000000}
        binding.ReaderQuotas.MaxArrayLength = 50000000
        binding.ReaderQuotas.MaxStringContentLength = 50000000
        Dim host As New ServiceHost(GetType(ProveValutativeWS), New Uri("http://127.0.0.1:" & porta & Percorso))
        host.AddServiceEndpoint(GetType(IProveValutativeWS), binding, "")
        host.Open()
        Return host
    End Function

End Module

Imports System.ServiceModel

''' <summary>
''' Il servizio sostitutivo avviato una volta per i test che ne hanno bisogno, all'indirizzo delle impostazioni
''' del client, su una copia dei suoi dati.
''' </summary>
Public Class ServizioFixture
    Implements IDisposable

    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "ProveValutativeWS_" & Guid.NewGuid.ToString("N"))
    Private host As ServiceHost

    Public Sub New()
        Directory.CreateDirectory(Cartella)
        For Each f In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dati"))
            File.Copy(f, Path.Combine(Cartella, Path.GetFileName(f)))
        Next
        ' PORTA_TEST sposta il servizio (e l'indirizzo del client) su un'altra porta, per più prove in parallelo.
        Dim porta As String = Environment.GetEnvironmentVariable("PORTA_TEST")
        If porta <> "" Then setConfigAttrib("IndirizzoServizio0", "http://127.0.0.1:" & porta & ProveValutativeWS.Programma.Percorso)
        Acceso(True)
    End Sub

    ''' <summary>Ferma il servizio (False) o lo riavvia sulla stessa porta e sugli stessi dati (True).</summary>
    Public Sub Acceso(valore As Boolean)
        If valore Then host = ProveValutativeWS.Programma.Avvia(New Uri(GetWsAddress(0)).Port, Cartella) Else host.Close()
    End Sub

    ''' <summary>Scrive chiave|valore in impostazioni.txt del servizio, al posto della riga che c'era.</summary>
    Public Sub Imposta(chiave As String, valore As String)
        Dim impostazioni As String = Path.Combine(Cartella, "impostazioni.txt")
        File.WriteAllLines(impostazioni, File.ReadAllLines(impostazioni).Where(Function(r) Not r.StartsWith(chiave & "|")).Concat({chiave & "|" & valore}))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Close()
        Directory.Delete(Cartella, True)
    End Sub
End Class

<CollectionDefinition("Servizio")>
Public Class ServizioCollection
    Implements ICollectionFixture(Of ServizioFixture)
End Class

''' <summary>Fa girare i messaggi delle finestre (e i loro timer) finché la condizione vale, al più per i secondi dati.</summary>
Friend Module Finestre
    Function Attendi(condizione As Func(Of Boolean), Optional secondi As Integer = 20) As Boolean
        Dim fine As Date = Now.AddSeconds(secondi)
        Do Until condizione() OrElse Now > fine
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condizione()
    End Function
End Module

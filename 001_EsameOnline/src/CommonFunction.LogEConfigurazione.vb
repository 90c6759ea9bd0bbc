Imports System.Configuration
Imports System.IO
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Partial Public Class CommonFunction

#Region "LOG E CONFIGURAZIONE"

    Private Shared ReadOnly LogLock As New Object

    ''' <summary>Il file di log del giorno: quello generale, o quello dei tempi delle chiamate al servizio.</summary>
    Private Shared Function FileLog(tempi As Boolean) As String
        Dim dir As String = Path.Combine(Application.StartupPath, "Log")
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, If(tempi, "Tempi_", "EsameOnline_") & Format(Now, "yyyyMMdd") & ".log")
    End Function

    Private Shared Sub ScriviLog(tempi As Boolean, testo As String)
        Try
            SyncLock LogLock
                File.AppendAllText(FileLog(tempi), Format(Now, "yyyy-MM-dd HH:mm:ss.fff") & " " & testo & Environment.NewLine)
            End SyncLock
        Catch
        End Try
    End Sub

    Public Shared Sub LogToFile(testo As String)
        ScriviLog(False, testo)
    End Sub

    Public Shared Sub LogToFile(ex As Exception)
        ScriviLog(False, ex.ToString())
    End Sub

    Public Shared Sub LogToFile_Timing(operazione As String, inizio As Date, fine As Date)
        ScriviLog(True, String.Format("{0} inizio {1:HH:mm:ss.fff} fine {2:HH:mm:ss.fff} durata {3} ms", operazione, inizio, fine, CLng((fine - inizio).TotalMilliseconds)))
    End Sub

    ''' <summary>Il contenuto del log del giorno (False: generale, True: tempi), Nothing se manca.</summary>
    Public Shared Function GetLogFile(tempi As Boolean) As Byte()
        Try
            SyncLock LogLock
                Return File.ReadAllBytes(FileLog(tempi))
            End SyncLock
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>Un valore delle impostazioni (appSettings) del programma, o il predefinito se manca.</summary>
    Public Shared Function getConfigAttrib(chiave As String, predefinito As String) As String
        Return If(ConfigurationManager.AppSettings(chiave), predefinito)
    End Function

    Public Shared Sub setConfigAttrib(chiave As String, valore As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        Dim voce As KeyValueConfigurationElement = config.AppSettings.Settings(chiave)
        If voce Is Nothing Then config.AppSettings.Settings.Add(chiave, valore) Else voce.Value = valore
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
        ' Sotto Mono RefreshSection non fa nulla: si scarta la configurazione che tiene in memoria, così la prossima lettura vede il file.
        Dim sistema As Object = GetType(ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.GetValue(Nothing)
        sistema?.GetType().GetField("cfg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.SetValue(sistema, Nothing)
    End Sub

#End Region

#Region "SERVIZIO"

    Public Shared Function GetWsAddress(indice As Integer) As String
        Return getConfigAttrib("IndirizzoServizio" & indice, "")
    End Function

    Public Shared Function GetWsToken() As String
        Return getConfigAttrib("TokenServizio", "")
    End Function

    ''' <summary>La descrizione che il servizio dà di un codice d'errore.</summary>
    Public Shared Function GetDescrizioneErrore(codice As Integer) As String
        Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
        Try
            Return ws.GetDescrizioneErrore(codice)
        Catch ex As Exception
            LogToFile(ex)
            Return "Servizio non raggiungibile (errore " & codice & ")"
        Finally
            ChiudiClient(ws)
        End Try
    End Function

    ''' <summary>Rilascia un client del servizio a fine uso: chiuso, o interrotto se il suo canale è in errore.</summary>
    Public Shared Sub ChiudiClient(ws As ServiceModel.ICommunicationObject)
        If ws.State = ServiceModel.CommunicationState.Faulted Then ws.Abort() Else ws.Close()
    End Sub

    Public Shared Function CertificateHandler(sender As Object, certificato As X509Certificate, catena As X509Chain, errori As SslPolicyErrors) As Boolean
        If errori <> SslPolicyErrors.None Then LogToFile("Certificato del servizio: " & errori.ToString())
        Return True
    End Function

    Public Shared Function Encrypt(testo As String) As String
        SyncLock GetType(Crypto)
            Crypto.EncryptString(testo)
            Return Crypto.Content
        End SyncLock
    End Function

    Public Shared Function Decrypt(testo As String) As String
        SyncLock GetType(Crypto)
            Crypto.Content = testo
            Crypto.DecryptString()
            Return Crypto.Content
        End SyncLock
    End Function

#End Region

#Region "AUDIO"

    ''' <summary>L'alias del dispositivo MCI con cui si registra il microfono.</summary>
    Private Const AUDIO_ALIAS As String = "registrazione"

#End Region

#Region "TEST DI CONNESSIONE"

    ''' <summary>I testi dei messaggi del test di connessione.</summary>
    Public Class Messaggio
        Public Const Tag2 As String = "Microfono non rilevato: collegarlo e selezionarlo nella configurazione dei dispositivi, poi ripetere il test."
        Public Const Tag5 As String = "Test di connessione"
        Public Const Tag6 As String = " - "
        Public Const Tag10 As String = "Codice fiscale"
        Public Const Tag34 As String = "Attenzione"
        Public Const Tag109 As String = "Inserire il nome utente (codice fiscale)."
        Public Const Tag110 As String = "Test in esecuzione, vuoi annullare ?"
        Public Const Tag111 As String = "Test di connessione non superato o annullato"
        Public Const Tag112 As String = "Avvia il test"
        Public Const Tag113 As String = "Annulla"
        Public Const Tag131 As String = "Il codice fiscale inserito non è valido."
    End Class

    Public Const EsitoTestOk As String = "OTTIMO"
    Public Const EsitoTestMid As String = "SUFFICIENTE"
    Public Const EsitoTestFail As String = "INSUFFICIENTE"
    Public Const TestSuccess As String = "Test superato"
    Public Const TestNotUsed As String = "Non eseguito"
    Public Const LabelVelRes As String = "{0} KB/s"
    Public Const NumberFormatVel As String = "0.00"

    ''' <summary>L'hash (MD5, esadecimale) di un contenuto, come quello del client pubblicato dal servizio.</summary>
    Public Shared Function Hash(dati As Byte()) As String
        Return Crypto.ComputeHash(dati, Crypto.HashMethod.MD5)
    End Function

    ''' <summary>L'indirizzo della guida in linea ai test (impostazione "IndirizzoIstruzioni").</summary>
    Public Shared Function getIstruzioniAddress() As String
        Return getConfigAttrib("IndirizzoIstruzioni", "")
    End Function

    ''' <summary>Vero se il servizio riconosce il token d'esame (ne dà il numero di questionario).</summary>
    Public Shared Function VerificaTokenEsame(token As String) As Boolean
        Dim ws As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", GetWsAddress(0))
        Try
            Return ws.GetNumeroQuestionario(GetWsToken(), token, 0) >= 0
        Catch ex As Exception
            LogToFile(ex)
            Return False
        Finally
            ChiudiClient(ws)
        End Try
    End Function

#End Region

#Region "DISPOSITIVI"

    ''' <summary>La cartella delle registrazioni audio (impostazione "CartellaAudio", relativa alla cartella del programma), creata se manca.</summary>
    Private Shared Function CartellaAudio() As String
        Return Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, getConfigAttrib("CartellaAudio", "AudioApp"))).FullName
    End Function

#End Region

#Region "ATTESA AVVIO PROVA"

    ''' <summary>Manda al servizio il log del client (SendLogClient), a nome del token d'esame.</summary>
    Public Shared Sub SendLogFileToServer(token As String)
        SendLogClient(token)
    End Sub

#End Region

End Class

Namespace ServiceReference

    ''' <summary>
    ''' Codici di ritorno del servizio: 0 è l'esito positivo, i negativi sono errori descritti da GetDescrizioneErrore.
    ''' </summary>
    Public Enum ResponseCode
        ok = 0
    End Enum

    ''' <summary>
    ''' Stato di una sessione d'esame, come lo scambia il servizio (SetValoreImpostazione).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ixnotro.it/")>
    Public Enum enStatoSessioni
        Aperta
        Chiusa
    End Enum

End Namespace

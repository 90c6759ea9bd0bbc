Namespace My.Resources

    Partial Friend Module Resources

        ''' <summary>Il file, accanto al programma, del contenuto scaricato (e poi rinviato) nel test di connessione.</summary>
        Friend ReadOnly Property FileTestDownload() As String
            Get
                Return ResourceManager.GetString("FileTestDownload", resourceCulture)
            End Get
        End Property

    End Module

End Namespace

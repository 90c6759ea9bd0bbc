Namespace My.Resources

    Partial Friend Module Resources

        ''' <summary>Il file, accanto al programma, del contenuto scaricato (e poi rinviato) nel test di connessione.</summary>
        Friend ReadOnly Property lbl_sdl_mb() As String
            Get
                Return ResourceManager.GetString("lbl_sdl_mb", resourceCulture)
            End Get
        End Property

    End Module

End Namespace

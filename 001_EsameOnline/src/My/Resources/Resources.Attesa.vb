Namespace My.Resources

    Partial Friend Module Resources

        ''' <summary>Il tono di occupato che suona mentre la commissione chiede assistenza.</summary>
        Friend ReadOnly Property BusyTone() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("BusyTone", resourceCulture)
            End Get
        End Property

    End Module

End Namespace

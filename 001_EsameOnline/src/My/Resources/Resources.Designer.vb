Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EsameOnline.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property button_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property btn_click() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("btn_click", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Card", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CB_error_18_128px() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CB-error-18-128px", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CROSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CROSS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OCR_DOC_ISTRUZIONI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OCR_DOC_ISTRUZIONI", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OCR_DOC_ISTRUZIONI1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OCR_DOC_ISTRUZIONI1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property passport_direction() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("passport direction", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pass_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pass_back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pass_Side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pass_Side", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pausa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pausa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Play", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property permission_denied() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("permission_denied", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Show_password() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Show_password", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property spinner() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("spinner", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property Beep() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Beep", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ProveValutativeWSSoap.
        '''</summary>
        Friend ReadOnly Property WS_EndpointConfigurationName() As String
            Get
                Return ResourceManager.GetString("WS_EndpointConfigurationName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to AUDIO_VELOCITA_MINIMA.
        '''</summary>
        Friend ReadOnly Property WS_ImpostazioneVelocitaMinimaAudio() As String
            Get
                Return ResourceManager.GetString("WS_ImpostazioneVelocitaMinimaAudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to AUDIO_VELOCITA_ULTIMI_N_SECONDI.
        '''</summary>
        Friend ReadOnly Property WS_ImpostazioneVelocitaUltimiNSecondi() As String
            Get
                Return ResourceManager.GetString("WS_ImpostazioneVelocitaUltimiNSecondi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to AUDIO_SOGLIA_SILENZIO.
        '''</summary>
        Friend ReadOnly Property EsameOnline_CommonFunction_ImpostazioneSoglia() As String
            Get
                Return ResourceManager.GetString("EsameOnline_CommonFunction_ImpostazioneSoglia", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to AUDIO_PARTE_IN_ECCESSO.
        '''</summary>
        Friend ReadOnly Property EsameOnline_CommonFunction_ImpostazioneParteAudioInEccesso() As String
            Get
                Return ResourceManager.GetString("EsameOnline_CommonFunction_ImpostazioneParteAudioInEccesso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to AUDIO_RIDUZIONE_RUMORE.
        '''</summary>
        Friend ReadOnly Property EsameOnline_CommonFunction_ImpostazioneMinSilenzioPercent() As String
            Get
                Return ResourceManager.GetString("EsameOnline_CommonFunction_ImpostazioneMinSilenzioPercent", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to AUDIO_RIPETIZIONI_SOGLIA.
        '''</summary>
        Friend ReadOnly Property EsameOnline_CommonFunction_ImpostazioneRipetizioneSogliaXSecondi() As String
            Get
                Return ResourceManager.GetString("EsameOnline_CommonFunction_ImpostazioneRipetizioneSogliaXSecondi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to 0.00.
        '''</summary>
        Friend ReadOnly Property FormatoNumerico() As String
            Get
                Return ResourceManager.GetString("FormatoNumerico", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Strumenti.
        '''</summary>
        Friend ReadOnly Property Strumenti() As String
            Get
                Return ResourceManager.GetString("Strumenti", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to sox.
        '''</summary>
        Friend ReadOnly Property sox_exe() As String
            Get
                Return ResourceManager.GetString("sox_exe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to _tmp.wav.
        '''</summary>
        Friend ReadOnly Property ResourcesAudioSox_Estensionetmpwav() As String
            Get
                Return ResourceManager.GetString("ResourcesAudioSox_Estensionetmpwav", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to _tmp1.wav.
        '''</summary>
        Friend ReadOnly Property ResourcesAudioSox_Estensionetmp1wav() As String
            Get
                Return ResourceManager.GetString("ResourcesAudioSox_Estensionetmp1wav", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to *.mp3.
        '''</summary>
        Friend ReadOnly Property CancellaTemporaneoMP3() As String
            Get
                Return ResourceManager.GetString("CancellaTemporaneoMP3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to *_tmp.wav.
        '''</summary>
        Friend ReadOnly Property CancellaTemporaneoWAV() As String
            Get
                Return ResourceManager.GetString("CancellaTemporaneoWAV", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to *_tmp1.wav.
        '''</summary>
        Friend ReadOnly Property CancellaTemporaneoWAV1() As String
            Get
                Return ResourceManager.GetString("CancellaTemporaneoWAV1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valore mediano dei primi secondi: .
        '''</summary>
        Friend ReadOnly Property MEssaggi_SonoPassatiXSecondi() As String
            Get
                Return ResourceManager.GetString("MEssaggi_SonoPassatiXSecondi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valore ripetuto troppe volte: .
        '''</summary>
        Friend ReadOnly Property Messaggio_AudioTroppoLungoDaEdito() As String
            Get
                Return ResourceManager.GetString("Messaggio_AudioTroppoLungoDaEdito", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Esito della verifica dell&#x27;audio: .
        '''</summary>
        Friend ReadOnly Property Messaggio_EsitoVerificaWave() As String
            Get
                Return ResourceManager.GetString("Messaggio_EsitoVerificaWave", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to audio insufficiente per il calcolo.
        '''</summary>
        Friend ReadOnly Property EsameOnline_Messaggio_AudioInsufficientePerCalcolo() As String
            Get
                Return ResourceManager.GetString("EsameOnline_Messaggio_AudioInsufficientePerCalcolo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to audio non valutabile.
        '''</summary>
        Friend ReadOnly Property EsameOnline_MEssaggio_VerificaWave_AudioStressantePerValutazione() As String
            Get
                Return ResourceManager.GetString("EsameOnline_MEssaggio_VerificaWave_AudioStressantePerValutazione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estrazione del silenzio non riuscita: .
        '''</summary>
        Friend ReadOnly Property EsameOnline_AudioDaRINeduttore_AudioChoppingNonRiuscito() As String
            Get
                Return ResourceManager.GetString("EsameOnline_AudioDaRINeduttore_AudioChoppingNonRiuscito", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Taglio dell&#x27;audio non riuscito: .
        '''</summary>
        Friend ReadOnly Property EsameOnline_AudioDaRINeduttore_AudioTrimNonRiuscito() As String
            Get
                Return ResourceManager.GetString("EsameOnline_AudioDaRINeduttore_AudioTrimNonRiuscito", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estrazione del silenzio non necessaria: .
        '''</summary>
        Friend ReadOnly Property EsameOnline_AudioDaRINeduttore_AudioChoppingNonNecessario() As String
            Get
                Return ResourceManager.GetString("EsameOnline_AudioDaRINeduttore_AudioChoppingNonNecessario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Impossibile reperire un tratto di silenzio: .
        '''</summary>
        Friend ReadOnly Property EsameOnline_AudioDaReduttore_ImpossibileReperireAudioDiSilenzio() As String
            Get
                Return ResourceManager.GetString("EsameOnline_AudioDaReduttore_ImpossibileReperireAudioDiSilenzio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Errore nella riduzione del rumore.
        '''</summary>
        Friend ReadOnly Property ResourcesAudioSox_AlcunErrorenellaPrimaConversione() As String
            Get
                Return ResourceManager.GetString("ResourcesAudioSox_AlcunErrorenellaPrimaConversione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SoX: file prodotto non valido, argomenti: .
        '''</summary>
        Friend ReadOnly Property Messaggio_SoxExecuteCommandLine_FileOutputNonValido() As String
            Get
                Return ResourceManager.GetString("Messaggio_SoxExecuteCommandLine_FileOutputNonValido", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to SoX: errore in esecuzione, argomenti: .
        '''</summary>
        Friend ReadOnly Property Messaggio_SoxExecuteCommandLine_ErroreInEsecuzione() As String
            Get
                Return ResourceManager.GetString("Messaggio_SoxExecuteCommandLine_ErroreInEsecuzione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to OK.
        '''</summary>
        Friend ReadOnly Property _OK() As String
            Get
                Return ResourceManager.GetString("_OK", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to NO.
        '''</summary>
        Friend ReadOnly Property _NO() As String
            Get
                Return ResourceManager.GetString("_NO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to EsameOnline Mobile.
        '''</summary>
        Friend ReadOnly Property Title_App() As String
            Get
                Return ResourceManager.GetString("Title_App", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Prova d&#x27;esame online - versione .
        '''</summary>
        Friend ReadOnly Property Label_LabelWelcome() As String
            Get
                Return ResourceManager.GetString("Label_LabelWelcome", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Esame Online.
        '''</summary>
        Friend ReadOnly Property Logo_TesoLogoNew() As String
            Get
                Return ResourceManager.GetString("Logo_TesoLogoNew", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

' Sostituto del servizio d'esame ProveValutativeWS: i dati su file di testo della sua cartella, riletti a ogni
' chiamata, così che un tester possa cambiarli (o scrivere ciò che manderebbero commissione e telefono) a servizio avviato.
Public Class Dati

    Public Shared Cartella As String

    ''' <summary>Le righe non vuote e non di commento (#) di un file dei dati, divise su |.</summary>
    Public Shared Function Righe(nomeFile As String) As List(Of String())
        Dim elenco As New List(Of String())
        Dim file As String = Path.Combine(Cartella, nomeFile)
        If Not IO.File.Exists(file) Then Return elenco
        For Each riga In IO.File.ReadAllLines(file)
            If riga.Trim.Length > 0 AndAlso Not riga.StartsWith("#") Then elenco.Add(riga.Split("|"c))
        Next
        Return elenco
    End Function

    ''' <summary>Il valore di una chiave di impostazioni.txt (chiave|valore), Nothing se manca.</summary>
    Public Shared Function Impostazione(chiave As String) As String
        Return Righe("impostazioni.txt").Where(Function(r) r(0) = chiave).Select(Function(r) r(1)).FirstOrDefault()
    End Function

    ''' <summary>Il candidato (codice fiscale|password|token d'esame|nominativo) del token d'esame dato.</summary>
    Public Shared Function Candidato(tokenEsame As String) As String()
        Return Righe("candidati.txt").FirstOrDefault(Function(r) r(2) = tokenEsame)
    End Function

    Public Shared Function Decifra(testo As String) As String
        Try
            Return CommonFunction.Decrypt(testo)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>Salva quanto ricevuto dal client in ricevuti\ e ne restituisce il percorso.</summary>
    Public Shared Function Salva(nome As String, contenuto As Byte()) As String
        Dim dir As String = Path.Combine(Cartella, "ricevuti")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, nome)
        IO.File.WriteAllBytes(file, If(contenuto, New Byte() {}))
        Return file
    End Function

End Class

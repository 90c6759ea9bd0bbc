Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Cifratura simmetrica (AES) delle stringhe di configurazione e delle credenziali, e hash dei file.
''' Content contiene il testo in chiaro prima di EncryptString e il testo cifrato (Base64) dopo;
''' DecryptString fa il contrario. La stessa classe serve l'updater e il client.
''' </summary>
Public Class Crypto
    Public Enum HashMethod
        MD5
    End Enum

    Public Shared Property Content As String = ""

    Private Const Passphrase As String = "EsameOnline-Updater"
    Private Shared ReadOnly Salt As Byte() = Encoding.ASCII.GetBytes("ProveValutative")

    Private Shared Function CreaAes() As Aes
        Dim aesAlg As Aes = Aes.Create()
        Using kdf As New Rfc2898DeriveBytes(Passphrase, Salt, 1000)
            aesAlg.Key = kdf.GetBytes(32)
            aesAlg.IV = kdf.GetBytes(16)
        End Using
        Return aesAlg
    End Function

    Public Shared Sub EncryptString(testo As String)
        Using aesAlg As Aes = CreaAes(), enc As ICryptoTransform = aesAlg.CreateEncryptor()
            Dim dati As Byte() = Encoding.UTF8.GetBytes(testo)
            ' Senza il riempimento "=": updater.ini legge il valore fino al primo "=" (username=..., password=...).
            Content = Convert.ToBase64String(enc.TransformFinalBlock(dati, 0, dati.Length)).TrimEnd("="c)
        End Using
    End Sub

    Public Shared Sub DecryptString()
        Using aesAlg As Aes = CreaAes(), dec As ICryptoTransform = aesAlg.CreateDecryptor()
            Dim dati As Byte() = Convert.FromBase64String(Content.PadRight(((Content.Length + 3) \ 4) * 4, "="c))
            Content = Encoding.UTF8.GetString(dec.TransformFinalBlock(dati, 0, dati.Length))
        End Using
    End Sub

    Public Shared Function ComputeHash(dati As Byte(), metodo As HashMethod) As String
        Using alg As HashAlgorithm = MD5.Create()
            Return BitConverter.ToString(alg.ComputeHash(dati)).Replace("-", "").ToLowerInvariant()
        End Using
    End Function
End Class

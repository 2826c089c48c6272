Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Cifratura dei segreti che il programma tiene nel database, come la chiave API di FatturaPro in
''' TAB_PARAMETRI.API_KEY_FATTPRO. AES-256 in CBC con chiave derivata (PBKDF2) da una frase
''' interna del programma; il testo cifrato è in Base64 con il vettore IV in testa, così due
''' cifrature dello stesso testo danno risultati diversi ma si decifrano entrambe.
''' </summary>
Public NotInheritable Class CryptoManager

    Private Const FraseChiave As String = "ObveVik.CryptoManager.ChiaveDati"
    Private Shared ReadOnly SaleChiave As Byte() = Encoding.UTF8.GetBytes("ObveVik-TAB_PARAMETRI")
    Private Const IterazioniChiave As Integer = 10000

    Private Sub New()
    End Sub

    Private Shared Function CreaAlgoritmo() As Aes
        Dim algoritmo As Aes = Aes.Create()
        algoritmo.KeySize = 256
        algoritmo.Mode = CipherMode.CBC
        algoritmo.Padding = PaddingMode.PKCS7
        Using derivazione As New Rfc2898DeriveBytes(FraseChiave, SaleChiave, IterazioniChiave)
            algoritmo.Key = derivazione.GetBytes(32)
        End Using
        Return algoritmo
    End Function

    ''' <summary>
    ''' Cifra il testo; Nothing o vuoto restituisce una stringa vuota.
    ''' </summary>
    Public Shared Function Encrypt(ByVal testoChiaro As String) As String
        If String.IsNullOrEmpty(testoChiaro) Then Return String.Empty
        Using algoritmo As Aes = CreaAlgoritmo()
            algoritmo.GenerateIV()
            Using flusso As New MemoryStream()
                flusso.Write(algoritmo.IV, 0, algoritmo.IV.Length)
                Using cifratore As New CryptoStream(flusso, algoritmo.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim dati As Byte() = Encoding.UTF8.GetBytes(testoChiaro)
                    cifratore.Write(dati, 0, dati.Length)
                    cifratore.FlushFinalBlock()
                End Using
                Return Convert.ToBase64String(flusso.ToArray())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Decifra un testo prodotto da Encrypt; Nothing o vuoto restituisce una stringa vuota. Un
    ''' testo non valido (non Base64 o cifrato con un'altra chiave) solleva
    ''' CryptographicException o FormatException, che il chiamante gestisce.
    ''' </summary>
    Public Shared Function Decrypt(ByVal testoCifrato As String) As String
        If String.IsNullOrEmpty(testoCifrato) Then Return String.Empty
        Dim dati As Byte() = Convert.FromBase64String(Trim(testoCifrato))
        Using algoritmo As Aes = CreaAlgoritmo()
            Dim lunghezzaIV As Integer = algoritmo.BlockSize \ 8
            If dati.Length <= lunghezzaIV Then Throw New CryptographicException("Testo cifrato troppo corto.")
            Dim iv(lunghezzaIV - 1) As Byte
            Array.Copy(dati, iv, lunghezzaIV)
            algoritmo.IV = iv
            Using flusso As New MemoryStream(dati, lunghezzaIV, dati.Length - lunghezzaIV)
                Using decifratore As New CryptoStream(flusso, algoritmo.CreateDecryptor(), CryptoStreamMode.Read)
                    Using lettore As New StreamReader(decifratore, Encoding.UTF8)
                        Return lettore.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
    End Function

End Class

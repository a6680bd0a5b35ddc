' Stand-in for the maker's CalreVo.Kernel library: symmetric encryption of text with the framework's AES,
' authenticated by an HMAC so that a text the key does not open is refused. Its output is Base64 text.
Imports System.Security.Cryptography
Imports System.Text

Public Enum eDomaineCrypto
    CRYPTO_VOLUME
End Enum

Public Class ClaCryptographie
    Private Const TAILLE_IV As Integer = 16
    Private Const TAILLE_MAC As Integer = 32
    Private ReadOnly _CleAes() As Byte
    Private ReadOnly _CleMac() As Byte
    Private _ChaineEncryptee As String = ""
    Private _ChaineDecryptee As String = ""

    Public Sub New(ByVal p_Domaine As eDomaineCrypto, ByVal p_Cle As String)
        Using l_Sha As SHA512 = SHA512.Create()
            Dim l_Cles() As Byte = l_Sha.ComputeHash(Encoding.UTF8.GetBytes(p_Domaine.ToString() & ":" & p_Cle))
            _CleAes = l_Cles.Take(32).ToArray()
            _CleMac = l_Cles.Skip(32).ToArray()
        End Using
    End Sub

    Public ReadOnly Property ChaineEncryptee As String
        Get
            Return _ChaineEncryptee
        End Get
    End Property

    Public ReadOnly Property ChaineDecryptee As String
        Get
            Return _ChaineDecryptee
        End Get
    End Property

    Public Function EncrypteChaine(ByVal p_Chaine As String) As Boolean
        Try
            Using l_Aes As Aes = Aes.Create(), l_Mac As New HMACSHA256(_CleMac)
                l_Aes.Key = _CleAes
                l_Aes.GenerateIV()
                Dim l_Clair() As Byte = Encoding.UTF8.GetBytes(p_Chaine)
                Dim l_Chiffre() As Byte = l_Aes.IV.Concat(l_Aes.CreateEncryptor().TransformFinalBlock(l_Clair, 0, l_Clair.Length)).ToArray()
                _ChaineEncryptee = Convert.ToBase64String(l_Chiffre.Concat(l_Mac.ComputeHash(l_Chiffre)).ToArray())
            End Using
            Return True
        Catch
            _ChaineEncryptee = ""
            Return False
        End Try
    End Function

    ''' <summary>False, with an empty result, for a text that this key did not encrypt.</summary>
    Public Function DecrypteChaine(ByVal p_Chaine As String) As Boolean
        _ChaineDecryptee = ""
        Try
            Dim l_Octets() As Byte = Convert.FromBase64String(p_Chaine)
            If l_Octets.Length < TAILLE_IV + TAILLE_MAC Then Return False
            Dim l_Chiffre() As Byte = l_Octets.Take(l_Octets.Length - TAILLE_MAC).ToArray()
            Using l_Aes As Aes = Aes.Create(), l_Mac As New HMACSHA256(_CleMac)
                If Not l_Mac.ComputeHash(l_Chiffre).SequenceEqual(l_Octets.Skip(l_Chiffre.Length)) Then Return False
                l_Aes.Key = _CleAes
                l_Aes.IV = l_Chiffre.Take(TAILLE_IV).ToArray()
                _ChaineDecryptee = Encoding.UTF8.GetString(l_Aes.CreateDecryptor().TransformFinalBlock(l_Chiffre, TAILLE_IV, l_Chiffre.Length - TAILLE_IV))
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function
End Class

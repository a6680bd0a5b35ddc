' Stand-in for the Volume Artios Server service's program, which is not in this repository: one TCP session, on
' its own thread, answering one request per line as claProtocoleClientArtios expects. A workstation's 001 makes
' the session its connection, which holds a licence until the session closes.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports CalreVo.Kernel

''' <summary>A workstation connected under a licence.</summary>
Public Class claConnexion
    Public Poste As String
    Public Utilisateur As String
    Public VL1 As Integer
    Public VL2 As Integer
    Public Date_Connexion As Date
    Public Dernier_Contact As Date

    Public ReadOnly Property Libelle As String
        Get
            Return Poste & " (" & Utilisateur & ")"
        End Get
    End Property
End Class

Public Class claSessionClient

    Private Const ERREUR_DEMANDE As String = "ERROR_703:Demande inconnue"
    Private Const ERREUR_LICENCES As String = "ERROR_604:Toutes les licences sont déjà utilisées"

    Private _oClient As TcpClient
    Private _Id_GUID As String = ""
    Private _oConnexion As claConnexion

    Public Sub New(ByVal p_Client As TcpClient)
        _oClient = p_Client
    End Sub

    Public Sub Executer()
        Dim l_Lecteur As New StreamReader(_oClient.GetStream(), New UTF8Encoding(False))
        Dim l_Ecrivain As New StreamWriter(_oClient.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
        Dim l_Demande As String

        Try
            l_Demande = l_Lecteur.ReadLine()
            Do While l_Demande IsNot Nothing
                If Mode_Trace Then
                    Ecrire_Journal("< " & l_Demande)
                End If
                l_Ecrivain.WriteLine(f_Repondre(l_Demande))
                l_Demande = l_Lecteur.ReadLine()
            Loop
        Catch
            ' The client went away, or sent a request that could not be read.
        End Try

        _oClient.Close()
        If _oConnexion IsNot Nothing Then
            Liberer_Licence(_oConnexion)
        End If
    End Sub

    ''' <summary>
    ''' "03", four characters, "03", the code, then the caller's text. When the third character is not "0", the
    ''' part after the sixth is encrypted, and so is the reply after its second.
    ''' </summary>
    Private Function f_Repondre(ByVal p_Demande As String) As String
        Dim l_Clair As String = p_Demande
        Dim l_Crypte As Boolean = p_Demande.Length > 6 AndAlso p_Demande(2) <> "0"c
        Dim l_oCrypto As ClaCryptographie
        Dim l_Reponse As String

        If l_Crypte Then
            l_oCrypto = New ClaCryptographie(eDomaineCrypto.CRYPTO_VOLUME, p_Demande.Substring(2, 4) & "EGKJ")
            If Not l_oCrypto.DecrypteChaine(p_Demande.Substring(6)) Then
                Return ERREUR_DEMANDE
            End If
            l_Clair = p_Demande.Substring(0, 6) & l_oCrypto.ChaineDecryptee
        End If
        If l_Clair.Length < 11 Then
            Return ERREUR_DEMANDE
        End If

        If _oConnexion IsNot Nothing Then
            _oConnexion.Dernier_Contact = Now
        End If

        Select Case l_Clair.Substring(6, 5)
            Case "03000", "03002", "03020"
                l_Reponse = ""
            Case "03001"
                If Not f_Connecter(l_Clair) Then
                    Return ERREUR_LICENCES
                End If
                l_Reponse = ""
            Case "03004"
                l_Reponse = Lire_Infos()
            Case "03005"
                l_Reponse = Lire_Messages()
            Case "03006"
                l_Reponse = Lire_Connexion(CInt(Val(l_Clair.Substring(11))))
            Case "03007"
                Basculer_Mode_Trace(l_Clair.Substring(11) = "1")
                l_Reponse = ""
            Case Else
                Return ERREUR_DEMANDE
        End Select

        l_Reponse = l_Clair.Substring(0, 11) & "OK" & l_Reponse
        If l_Crypte Then
            l_oCrypto = New ClaCryptographie(eDomaineCrypto.CRYPTO_VOLUME, p_Demande.Substring(2, 4) & _Id_GUID.Substring(0, 4))
            l_oCrypto.EncrypteChaine(l_Reponse.Substring(2))
            l_Reponse = l_Reponse.Substring(0, 2) & l_oCrypto.ChaineEncryptee
        End If
        Return l_Reponse
    End Function

    ''' <summary>
    ''' 001: the GUID (36), the version (2 major, 2 minor, 3 revision), then the workstation and the user, each
    ''' after its length on 2 digits. False when no licence is free.
    ''' </summary>
    Private Function f_Connecter(ByVal p_Clair As String) As Boolean
        Dim l_oConnexion As New claConnexion
        Dim l_Pos As Integer = 56
        Dim l_Longueur As Integer

        _Id_GUID = p_Clair.Substring(11, 36)
        ' A session already connected keeps its licence.
        If _oConnexion IsNot Nothing Then
            Return True
        End If

        With l_oConnexion
            .VL1 = CInt(p_Clair.Substring(47, 2))
            .VL2 = CInt(p_Clair.Substring(49, 2))
            l_Longueur = CInt(p_Clair.Substring(54, 2))
            .Poste = p_Clair.Substring(l_Pos, l_Longueur)
            l_Pos = l_Pos + l_Longueur
            .Utilisateur = p_Clair.Substring(l_Pos + 2, CInt(p_Clair.Substring(l_Pos, 2)))
            .Date_Connexion = Now
            .Dernier_Contact = Now
        End With

        If Not Prendre_Licence(l_oConnexion) Then
            Return False
        End If
        _oConnexion = l_oConnexion
        Return True
    End Function

End Class

Imports CalreVo.Kernel
''' <summary>
''' Builds request strings for the Volume Artios server and checks the replies. For each exchange,
''' Format_Demande_Client must run before Gestion_Reponse_Serveur, because the reply check uses the
''' clear request and the encryption flag that formatting leaves in the fields.
''' </summary>
Public Class claProtocoleClientArtios
    Private _Id_GUID As String = ""
    Private _VL1 As Int16 = 0
    Private _VL2 As Int16 = 0
    Private _VL3 As Int16 = 0
    Private _Id_Poste As String = ""
    Private _Id_User As String = ""
    ''' <summary>
    ''' Becomes True only when a "001" connection request is formatted; it decides both whether the
    ''' request is encrypted and whether the reply is decrypted.
    ''' </summary>
    Private _Cryptage As Boolean = False

    Private _Code_Protocole As String = ""
    Private _Code_Logiciel As String = ""
    Private _Code_Demande As String = ""
    ''' <summary>
    ''' The request before encryption; the reply must echo its first 11 characters.
    ''' </summary>
    Private _Demande_Client_Clair As String = ""
    ''' <summary>
    ''' Prefix put at the front of locally detected errors and looked for in server replies;
    ''' skipping its 6 characters reaches the error code.
    ''' </summary>
    Private _Erreur As String = "ERROR_"
    Private _Codepage_Protocole As String = String.Empty

    Public Const VERSION_VAS_UTF8 As String = "2.0.5"
    Private _oLocal As ClaLocalisation
    Private _IdRes As Integer
    ''' <summary>
    ''' The localisation object and the resource id go into every GetText call that builds an error
    ''' message.
    ''' </summary>
    Sub New(ByVal p_Local As ClaLocalisation, ByVal p_IdRes As Integer)
        MyBase.New()
        _oLocal = p_Local
        _IdRes = p_IdRes
    End Sub

    Public Property Id_GUID() As String
        Get
            Return _Id_GUID
        End Get
        Set(value As String)
            _Id_GUID = value
        End Set
    End Property

    Public Property VL1() As Int16
        Get
            Return _VL1
        End Get
        Set(value As Int16)
            _VL1 = value
        End Set
    End Property

    Public Property VL2() As Int16
        Get
            Return _VL2
        End Get
        Set(value As Int16)
            _VL2 = value
        End Set
    End Property

    Public Property VL3() As Int16
        Get
            Return _VL3
        End Get
        Set(value As Int16)
            _VL3 = value
        End Set
    End Property

    Public Property Id_Poste() As String
        Get
            Return _Id_Poste
        End Get
        Set(value As String)
            _Id_Poste = value
        End Set
    End Property

    Public Property Id_User() As String
        Get
            Return _Id_User
        End Get
        Set(value As String)
            _Id_User = value
        End Set
    End Property

    Public Property Codepage_Protocole() As String
        Get
            Return _Codepage_Protocole
        End Get
        Set(value As String)
            _Codepage_Protocole = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the formatted request is itself an error; "ERROR_704", for example, puts
    ''' "704" into the message.
    ''' </summary>
    Public Function Gestion_Erreur_Demande_Client(ByVal p_Demande_Client As String, ByRef p_Msg_Erreur As String) As Boolean
        p_Msg_Erreur = ""

        If p_Demande_Client.StartsWith(_Erreur) Then
            p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0100", "Veuillez contacter votre administrateur - Erreur Protocole %1", Mid(p_Demande_Client, _Erreur.Length + 1, 3))
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns True on error. Replies starting with ERROR_ are decoded as errors. Other replies are
    ''' decrypted if needed, checked against the request, and have their 13-character header cut off
    ''' in place.
    ''' </summary>
    Public Function Gestion_Reponse_Serveur(ByRef p_Reponse_Serveur As String, ByRef p_Msg_Erreur As String, ByRef p_reConnexion As Boolean, ByRef p_SaisirLicence As Boolean) As Boolean
        p_Msg_Erreur = ""
        p_reConnexion = False
        p_SaisirLicence = False

        If p_Reponse_Serveur.StartsWith(_Erreur) Then
            Return f_Gestion_Erreur_Reponse_Serveur(p_Reponse_Serveur, p_Msg_Erreur, p_reConnexion, p_SaisirLicence)
        Else
            Return f_Controle_Reponse_Serveur(p_Reponse_Serveur, p_Msg_Erreur)
        End If
    End Function

    Private Function f_Gestion_Erreur_Reponse_Serveur(ByVal p_Reponse_Serveur As String, ByRef p_Msg_Erreur As String, ByRef p_reConnexion As Boolean, ByRef p_SaisirLicence As Boolean) As Boolean

        Dim bError As Boolean = False
        Dim Code_Erreur As String

        ' Tries a 3-digit code first. "ERROR_1006" gives "100", which matches no case, so Case
        ' Else rereads 4 digits and finds "1006".
        Code_Erreur = p_Reponse_Serveur.Substring(_Erreur.Length, 3)

        Select Case Code_Erreur
            Case "608" 'Version client inférieure à la version serveur
                p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Votre version de poste client n'est pas compatible avec le serveur installé")
                p_Msg_Erreur &= vbCrLf & _oLocal.GetText(_IdRes, "_#0000", "Veuillez contacter votre administrateur pour la mettre à jour - (Erreur %1)", Code_Erreur)
                p_SaisirLicence = True
                bError = True
            ' Only code 610 returns False: the reply is not treated as an error, but the caller is
            ' asked to reconnect.
            Case "610" 'Serveur redémarré => reconnexion
                p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Le serveur a été redémarré, Le logiciel va tenter de se reconnecter - (Erreur %1)", Code_Erreur)
                p_reConnexion = True
                bError = False
            Case "611", "612"
                p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Serveur fermé, veuillez contacter votre administrateur - (Erreur %1)", Code_Erreur)
                bError = True
            Case Else
                Code_Erreur = Mid(p_Reponse_Serveur, _Erreur.Length + 1, 4)
                Select Case Code_Erreur
                    Case "1006" ' Chemin Répertoire Artios inexistant
                        p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "L'étude Artios n'a pas pu être trouvée dans le répertoire paramétré (Erreur %1)", Code_Erreur)
                        bError = True
                    Case Else
                        ' An unrecognised code shows everything after the prefix.
                        p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Veuillez contacter votre administrateur - Erreur Protocole %1", p_Reponse_Serveur.Substring(_Erreur.Length))
                        bError = True
                End Select
        End Select

        Return bError

    End Function

    Private Function f_Controle_Reponse_Serveur(ByRef p_Reponse_Serveur As String, ByRef p_Msg_Erreur As String) As Boolean
        Dim Demande_Controle As String
        Dim Reponse_Controle As String

        If Not f_Decryptage_Reponse(p_Reponse_Serveur, p_Msg_Erreur) Then
            Return True
        End If

        ' The header is 13 characters: 2 for the protocol, 4 random, 2 for the software, 3 for the
        ' request code, then "OK". A shorter reply fails with 716.
        If p_Reponse_Serveur.Length < 13 Then
            p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Veuillez contacter votre administrateur - Erreur Protocole %1", "716 : " & p_Reponse_Serveur)
            Return True
        End If

        ' With a clear request of "037KA203001", the reply must start with "037KA203001OK". For a
        ' plain request, the stored clear text already has "0" as its third character, so the
        ' reply must echo that "0".
        Demande_Controle = _Demande_Client_Clair.Substring(0, 11) & "OK"
        Reponse_Controle = p_Reponse_Serveur.Substring(0, 13)

        If Demande_Controle <> Reponse_Controle Then
            p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Veuillez contacter votre administrateur - Erreur Protocole %1", {"717 (" & Reponse_Controle & "-" & Demande_Controle & ")"})
            Return True
        End If

        ' Whatever follows the header goes back to the caller through p_Reponse_Serveur; a reply
        ' that is only the header leaves an empty string.
        If p_Reponse_Serveur.Length > 13 Then
            p_Reponse_Serveur = p_Reponse_Serveur.Substring(13)
        Else
            p_Reponse_Serveur = ""
        End If

        Return False
    End Function

    ''' <summary>
    ''' Input is the protocol code, software code and request code followed by any payload, e.g.
    ''' "0303001". All per-request fields are reset first, so nothing from the previous request
    ''' carries over. A failure returns ERROR_ plus a 3-digit code instead of a request.
    ''' </summary>
    Public Function Format_Demande_Client(ByVal p_type_demande As String) As String
        Dim Demande_Client As String = ""
        _Code_Protocole = ""
        _Code_Logiciel = ""
        _Code_Demande = ""
        _Demande_Client_Clair = ""
        _Cryptage = False

        If p_type_demande.Length < 3 Then
            Demande_Client = _Erreur & "713"
            Return Demande_Client
        End If

        _Code_Protocole = p_type_demande.Substring(0, 2)
        p_type_demande = p_type_demande.Substring(2)

        Select Case _Code_Protocole
            Case "03"
                f_protocole_03(p_type_demande, Demande_Client)
            Case Else
                Demande_Client = _Erreur & "701"
        End Select

        Return Demande_Client
    End Function

    Private Sub f_protocole_03(ByVal p_type_demande As String, ByRef p_Demande_Client As String)
        If p_type_demande.Length < 3 Then
            p_Demande_Client = _Erreur & "713"
            Exit Sub
        End If

        _Code_Logiciel = p_type_demande.Substring(0, 2)
        p_type_demande = p_type_demande.Substring(2)

        ' The request starts with the protocol code and 4 random characters; those 4 characters
        ' later form part of the encryption key.
        p_Demande_Client = "03" & Get_Tirage_Base35(4)

        Select Case _Code_Logiciel
            Case "03"
                f_logiciel_Volume_Artios_Server(p_type_demande, p_Demande_Client)
            Case Else
                p_Demande_Client = _Erreur & "702"
        End Select

        ' Runs on every outcome, including the 702 error; f_Cryptage_Demande leaves error strings
        ' unchanged.
        f_Cryptage_Demande(p_Demande_Client)

    End Sub

    Private Sub f_logiciel_Volume_Artios_Server(ByVal p_type_demande As String, ByRef p_Demande_Client As String)
        p_Demande_Client = p_Demande_Client & "03"
        ' For "000", "002", "004" to "007" and "020", the whole remainder, including the 3-digit
        ' code and any payload, is appended. "001" builds its own body and ignores the remainder.
        _Code_Demande = p_type_demande.Substring(0, 3)

        Select Case _Code_Demande
            Case "000"
                p_Demande_Client = p_Demande_Client & p_type_demande
            Case "001"
                f_demande_Connexion(p_Demande_Client)
                _Cryptage = True
            Case "002"
                p_Demande_Client = p_Demande_Client & p_type_demande
            Case "004", "005", "006", "007" 'Fermeture Serveur / Etat Serveur / Incident serveur
                p_Demande_Client = p_Demande_Client & p_type_demande
            Case "020"
                p_Demande_Client = p_Demande_Client & p_type_demande
            Case Else
                p_Demande_Client = _Erreur & "703"
        End Select
    End Sub

    Private Function f_Format_Version() As String
        ' With VL1=2, VL2=0 and VL3=5 this gives "0200005".
        Return Format(_VL1, "00") & Format(_VL2, "00") & Format(_VL3, "000")
    End Function

    ''' <summary>
    ''' The body is "001", the 36-character GUID, a 7-digit version, then the poste and the user,
    ''' each preceded by its length in two digits. Checks run in that order, and the first field
    ''' that fails replaces the whole request with its error: 704 for the GUID, 705 for the version,
    ''' 707 for the poste, 706 for the user.
    ''' </summary>
    Private Sub f_demande_Connexion(ByRef p_Demande_Client As String)
        p_Demande_Client = p_Demande_Client & "001"
        If _Id_GUID.Length = 36 Then
            p_Demande_Client = p_Demande_Client & _Id_GUID
            If _VL1 > 0 Then
                p_Demande_Client = p_Demande_Client & f_Format_Version()
                If _Id_Poste.Length > 0 Then
                    ' A poste of "PC1", for example, adds "03PC1".
                    p_Demande_Client = p_Demande_Client & Format(_Id_Poste.Length, "00") & _Id_Poste
                    If _Id_User.Length > 0 Then
                        p_Demande_Client = p_Demande_Client & Format(_Id_User.Length, "00") & _Id_User
                    Else
                        p_Demande_Client = _Erreur & "706"
                    End If
                Else
                    p_Demande_Client = _Erreur & "707"
                End If
            Else
                p_Demande_Client = _Erreur & "705"
            End If
        Else
            p_Demande_Client = _Erreur & "704"
        End If

    End Sub

    Private Sub f_Cryptage_Demande(ByRef p_Demande_Client As String)
        Dim Code_Cryptage As String
        Dim oCrypto As ClaCryptographie

        If p_Demande_Client.StartsWith(_Erreur) Then
            Exit Sub
        End If

        ' Get_Tirage_Base35 never produces "0", so a "0" in place of the first random character
        ' cannot come from a draw and marks an unencrypted request.
        If Not _Cryptage Then
            p_Demande_Client = p_Demande_Client.Substring(0, 2) & "0" & p_Demande_Client.Substring(3)
            _Demande_Client_Clair = p_Demande_Client
            Exit Sub
        End If
        _Demande_Client_Clair = p_Demande_Client
        ' The key is the 4 random characters plus "EGKJ"; the first 6 characters stay in clear and
        ' only the rest is encrypted.
        Code_Cryptage = p_Demande_Client.Substring(2, 4) & "EGKJ"

        oCrypto = New ClaCryptographie(eDomaineCrypto.CRYPTO_VOLUME, Code_Cryptage)
        If oCrypto.EncrypteChaine(p_Demande_Client.Substring(6)) Then
            p_Demande_Client = p_Demande_Client.Substring(0, 6) & oCrypto.ChaineEncryptee
        Else
            p_Demande_Client = _Erreur & "714"
        End If

    End Sub

    Private Function f_Decryptage_Reponse(ByRef p_Reponse_Serveur As String, ByRef p_Msg_Erreur As String) As Boolean
        Dim Code_Cryptage As String
        Dim oCrypto As ClaCryptographie

        If Not _Cryptage Then
            Return True
        End If

        ' The key here is the request's 4 random characters plus the first 4 characters of the
        ' GUID; the first 2 characters of the reply stay in clear.
        Code_Cryptage = _Demande_Client_Clair.Substring(2, 4) & _Id_GUID.Substring(0, 4)
        oCrypto = New ClaCryptographie(eDomaineCrypto.CRYPTO_VOLUME, Code_Cryptage)
        If oCrypto.DecrypteChaine(p_Reponse_Serveur.Substring(2)) Then
            p_Reponse_Serveur = p_Reponse_Serveur.Substring(0, 2) & oCrypto.ChaineDecryptee
            Return True
        End If

        ' On failure the reply becomes ERROR_715, and False stops the reply check.
        p_Msg_Erreur = _oLocal.GetText(_IdRes, "_#0000", "Veuillez contacter votre administrateur - Erreur Protocole %1", "715 : " & p_Reponse_Serveur)
        p_Reponse_Serveur = _Erreur & "715"
        Return False

    End Function

    ''' <summary>
    ''' Returns p_longueur characters drawn from a set of 35 symbols, "1" to "9" then "A" to "Z".
    ''' </summary>
    Public Shared Function Get_Tirage_Base35(ByVal p_longueur As Int16) As String
        Dim randNum As Int16
        Dim iCounter As Int16
        Dim valeur As Int16
        Dim Tirage As String = ""

        ' Randomize reseeds from the system timer on every call.
        Randomize()
        For iCounter = 1 To p_longueur

            ' Rnd lies in [0,1), so randNum runs from 0 to 34. Values 0 to 8 map to character
            ' codes 49 to 57 ("1" to "9") and 9 to 34 map to 65 to 90 ("A" to "Z"); 9, for
            ' example, gives "A".
            randNum = CShort(Int(Rnd() * 35))

            If randNum < 9 Then
                valeur = randNum + 49
            Else
                valeur = randNum + 56
            End If

            Tirage = Tirage & Chr(valeur)
        Next iCounter
        Return Tirage
    End Function

End Class

Imports CalreVo.Kernel
Imports Volume_Artios_Server

Public Class ProtocoleClientArtiosTests
    ''' <summary>
    ''' A fixed GUID and identity let the decrypted connection request below be compared character
    ''' for character.
    ''' </summary>
    Private Shared Function Client() As claProtocoleClientArtios
        Return New claProtocoleClientArtios(New ClaLocalisation, 0) With {
            .Id_GUID = "0f8fad5b-d9cb-469f-a165-70867728950e", .VL1 = 2, .VL2 = 1, .VL3 = 5, .Id_Poste = "POSTE1", .Id_User = "jdoe"}
    End Function

    Private Shared Function Controler(ByVal p_Client As claProtocoleClientArtios, ByRef p_Reponse As String, ByRef p_Message As String) As Boolean
        ' The two trailing flags are passed as literals, so their outputs are discarded and only
        ' the error result and message are checked.
        Return p_Client.Gestion_Reponse_Serveur(p_Reponse, p_Message, False, False)
    End Function

    <Fact>
    Public Sub Une_demande_en_clair_attend_son_accuse_de_reception()
        Dim l_Client As claProtocoleClientArtios = Client()
        Dim l_Demande As String = l_Client.Format_Demande_Client("0303004")
        ' A plain request starts with 030, then a three-character key from 1-9 and A-Z, then the
        ' type; the encrypted test checks that its third character is not 0.
        Assert.Matches("^030[1-9A-Z]{3}03004$", l_Demande)
        Dim l_Message As String = Nothing
        ' A correct reply echoes the whole request before OK; the check strips the echo and OK,
        ' leaving only 2.1.5;0;16000;5;1 and an empty message.
        Dim l_Reponse As String = l_Demande & "OK2.1.5;0;16000;5;1"
        Assert.False(Controler(l_Client, l_Reponse, l_Message))
        Assert.Equal("2.1.5;0;16000;5;1", l_Reponse)
        Assert.Equal("", l_Message)

        ' An echo with a different key gives 717, and a reply too short to hold the echo gives
        ' 716.
        l_Reponse = "030ZZZ03004OK"
        Assert.True(Controler(l_Client, l_Reponse, l_Message))
        Assert.Contains("717", l_Message)
        l_Reponse = "030"
        Assert.True(Controler(l_Client, l_Reponse, l_Message))
        Assert.Contains("716", l_Message)
    End Sub

    <Fact>
    Public Sub La_demande_de_connexion_est_chiffree()
        Dim l_Demande As String = Client().Format_Demande_Client("0303001")
        Assert.NotEqual("0"c, l_Demande(2))
        ' The key is four characters of the request after its first two, plus a fixed suffix;
        ' everything after the key is ciphertext.
        Dim l_Crypto As New ClaCryptographie(eDomaineCrypto.CRYPTO_VOLUME, l_Demande.Substring(2, 4) & "EGKJ")
        Assert.True(l_Crypto.DecrypteChaine(l_Demande.Substring(6)))
        ' Type, GUID, the versions as 02, 01 and 005, then the poste and the user, each preceded
        ' by its length in two digits, 06 for POSTE1.
        Assert.Equal("03001" & "0f8fad5b-d9cb-469f-a165-70867728950e" & "0201005" & "06POSTE1" & "04jdoe", l_Crypto.ChaineDecryptee)
    End Sub

    <Theory>
    <InlineData("03", "713")>
    <InlineData("0403004", "701")>
    <InlineData("0304004", "702")>
    <InlineData("0303999", "703")>
    Public Sub Une_demande_mal_formee_donne_son_code_d_erreur(ByVal p_Type As String, ByVal p_Code As String)
        ' A malformed type comes back as ERROR_ plus a code instead of a request: too short gives
        ' 713, a wrong first or second pair gives 701 or 702, and an unknown type gives 703.
        Dim l_Demande As String = Client().Format_Demande_Client(p_Type)
        Dim l_Message As String = Nothing
        Assert.Equal("ERROR_" & p_Code, l_Demande)
        Assert.True(Client().Gestion_Erreur_Demande_Client(l_Demande, l_Message))
        Assert.Contains(p_Code, l_Message)
    End Sub

    <Fact>
    Public Sub Une_connexion_incomplete_donne_son_code_d_erreur()
        ' Fields are blanked one at a time, so each step shows which check wins when several fail:
        ' GUID 704, then versions 705, then poste 707, then user 706.
        Dim l_Client As claProtocoleClientArtios = Client()
        l_Client.Id_User = ""
        Assert.Equal("ERROR_706", l_Client.Format_Demande_Client("0303001"))
        l_Client.Id_Poste = ""
        Assert.Equal("ERROR_707", l_Client.Format_Demande_Client("0303001"))
        l_Client.VL1 = 0
        Assert.Equal("ERROR_705", l_Client.Format_Demande_Client("0303001"))
        l_Client.Id_GUID = "court"
        Assert.Equal("ERROR_704", l_Client.Format_Demande_Client("0303001"))
    End Sub

    <Theory>
    <InlineData("ERROR_608", True, False, True)>
    <InlineData("ERROR_610", False, True, False)>
    <InlineData("ERROR_611:fermé", True, False, False)>
    <InlineData("ERROR_1006", True, False, False)>
    <InlineData("ERROR_604:refus", True, False, False)>
    <InlineData("ERROR_604", True, False, False)>
    Public Sub Les_erreurs_du_serveur_sont_interpretees(ByVal p_Reponse As String, ByVal p_Erreur As Boolean, ByVal p_Reconnexion As Boolean, ByVal p_Licence As Boolean)
        Dim l_Message As String = Nothing
        Dim l_Reconnexion, l_Licence As Boolean
        Assert.Equal(p_Erreur, Client().Gestion_Reponse_Serveur(p_Reponse, l_Message, l_Reconnexion, l_Licence))
        Assert.Equal({p_Reconnexion, p_Licence}, {l_Reconnexion, l_Licence})
        ' The code is the digits after ERROR_, four when the reply is ten characters long as in
        ' ERROR_1006 and three otherwise; the message holds it whenever an error or a reconnection
        ' is reported.
        Assert.Equal(p_Erreur Or p_Reconnexion, l_Message.Contains(p_Reponse.Substring(6, If(p_Reponse.Length = 10, 4, 3))))
    End Sub
End Class

' Example of the 002 library: saves, loads and deletes Artios configurations, then connects to the server as a
' client workstation and stays connected for a while.
' Arguments: [folder] [port] [seconds]; defaults: a temp folder, the port of the shared settings, 30.
Imports System.IO
Imports System.Threading
Imports CalreVo.Kernel
Imports Volume_Artios_Server

Module Program

    ''' <summary>
    ''' The positional arguments are folder, port and seconds. CInt throws on a port or seconds
    ''' argument that is not a number, which ends the program before any file is written. The
    ''' settings are loaded first so that a missing port argument falls back to their listening
    ''' port.
    ''' </summary>
    Sub Main(ByVal p_Arguments() As String)
        Dim l_oSettings As New claGlobalSettings
        l_oSettings.Load()
        Dim l_Dossier As String = If(p_Arguments.Length > 0, p_Arguments(0), Path.Combine(Path.GetTempPath(), "VolumeArtiosServer.Example"))
        Dim l_Port As Integer = If(p_Arguments.Length > 1, CInt(p_Arguments(1)), l_oSettings.Artios_Listening_port)
        Dim l_Secondes As Integer = If(p_Arguments.Length > 2, CInt(p_Arguments(2)), 30)
        Dim l_ds As New dsConfigArtios0
        Dim l_oConfig As New claDataConfigArtios(l_Dossier)
        Dim l_Row As dsConfigArtios0.CONFIG_ARTIOSRow

        ' Two configurations; the first has one overlay and one custom field.
        Directory.CreateDirectory(l_Dossier)
        ' Builds two configuration rows. FindByNUM_CONFIG(2) further down expects the second row
        ' added here to carry NUM_CONFIG 2.
        For l_i As Integer = 1 To 2
            l_Row = l_ds.CONFIG_ARTIOS.InitNewRow()
            l_Row.ID_STRING_CONFIG = "ENV" & l_i
            l_Row.NOM_ENV = "Environnement " & l_i
            l_Row.STD_ROOT_DIRECTORY = ""
            l_Row.REVISION_SEARCH = "without_letter"
            ' ENV1 gets 1 and ENV2 gets 0, which matches the single overlay and the single custom
            ' field added below.
            l_Row.OVERLAYS = CShort(If(l_i = 1, 1, 0))
            l_Row.CUSTOM_FIELDS = CShort(If(l_i = 1, 1, 0))
            l_ds.CONFIG_ARTIOS.AddCONFIG_ARTIOSRow(l_Row)
        Next
        Dim l_Overlay As dsConfigArtios0.CONFIG_OVERLAYSRow = l_ds.CONFIG_OVERLAYS.InitNewRow(1, "DIM", 1)
        l_Overlay.NAME_OVERLAY = "Cotes"
        l_ds.CONFIG_OVERLAYS.AddCONFIG_OVERLAYSRow(l_Overlay)
        Dim l_Champ As dsConfigArtios0.CONFIG_CHAMPSRow = l_ds.CONFIG_CHAMPS.InitNewRow(1)
        l_Champ.NOM_CHAMP = "Client"
        l_Champ.CODE_ARTIOS = "CUSTOMER"
        l_ds.CONFIG_CHAMPS.AddCONFIG_CHAMPSRow(l_Champ)
        ' Each configuration is saved with only the overlays and fields whose NUM_CONFIG matches
        ' its own, and CurrentRows leaves out deleted rows. ENV1's views hold "Cotes" and
        ' "Client", while both of ENV2's views are empty.
        For Each l_Row In l_ds.CONFIG_ARTIOS
            l_oConfig.Save_Fichier(l_Row, New DataView(l_ds.CONFIG_OVERLAYS, "NUM_CONFIG = " & l_Row.NUM_CONFIG, "", DataViewRowState.CurrentRows),
                                   New DataView(l_ds.CONFIG_CHAMPS, "NUM_CONFIG = " & l_Row.NUM_CONFIG, "", DataViewRowState.CurrentRows))
        Next
        Console.WriteLine("Enregistrées dans {0} : {1} configuration(s)", l_Dossier, l_ds.CONFIG_ARTIOS.Count)

        ' VB evaluates the arguments from left to right. ErrorMsg and the three counts are
        ' therefore read after this Load call and describe its result.
        Console.WriteLine("Load : {0} {1} ; {2} configuration(s), {3} overlay(s), {4} champ(s)", l_oConfig.Load(l_ds), l_oConfig.ErrorMsg,
                          l_ds.CONFIG_ARTIOS.Count, l_ds.CONFIG_OVERLAYS.Count, l_ds.CONFIG_CHAMPS.Count)
        ' The row is looked up in the dataset that Load just filled. A typed FindBy returns
        ' Nothing when no row has NUM_CONFIG 2.
        Console.WriteLine("Delete_Fichier : {0} {1}", l_oConfig.Delete_Fichier(l_ds.CONFIG_ARTIOS.FindByNUM_CONFIG(2)), l_oConfig.ErrorMsg)
        ' A second Load shows the configuration count once the second configuration's file has
        ' been deleted.
        Console.WriteLine("Après Delete_Fichier, Load : {0} {1} ; {2} configuration(s)", l_oConfig.Load(l_ds), l_oConfig.ErrorMsg, l_ds.CONFIG_ARTIOS.Count)

        ' A client workstation connects (001, encrypted), then keeps its last contact fresh with 000.
        Dim l_oProto As New claProtocoleClientArtios(New ClaLocalisation, 0) With {
            .Id_GUID = Guid.NewGuid.ToString, .VL1 = 2, .VL2 = 1, .VL3 = 5,
            .Id_Poste = Environment.MachineName, .Id_User = Environment.UserName}
        Dim l_oClient As New ClaTcpClient With {.Nom_serveur = "localhost", .Numero_Port = l_Port}
        ' If the connection fails, the error is printed and the example stops without sending
        ' anything.
        If Not l_oClient.Connexion_Serveur() Then
            Console.WriteLine("Connexion au port {0} impossible : {1}", l_Port, l_oClient.Message_Erreur)
            Exit Sub
        End If
        Console.WriteLine("Connecté au port {0}", l_Port)
        ' A refusal, such as ERROR_604 when all licences are taken, ends the example.
        If Envoyer(l_oProto, l_oClient, "0303001").StartsWith("ERROR_") Then
            l_oClient.Deconnexion_Serveur()
            Exit Sub
        End If
        ' A keep-alive is sent every fifth second: with the default 30 seconds, six of them go
        ' out, at 5, 10 and so on up to 30. With fewer than 5 seconds none is sent. Their replies
        ' are printed but never stop the loop.
        For l_s As Integer = 1 To l_Secondes
            Thread.Sleep(1000)
            If l_s Mod 5 = 0 Then
                Envoyer(l_oProto, l_oClient, "0303000")
            End If
        Next
        l_oClient.Deconnexion_Serveur()
        Console.WriteLine("Déconnecté")
    End Sub

    ''' <summary>Sends the request, prints and returns the checked reply.</summary>
    Private Function Envoyer(ByVal p_oProto As claProtocoleClientArtios, ByVal p_oClient As ClaTcpClient, ByVal p_Type As String) As String
        Dim l_Reponse As String = ""
        Dim l_Erreur As String = ""
        Dim l_Demande As String = p_oProto.Format_Demande_Client(p_Type)
        ' AndAlso reads a reply only if the send succeeded. Message_Erreur then holds the error
        ' from whichever of the two calls failed.
        If Not (p_oClient.Envoi_Demande_Client(l_Demande) AndAlso p_oClient.Lire_Reponse_Serveur(l_Reponse)) Then
            Console.WriteLine("{0} : {1}", p_Type, p_oClient.Message_Erreur)
            Return "ERROR_"
        End If
        Dim l_bErreur As Boolean = p_oProto.Gestion_Reponse_Serveur(l_Reponse, l_Erreur, False, False)
        Console.WriteLine("{0} : Gestion_Reponse_Serveur = {1}, réponse [{2}] {3}", p_Type, l_bErreur, l_Reponse, l_Erreur)
        ' The reply text is returned rather than the Boolean from Gestion_Reponse_Serveur, so the
        ' caller tests the reply's prefix.
        Return l_Reponse
    End Function

End Module

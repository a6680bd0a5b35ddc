Imports CalreVo.Kernel
Imports Volume_Artios_Server

''' <summary>The monitor's jobs against the server stand-in, started as the service by the monitor itself.</summary>
Public Class ServeurTests
    <Fact>
    Public Sub Le_service_est_demarre_puis_arrete()
        ' Built with five licences and not started, so the form first shows the stopped state.
        Using l_Moniteur As New MoniteurDeTest(5, False)
            Dim l_Form As frmMain = l_Moniteur.Form
            Assert.Equal("Le service est arrêté.", l_Form.lbl_Statut.Text)
            Assert.Equal({True, False}, {l_Form.btn_Start.Enabled, l_Form.btn_Stop.Enabled})

            ' Start swaps which button is enabled and reports the listening port in the first
            ' status panel; Stop reverses both and reports the port closed.
            Appeler(l_Form, "btn_Start_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Le service est démarré.", l_Form.lbl_Statut.Text)
            Assert.Equal({False, True}, {l_Form.btn_Start.Enabled, l_Form.btn_Stop.Enabled})
            Assert.Equal("Port " & l_Moniteur.Port & " ouvert", l_Form.bar_Status_pan_0.Text)

            Appeler(l_Form, "btn_Stop_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Le service est arrêté.", l_Form.lbl_Statut.Text)
            Assert.Equal({True, False}, {l_Form.btn_Start.Enabled, l_Form.btn_Stop.Enabled})
            Assert.Equal("Port fermé", l_Form.bar_Status_pan_0.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Les_messages_du_serveur_s_affichent_apres_rafraichissement()
        Using l_Moniteur As New MoniteurDeTest(5, True)
            ' The list stays empty until a refresh pulls the server's messages; a freshly started
            ' server has exactly two, its start and the count of configurations loaded, 0 here.
            l_Moniteur.Form.Formulaire_Rafraichir()
            Dim l_Messages() As String = l_Moniteur.Messages()
            Assert.Equal(2, l_Messages.Length)
            Assert.EndsWith(" > Service Volume_Artios_Server démarré", l_Messages(0))
            Assert.EndsWith(" > 0 configuration(s) Artios chargée(s)", l_Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub Les_evenements_du_service_listent_son_demarrage()
        ' Mono keeps the Application event log in this folder, for the server started below and for the monitor.
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & NouveauDossier())
        Using l_Moniteur As New MoniteurDeTest(5, True)
            ' The event is written by another process, so the list is reloaded inside the wait
            ' until any row appears; Single then requires exactly one.
            Attendre(Function()
                         l_Moniteur.Form.Console_Voir_Evenements_Service()
                         Return l_Moniteur.Messages().Length > 0
                     End Function)
            Assert.EndsWith("> Service Volume_Artios_Server démarré", l_Moniteur.Messages().Single())
        End Using
    End Sub

    <Fact>
    Public Sub Le_mode_verbeux_est_bascule_et_affiche()
        Using l_Moniteur As New MoniteurDeTest(5, True)
            Dim l_Form As frmMain = l_Moniteur.Form
            ' Each call flips verbose mode; the panel, the button caption and the menu check
            ' follow it, and a second call brings back the empty panel and the Activer caption.
            Appeler(l_Form, "Action_Basculer_Mode_Trace")
            Assert.Equal("[ VERBEUX ]", l_Form.bar_Status_pan_3.Text)
            Assert.Equal("Désactiver mode verbeux", l_Form.btn_Verbeux.Text)
            Assert.True(l_Form.mnu_ModeVerbeux.Checked)

            Appeler(l_Form, "Action_Basculer_Mode_Trace")
            Assert.Equal("", l_Form.bar_Status_pan_3.Text)
            Assert.Equal("Activer mode verbeux", l_Form.btn_Verbeux.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Un_poste_connecte_est_liste_et_un_poste_de_trop_est_refuse()
        ' With one licence, the first client holds it for as long as its session stays open, so
        ' the second is refused with 604.
        Using l_Moniteur As New MoniteurDeTest(1, True)
            Dim l_Reponse As String = Nothing
            Dim l_Poste As ClaTcpClient = l_Moniteur.Connecter(MoniteurDeTest.Protocole("POSTE1"), l_Reponse)
            ' The second reply overwrites l_Reponse, so only that reply is checked, and its client
            ' is not kept.
            l_Moniteur.Connecter(MoniteurDeTest.Protocole("POSTE2"), l_Reponse)
            Assert.StartsWith("ERROR_604", l_Reponse)

            Appeler(l_Moniteur.Form, "Action_Afficher_connexions")
            ' The connections window is kept in a private field of the main form and read by
            ' reflection after the action opens it.
            Dim l_Connexions As frmConnexions = CType(Lire(l_Moniteur.Form, "_frmConnexions"), frmConnexions)
            Dim l_Ligne As ListViewItem = l_Connexions.lvw_Connexions.Items.Cast(Of ListViewItem)().Single()
            ' Only the accepted poste is listed, with its user and the first two version numbers.
            Assert.Equal({"POSTE1", "jdoe", "2.1"}, {l_Ligne.Text, l_Ligne.SubItems(1).Text, l_Ligne.SubItems(2).Text})
            l_Moniteur.Form.Formulaire_Rafraichir()
            ' After a refresh the log shows the accepted poste reaching the limit and the refused
            ' one with code 604.
            Assert.Contains(l_Moniteur.Messages(), Function(m) m.EndsWith(" > POSTE1 (jdoe) connecté, Nombre maximal de connexions atteint !"))
            Assert.Contains(l_Moniteur.Messages(), Function(m) m.EndsWith(" > POSTE2 (jdoe) [604] Connexion refusée : Toutes les licences sont déjà utilisées"))
            ' The window and the licence-holding session are released before the monitor stops the
            ' service.
            l_Connexions.Dispose()
            l_Poste.Deconnexion_Serveur()
        End Using
    End Sub

    <Fact>
    Public Sub L_echange_chiffre_est_accepte_et_une_reponse_d_une_autre_cle_rejetee()
        Using l_Moniteur As New MoniteurDeTest(5, True)
            Dim l_Protocole As claProtocoleClientArtios = MoniteurDeTest.Protocole("POSTE1")
            Dim l_Reponse As String = Nothing
            Dim l_Message As String = Nothing
            l_Moniteur.Connecter(l_Protocole, l_Reponse)
            Dim l_Chiffree As String = l_Reponse
            ' The connection reply is decrypted with the key of this protocol's last request; it
            ' succeeds and leaves an empty payload.
            Assert.False(l_Protocole.Gestion_Reponse_Serveur(l_Reponse, l_Message, False, False), l_Message)
            Assert.Equal("", l_Reponse)

            Dim l_Autre As claProtocoleClientArtios = MoniteurDeTest.Protocole("POSTE2")
            ' Formatting a request gives the other protocol a key of its own; the first reply then
            ' fails to decrypt with 715, and the variable is replaced by ERROR_715.
            l_Autre.Format_Demande_Client("0303001")
            Assert.True(l_Autre.Gestion_Reponse_Serveur(l_Chiffree, l_Message, False, False))
            Assert.Contains("715", l_Message)
            Assert.Equal("ERROR_715", l_Chiffree)
        End Using
    End Sub
End Class

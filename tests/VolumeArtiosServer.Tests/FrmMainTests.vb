Imports Volume_Artios_Server

Public Class FrmMainTests
    <Fact>
    Public Sub Les_messages_compactes_du_serveur_sont_decodes()
        NouveauxParametres()
        Using l_Form As New frmMain()
            Ecrire(l_Form, "_Chaine_Messages", "!@10:32>+POSTE1 (jdoe);?&09:15>#POSTE2 (ana);ERROR_716;i@08:00>$;")
            l_Form.Console_Voir_Messages_Serveur()
            Dim l_Lignes = l_Form.lvw_Messages.Items.Cast(Of ListViewItem)().Select(Function(i) i.ImageIndex & " " & i.Text).ToArray()
            Dim l_Hier As String = Today.AddDays(-1).ToShortDateString
            Assert.Equal({"0 " & Today.ToShortDateString & " 08:00 > Service Volume_Artios_Server démarré",
                          "2 716",
                          "2 " & l_Hier & " 09:15 > POSTE2 (ana) [604] Connexion refusée : Toutes les licences sont déjà utilisées",
                          "1 " & Today.ToShortDateString & " 10:32 > POSTE1 (jdoe) connecté"}, l_Lignes)

            Ecrire(l_Form, "_Chaine_Messages", "")
            l_Form.Console_Voir_Messages_Serveur()
            Assert.Empty(l_Form.lvw_Messages.Items)
        End Using
    End Sub
End Class

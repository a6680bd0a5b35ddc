Imports System.IO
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

    <Fact>
    Public Sub Le_journal_d_activite_est_ouvert_par_son_chemin_entier()
        NouveauxParametres()
        Dim l_Programmes As String = NouveauDossier()
        Dim l_Recu As String = Path.Combine(l_Programmes, "recu.txt")
        ' A notepad.exe of the test's own, first on PATH, records what it is given.
        File.WriteAllText(Path.Combine(l_Programmes, "notepad.exe"), "#!/bin/sh" & vbLf & "echo ""$*"" > " & l_Recu & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(l_Programmes, "notepad.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", l_Programmes & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim l_Journal As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                                               "Volume", "Volume_Artios_Server", "Volume_Artios_Server_log.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(l_Journal))
        File.AppendAllText(l_Journal, "")

        Using l_Form As New frmMain()
            Appeler(l_Form, "Action_Afficher_Journal_Activite")
        End Using
        For l_i As Integer = 1 To 50
            If File.Exists(l_Recu) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(l_Journal, File.ReadAllText(l_Recu).Trim())
    End Sub
End Class

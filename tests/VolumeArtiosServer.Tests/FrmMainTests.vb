Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Volume_Artios_Server

Public Class FrmMainTests
    <Fact>
    Public Sub Les_messages_compactes_du_serveur_sont_decodes()
        NouveauxParametres()
        Using l_Form As New frmMain()
            ' The private message buffer is filled directly with four semicolon-separated entries;
            ' the trailing separator yields no extra row.
            Ecrire(l_Form, "_Chaine_Messages", "!@10:32>+POSTE1 (jdoe);?&09:15>#POSTE2 (ana);ERROR_716;i@08:00>$;")
            l_Form.Console_Voir_Messages_Serveur()
            Dim l_Lignes = l_Form.lvw_Messages.Items.Cast(Of ListViewItem)().Select(Function(i) i.ImageIndex & " " & i.Text).ToArray()
            ' Entries marked '&' carry yesterday's date and those marked '@' today's, so the
            ' expected texts are built from Today rather than from a fixed date.
            Dim l_Hier As String = Today.AddDays(-1).ToShortDateString
            ' Rows come out newest first, the reverse of the buffer order; the image index 0, 1 or
            ' 2 follows each entry's leading character, and a bare ERROR_716 shows only its code.
            Assert.Equal({"0 " & Today.ToShortDateString & " 08:00 > Service Volume_Artios_Server démarré",
                          "2 716",
                          "2 " & l_Hier & " 09:15 > POSTE2 (ana) [604] Connexion refusée : Toutes les licences sont déjà utilisées",
                          "1 " & Today.ToShortDateString & " 10:32 > POSTE1 (jdoe) connecté"}, l_Lignes)

            ' An empty buffer must clear the list rather than leave the previous rows.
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
        ' The shell runs the fake only once it is executable; WaitForExit makes sure chmod has
        ' finished before the monitor launches it.
        Process.Start("chmod", "+x " & Path.Combine(l_Programmes, "notepad.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", l_Programmes & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim l_Journal As String = CheminJournal()
        Directory.CreateDirectory(Path.GetDirectoryName(l_Journal))
        ' Appending an empty string creates the log if it is absent and leaves any existing lines
        ' untouched.
        File.AppendAllText(l_Journal, "")

        Using l_Form As New frmMain()
            Appeler(l_Form, "Action_Afficher_Journal_Activite")
        End Using
        ' The fake writes from another process, so the read waits until its file appears.
        Attendre(Function() File.Exists(l_Recu))
        ' echo writes the arguments followed by a newline; after trimming, the text must be
        ' exactly the full log path that the monitor passed.
        Assert.Equal(l_Journal, File.ReadAllText(l_Recu).Trim())
    End Sub

    <Fact>
    Public Sub Le_programme_d_indexation_est_lance_depuis_le_dossier_du_moniteur()
        NouveauxParametres()
        ' The test host is this process' entry assembly; the program's own is the monitor, beside the indexer.
        Dim l_Application As Object = GetType(frmMain).Assembly.GetType("My.MyProject") _
            .GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        ' Replacing the cached assembly info makes My.Application.Info describe the program's
        ' assembly, so the indexer is looked up beside it rather than beside the test host.
        GetType(ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(l_Application, New AssemblyInfo(GetType(frmMain).Assembly))
        Dim l_Journal As String = CheminJournal()
        ' The log is shared and may already hold lines from earlier runs, so only the lines
        ' written after this count are checked.
        Dim l_Avant As Integer = If(File.Exists(l_Journal), File.ReadAllLines(l_Journal).Length, 0)
        Using l_Form As New frmMain()
            Appeler(l_Form, "Action_Indexer")
        End Using
        Dim l_Nouvelles = Function() If(File.Exists(l_Journal), File.ReadAllLines(l_Journal).Skip(l_Avant).ToArray(), {})
        Attendre(Function() l_Nouvelles().Length > 0)
        ' Each log line starts with a timestamp, so only the ending, marker and text, is compared.
        Assert.Contains(l_Nouvelles(), Function(l) l.EndsWith(" i>Programme d'indexation lancé"))
    End Sub

    <Fact>
    Public Sub Fermer_cache_la_fenetre_dans_la_zone_de_notification_et_Quitter_la_ferme()
        NouveauxParametres()
        Using l_Form As New frmMain()
            l_Form.Show()
            Appeler(l_Form, "mnu_Quitter_Click", Nothing, EventArgs.Empty)
            ' DoEvents processes pending window messages before the form's state is read.
            Application.DoEvents()
            Assert.False(l_Form.IsDisposed)
            Assert.False(l_Form.Visible)

            ' Only the tray menu's Quitter closes and disposes the form; the Using block then
            ' disposes it a second time.
            Appeler(l_Form, "ts_pop_Quitter_Click", Nothing, EventArgs.Empty)
            Assert.True(l_Form.IsDisposed)
        End Using
    End Sub
End Class

Imports Volume_Artios_Server

''' <summary>
''' Each test starts from a fresh shared settings folder, so the port begins at its default of 16000
''' before the form is edited.
''' </summary>
Public Class FrmConfigTests
    <Fact>
    Public Sub La_configuration_validee_est_enregistree()
        NouveauxParametres()
        Dim l_Dossier As String = NouveauDossier()
        Dim l_Bag As New claBag
        l_Bag.GlobalSettings.Load()
        Using l_Form As New frmConfig(l_Bag)
            l_Form.Formulaire_Configurer(eModeSaisie.Modification, False)
            l_Form.Show()
            Assert.Equal("16000", l_Form.txt_Num_Port_Serveur.BoxText)
            ' The port box is read-only until its check box is ticked, so the box is ticked before
            ' the new port is typed.
            Assert.True(l_Form.txt_Num_Port_Serveur.ReadOnly)
            l_Form.chk_Num_Port_Serveur.Checked = True
            Assert.False(l_Form.txt_Num_Port_Serveur.ReadOnly)
            l_Form.txt_Num_Port_Serveur.BoxText = "16050"
            l_Form.txt_RepertoireArtios.BoxText = l_Dossier
            ' The OK handler is private, so it is invoked by reflection; the reload below shows
            ' that it saved the settings as well as setting DialogResult.
            Appeler(l_Form, "btn_OK_Click", Nothing, EventArgs.Empty)
            Assert.Equal(DialogResult.OK, l_Form.DialogResult)
        End Using

        ' A new settings object loaded from the same folder proves the values reached the file,
        ' not only the form's bag.
        Dim l_Relus As New claGlobalSettings
        l_Relus.Load()
        Assert.Equal(16050, l_Relus.Artios_Listening_port)
        Assert.Equal(l_Dossier, l_Relus.Artios_Config_Directory)
    End Sub
End Class

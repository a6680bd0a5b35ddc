Imports Volume_Artios_Server

Public Class GlobalSettingsTests
    <Fact>
    Public Sub Les_parametres_enregistres_sont_relus()
        NouveauxParametres()
        Dim l_Parametres As New claGlobalSettings
        l_Parametres.Load()
        ' A fresh folder has no settings file, so Load yields the default port 16000.
        Assert.Equal(16000, l_Parametres.Artios_Listening_port)
        l_Parametres.Artios_Listening_port = 16050
        l_Parametres.Artios_Config_Directory = "/srv/artios"
        l_Parametres.Save()

        Dim l_Relus As New claGlobalSettings
        l_Relus.Load()
        Assert.Equal(16050, l_Relus.Artios_Listening_port)
        Assert.Equal("/srv/artios", l_Relus.Artios_Config_Directory)
    End Sub

    <Fact>
    Public Sub Le_port_par_defaut_et_les_cles_vides_laissent_les_valeurs_par_defaut()
        NouveauxParametres()
        Dim l_Parametres As New claGlobalSettings
        l_Parametres.Load()
        l_Parametres.Artios_Listening_port = 16050
        l_Parametres.Save()
        l_Parametres.Artios_Listening_port = 16000
        l_Parametres.Save()
        ' Saving the default port again removes its key rather than writing 16000, so a port left
        ' at its default never appears in the file.
        Assert.False(l_Parametres.XmlManager.KeyExists("vmc.artios", "vmc.artios.listening.port"))

        ' SaveEmptyKeys writes missing keys with their defaults, so the cadx key now exists and a
        ' reload still gets 120 tries and 30 between tries.
        l_Parametres.SaveEmptyKeys()
        Assert.True(l_Parametres.XmlManager.KeyExists("cadx", "cadx.nb_essais_reponse_ok"))
        Dim l_Relus As New claGlobalSettings
        l_Relus.Load()
        Assert.Equal(120, l_Relus.CadX_Nb_Essais_Reponse_OK)
        Assert.Equal(30, l_Relus.CadX_Temps_Attente_Entre_Essais)
    End Sub
End Class

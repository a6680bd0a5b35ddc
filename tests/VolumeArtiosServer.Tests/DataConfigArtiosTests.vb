Imports Volume_Artios_Server

''' <summary>
''' Each test saves configuration rows through claDataConfigArtios into a folder, reads them back
''' into a new dsConfigArtios0 and checks what survived the trip.
''' </summary>
Public Class DataConfigArtiosTests
    ''' <summary>
    ''' Builds a configuration named p_Nom with p_Overlays overlay rows of class "DIM", numbered
    ''' from 1. For example, ("Bureau", 2) gives the overlays "Cotes 1" and "Cotes 2". The parent
    ''' row is added before its overlays, which carry its NUM_CONFIG.
    ''' </summary>
    Private Shared Function Configuration(ByVal p_Ds As dsConfigArtios0, ByVal p_Nom As String, ByVal p_Overlays As Integer) As dsConfigArtios0.CONFIG_ARTIOSRow
        Dim l_Config As dsConfigArtios0.CONFIG_ARTIOSRow = p_Ds.CONFIG_ARTIOS.InitNewRow()
        l_Config.NOM_ENV = p_Nom
        ' NUM_CONFIG is read here, so InitNewRow has already set it; the identifier is derived
        ' from it.
        l_Config.ID_STRING_CONFIG = "ENV_" & l_Config.NUM_CONFIG
        l_Config.REVISION_SEARCH = "with_letter"
        l_Config.STD_ROOT_DIRECTORY = "/srv/artios/std"
        l_Config.MFG_SEARCH = True
        l_Config.OVERLAYS = CShort(p_Overlays)
        p_Ds.CONFIG_ARTIOS.AddCONFIG_ARTIOSRow(l_Config)
        For l_i As Integer = 1 To p_Overlays
            Dim l_Overlay As dsConfigArtios0.CONFIG_OVERLAYSRow = p_Ds.CONFIG_OVERLAYS.InitNewRow(l_Config.NUM_CONFIG, "DIM", l_i)
            l_Overlay.NAME_OVERLAY = "Cotes " & l_i
            p_Ds.CONFIG_OVERLAYS.AddCONFIG_OVERLAYSRow(l_Overlay)
        Next
        Return l_Config
    End Function

    ''' <summary>
    ''' Saves one configuration with views of only its own overlays and fields, filtered on
    ''' NUM_CONFIG. CurrentRows leaves out deleted rows, which is what the second test relies on.
    ''' </summary>
    Private Shared Sub Enregistrer(ByVal p_Donnees As claDataConfigArtios, ByVal p_Ds As dsConfigArtios0, ByVal p_Config As dsConfigArtios0.CONFIG_ARTIOSRow)
        Dim l_Filtre As String = "NUM_CONFIG = " & p_Config.NUM_CONFIG
        p_Donnees.Save_Fichier(p_Config, New DataView(p_Ds.CONFIG_OVERLAYS, l_Filtre, "CLASSE_OVERLAY", DataViewRowState.CurrentRows),
                               New DataView(p_Ds.CONFIG_CHAMPS, l_Filtre, "NUM_ORDER", DataViewRowState.CurrentRows))
    End Sub

    ''' <summary>
    ''' Round trip of two configurations. Only the first one has a field, and the two have different
    ''' overlay counts, so rows that got mixed between configurations would fail the counts.
    ''' </summary>
    <Fact>
    Public Sub Les_configurations_sont_enregistrees_relues_et_supprimees()
        Dim l_Donnees As New claDataConfigArtios(NouveauDossier())
        Dim l_Ds As New dsConfigArtios0
        ' The apostrophe in the name has to come back unchanged from the file and still be matched
        ' by ExistsLibelle.
        Dim l_Premiere As dsConfigArtios0.CONFIG_ARTIOSRow = Configuration(l_Ds, "L'atelier", 1)
        Dim l_Champ As dsConfigArtios0.CONFIG_CHAMPSRow = l_Ds.CONFIG_CHAMPS.InitNewRow(l_Premiere.NUM_CONFIG)
        l_Champ.NOM_CHAMP = "Client"
        l_Champ.FOR_LAYOUT = True
        l_Champ.ID_ARTIOS = 12
        l_Champ.CODE_ARTIOS = "CUST"
        l_Ds.CONFIG_CHAMPS.AddCONFIG_CHAMPSRow(l_Champ)
        Dim l_Seconde As dsConfigArtios0.CONFIG_ARTIOSRow = Configuration(l_Ds, "Bureau", 2)
        Enregistrer(l_Donnees, l_Ds, l_Premiere)
        Enregistrer(l_Donnees, l_Ds, l_Seconde)

        Dim l_Relu As New dsConfigArtios0
        Assert.True(l_Donnees.Load(l_Relu), l_Donnees.ErrorMsg)
        Assert.Equal(2, l_Relu.CONFIG_ARTIOS.Count)
        Dim l_Config As dsConfigArtios0.CONFIG_ARTIOSRow = l_Relu.CONFIG_ARTIOS.FindByNUM_CONFIG(l_Premiere.NUM_CONFIG)
        Assert.Equal("L'atelier", l_Config.NOM_ENV)
        Assert.Equal("with_letter", l_Config.REVISION_SEARCH)
        Assert.True(l_Config.MFG_SEARCH)
        Assert.Equal("Cotes 1", l_Config.GetCONFIG_OVERLAYSRows().Single().NAME_OVERLAY)
        Dim l_ChampRelu As dsConfigArtios0.CONFIG_CHAMPSRow = l_Config.GetCONFIG_CHAMPSRows().Single()
        Assert.Equal({"Client", "CUST"}, {l_ChampRelu.NOM_CHAMP, l_ChampRelu.CODE_ARTIOS})
        ' FOR_DESIGN is never set on the field, so it must come back as False.
        Assert.Equal({True, False}, {l_ChampRelu.FOR_LAYOUT, l_ChampRelu.FOR_DESIGN})
        Assert.Equal(12, CInt(l_ChampRelu.ID_ARTIOS))
        Assert.Equal(2, l_Relu.CONFIG_ARTIOS.FindByNUM_CONFIG(l_Seconde.NUM_CONFIG).GetCONFIG_OVERLAYSRows().Length)
        Assert.True(l_Relu.CONFIG_ARTIOS.ExistsLibelle("L'atelier"))
        ' Given its own NUM_CONFIG, the configuration check expects False for that configuration's
        ' own name. The field check below passes a number too, yet expects True within that
        ' configuration.
        Assert.False(l_Relu.CONFIG_ARTIOS.ExistsLibelle("L'atelier", l_Premiere.NUM_CONFIG))
        Assert.True(l_Relu.CONFIG_CHAMPS.ExistsLibelle("Client", l_Premiere.NUM_CONFIG))

        ' The reload goes into the already filled l_Relu, and Single only passes if Load replaces
        ' the earlier rows rather than adding to them.
        l_Donnees.Delete_Fichier(l_Premiere)
        Assert.True(l_Donnees.Load(l_Relu))
        Assert.Equal("Bureau", l_Relu.CONFIG_ARTIOS.Single().NOM_ENV)
    End Sub

    ''' <summary>
    ''' Saving the same configuration again must rewrite its file completely, not merge the new data
    ''' into the old entries.
    ''' </summary>
    <Fact>
    Public Sub Un_nouvel_enregistrement_ne_garde_pas_les_anciennes_entrees()
        Dim l_Donnees As New claDataConfigArtios(NouveauDossier())
        Dim l_Ds As New dsConfigArtios0
        Dim l_Config As dsConfigArtios0.CONFIG_ARTIOSRow = Configuration(l_Ds, "Atelier", 2)
        Enregistrer(l_Donnees, l_Ds, l_Config)
        ' Deletes the second overlay, "Cotes 2". The CurrentRows view then passes only one
        ' overlay, so an entry for overlay 2 left from the first save would make Single fail.
        l_Ds.CONFIG_OVERLAYS.Rows(1).Delete()
        Enregistrer(l_Donnees, l_Ds, l_Config)

        Dim l_Relu As New dsConfigArtios0
        Assert.True(l_Donnees.Load(l_Relu))
        Assert.Single(l_Relu.CONFIG_OVERLAYS)
    End Sub

    ''' <summary>
    ''' Writes a configuration file directly with claXmlIniManager, holding only the key nom.env in
    ''' section env. Load must still accept it, giving False and zero to the missing flag and
    ''' numbers.
    ''' </summary>
    <Fact>
    Public Sub Un_fichier_sans_les_cles_voluedit_ni_les_nombres_est_charge()
        Dim l_Dossier As String = NouveauDossier()
        Dim l_Fichier As New CalreVo.Kernel.claXmlIniManager
        l_Fichier.Load_ThisPath(IO.Path.Combine(l_Dossier, "artios.config.env.3.xml"))
        l_Fichier.SetValue("env", "nom.env", "Ancien")
        l_Fichier.Save()

        Dim l_Donnees As New claDataConfigArtios(l_Dossier)
        Dim l_Relu As New dsConfigArtios0
        Assert.True(l_Donnees.Load(l_Relu), l_Donnees.ErrorMsg)
        Dim l_Config As dsConfigArtios0.CONFIG_ARTIOSRow = l_Relu.CONFIG_ARTIOS.Single()
        Assert.Equal("Ancien", l_Config.NOM_ENV)
        Assert.False(l_Config.VOLUEDIT_IMAGE)
        Assert.Equal({0S, 0S, 0S}, {l_Config.VOLUEDIT_WIDTH, l_Config.OVERLAYS, l_Config.CUSTOM_FIELDS})
    End Sub

    ''' <summary>
    ''' Load reports failure through its return value and an exact ErrorMsg text. It tells an empty
    ''' directory name apart from a directory that does not exist, and Config_Directory can be
    ''' changed after construction.
    ''' </summary>
    <Fact>
    Public Sub Le_chargement_signale_un_repertoire_vide_ou_absent()
        Dim l_Ds As New dsConfigArtios0
        Dim l_Donnees As New claDataConfigArtios("")
        Assert.False(l_Donnees.Load(l_Ds))
        Assert.Equal("Le nom du répertoire est vide", l_Donnees.ErrorMsg)
        l_Donnees.Config_Directory = "/pas/de/repertoire"
        Assert.False(l_Donnees.Load(l_Ds))
        Assert.Equal("Le répertoire /pas/de/repertoire n'existe pas", l_Donnees.ErrorMsg)
    End Sub
End Class

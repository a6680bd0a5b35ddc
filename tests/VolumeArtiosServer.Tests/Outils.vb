Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: a fresh folder for the shared settings, and access to private members.</summary>
Public Module Outils
    Public Function NouveauDossier() As String
        Dim l_Dossier As String = Path.Combine(Path.GetTempPath(), "vas-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(l_Dossier)
        Return l_Dossier
    End Function

    ''' <summary>Points the shared settings file of this process at a new empty folder, and returns it.</summary>
    Public Function NouveauxParametres() As String
        CalreVo.Kernel.claXmlIniManager.CommonFolder = NouveauDossier()
        Return CalreVo.Kernel.claXmlIniManager.CommonFolder
    End Function

    ''' <summary>The activity log, where the server and the indexer write and the monitor's journal opens.</summary>
    Public Function CheminJournal() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                            "Volume", "Volume_Artios_Server", "Volume_Artios_Server_log.txt")
    End Function

    ''' <summary>Waits up to 5 seconds for what another process does, checking every 100 ms.</summary>
    Public Sub Attendre(ByVal p_Condition As Func(Of Boolean))
        For l_i As Integer = 1 To 50
            If p_Condition() Then Return
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Public Sub Ecrire(ByVal p_Objet As Object, ByVal p_Champ As String, ByVal p_Valeur As Object)
        p_Objet.GetType().GetField(p_Champ, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(p_Objet, p_Valeur)
    End Sub

    Public Function Lire(ByVal p_Objet As Object, ByVal p_Champ As String) As Object
        Return p_Objet.GetType().GetField(p_Champ, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p_Objet)
    End Function

    Public Function Appeler(ByVal p_Objet As Object, ByVal p_Methode As String, ParamArray p_Arguments() As Object) As Object
        Return p_Objet.GetType().GetMethod(p_Methode, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(p_Objet, p_Arguments)
    End Function
End Module

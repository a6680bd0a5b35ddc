' Stand-in for the product's indexing program, which is not in this repository: it records its run as a line
' in the activity log (Volume_Artios_Server_log.txt), in the folder that the monitor opens.
Imports System.IO

Module modIndexer
    Sub Main()
        Dim l_Dossier As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                                               My.Application.Info.CompanyName, My.Application.Info.ProductName)
        Directory.CreateDirectory(l_Dossier)
        File.AppendAllText(Path.Combine(l_Dossier, "Volume_Artios_Server_log.txt"),
                           Now.ToString("dd/MM/yyyy HH:mm:ss") & " i>Programme d'indexation lancé" & Environment.NewLine)
    End Sub
End Module

' Stand-in for the Windows service control manager, which Mono lacks (its ServiceController throws off Windows).
' Services are declared as files in the folder named by the environment variable SERVICE_STANDIN_FOLDER, one file
' a service, of lines "DisplayName=..." and "Command=..." (a shell command). A service is Running while the
' process that Start ran lives; Stop closes that process's standard input, which asks it to end.
Imports System.Diagnostics
Imports System.IO

Public Enum ServiceControllerStatus
    Stopped = 1
    StartPending = 2
    StopPending = 3
    Running = 4
    Paused = 7
End Enum

Public Class ServiceController
    Private Const ATTENTE_ARRET_MS As Integer = 10000
    ''' <summary>The processes started in this program, by display name.</summary>
    Private Shared ReadOnly _Processus As New Dictionary(Of String, Process)
    Private ReadOnly _Commande As String

    Private Sub New(ByVal p_DisplayName As String, ByVal p_Commande As String)
        DisplayName = p_DisplayName
        _Commande = p_Commande
    End Sub

    Public ReadOnly Property DisplayName As String

    Public Shared Function GetServices() As ServiceController()
        Dim l_Dossier As String = Environment.GetEnvironmentVariable("SERVICE_STANDIN_FOLDER")
        If String.IsNullOrEmpty(l_Dossier) OrElse Not Directory.Exists(l_Dossier) Then Return New ServiceController() {}
        Return (From l_Fichier In Directory.GetFiles(l_Dossier)
                Let l_Lignes = File.ReadAllLines(l_Fichier)
                Select New ServiceController(Valeur(l_Lignes, "DisplayName"), Valeur(l_Lignes, "Command"))).ToArray()
    End Function

    Private Shared Function Valeur(ByVal p_Lignes() As String, ByVal p_Nom As String) As String
        Dim l_Ligne As String = p_Lignes.FirstOrDefault(Function(l) l.StartsWith(p_Nom & "="))
        Return If(l_Ligne Is Nothing, "", l_Ligne.Substring(p_Nom.Length + 1).Trim())
    End Function

    Private Function ProcessusActif() As Process
        Dim l_Processus As Process = Nothing
        SyncLock _Processus
            If _Processus.TryGetValue(DisplayName, l_Processus) AndAlso l_Processus.HasExited Then l_Processus = Nothing
        End SyncLock
        Return l_Processus
    End Function

    Public ReadOnly Property Status As ServiceControllerStatus
        Get
            Return If(ProcessusActif() Is Nothing, ServiceControllerStatus.Stopped, ServiceControllerStatus.Running)
        End Get
    End Property

    ''' <summary>Runs the service's command with the arguments appended.</summary>
    Public Sub Start(ByVal p_Arguments() As String)
        If ProcessusActif() IsNot Nothing Then Throw New InvalidOperationException("Le service " & DisplayName & " est déjà démarré.")
        Dim l_Info As New ProcessStartInfo("/bin/sh") With {.UseShellExecute = False, .RedirectStandardInput = True}
        l_Info.Arguments = "-c ""exec " & (_Commande & " " & String.Join(" ", p_Arguments)).Replace("""", "\""") & """"
        SyncLock _Processus
            _Processus(DisplayName) = Process.Start(l_Info)
        End SyncLock
    End Sub

    ''' <summary>Asks the process to end and waits for it a bounded time.</summary>
    Public Sub [Stop]()
        Dim l_Processus As Process = ProcessusActif()
        If l_Processus Is Nothing Then Throw New InvalidOperationException("Le service " & DisplayName & " n'est pas démarré.")
        l_Processus.StandardInput.Close()
        If Not l_Processus.WaitForExit(ATTENTE_ARRET_MS) Then Throw New TimeoutException("Le service " & DisplayName & " ne s'est pas arrêté.")
    End Sub

    Public Sub Close()
    End Sub
End Class

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports CalreVo.Kernel
Imports Volume_Artios_Server

''' <summary>
''' The monitor's main window, watching the server stand-in declared as the service Volume_Artios_Server, with
''' shared settings of its own (a free loopback port) and started through the window's own Start button.
''' </summary>
Public Class MoniteurDeTest
    Implements IDisposable

    ''' <summary>
    ''' A free loopback port is chosen at construction, written to the settings and used by every
    ''' client connection.
    ''' </summary>
    Public ReadOnly Port As Integer
    Public ReadOnly Form As frmMain

    Public Sub New(ByVal p_Licences As Integer, ByVal p_Demarrer As Boolean)
        Dim l_Dossier As String = NouveauxParametres()
        ' Child processes inherit the environment, so the server started later sees the same
        ' folder as this process.
        Environment.SetEnvironmentVariable("CALREVO_COMMON_FOLDER", l_Dossier)
        Environment.SetEnvironmentVariable("SERVICE_STANDIN_FOLDER", l_Dossier)
        ' Binding port 0 lets the system pick a free port; the listener is stopped at once so the
        ' server can bind that port itself.
        Dim l_Ecoute As New TcpListener(IPAddress.Loopback, 0)
        l_Ecoute.Start()
        Port = CType(l_Ecoute.LocalEndpoint, IPEndPoint).Port
        l_Ecoute.Stop()
        Dim l_Parametres As New claGlobalSettings
        l_Parametres.Load()
        l_Parametres.Artios_Listening_port = Port
        l_Parametres.Artios_Config_Directory = l_Dossier
        l_Parametres.Save()
        Dim l_Serveur As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Volume_Artios_Server.exe")
        ' The descriptor gives the service name and the command that runs the server under mono
        ' with the licence count passed by the caller.
        File.WriteAllLines(Path.Combine(l_Dossier, "Volume_Artios_Server.service"),
                           {"DisplayName=Volume_Artios_Server", "Command=mono " & l_Serveur & " /licences:" & p_Licences})
        Form = New frmMain()
        If p_Demarrer Then
            ' The click returns before the server is necessarily listening, so the constructor
            ' then waits for the port to accept connections.
            Appeler(Form, "btn_Start_Click", Nothing, EventArgs.Empty)
            AttendrePort()
        End If
    End Sub

    ''' <summary>
    ''' Tries up to 100 connections 200 ms apart, about 20 seconds in all, and throws if none
    ''' succeeds; returning inside Using still closes the probe.
    ''' </summary>
    Private Sub AttendrePort()
        For l_i As Integer = 1 To 100
            Try
                Using l_Client As New TcpClient("127.0.0.1", Port)
                    Return
                End Using
            Catch
                Threading.Thread.Sleep(200)
            End Try
        Next
        Throw New TimeoutException("Le serveur n'écoute pas sur le port " & Port)
    End Sub

    ''' <summary>A client workstation connected with 001; its TCP session holds the licence until closed.</summary>
    Public Function Connecter(ByVal p_Protocole As claProtocoleClientArtios, ByRef p_Reponse As String) As ClaTcpClient
        Dim l_Client As New ClaTcpClient With {.Nom_serveur = "localhost", .Numero_Port = Port}
        ' The client's error text is the assertion message, so a failed connection shows its
        ' cause.
        Assert.True(l_Client.Connexion_Serveur(), l_Client.Message_Erreur)
        ' 0303001 is the connection request; its raw reply goes back through p_Reponse for the
        ' caller to check or decode.
        Assert.True(l_Client.Envoi_Demande_Client(p_Protocole.Format_Demande_Client("0303001")))
        Assert.True(l_Client.Lire_Reponse_Serveur(p_Reponse))
        Return l_Client
    End Function

    Public Shared Function Protocole(ByVal p_Poste As String) As claProtocoleClientArtios
        ' Each call makes a new GUID; versions 2.1.5 are what the connections window shows as 2.1.
        Return New claProtocoleClientArtios(New ClaLocalisation, 0) With {
            .Id_GUID = Guid.NewGuid().ToString(), .VL1 = 2, .VL2 = 1, .VL3 = 5, .Id_Poste = p_Poste, .Id_User = "jdoe"}
    End Function

    Public Function Messages() As String()
        Return Form.lvw_Messages.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stop is called only when its button is enabled, so a monitor that was never started is
        ' not stopped.
        If Form.btn_Stop.Enabled Then Appeler(Form, "btn_Stop_Click", Nothing, EventArgs.Empty)
        Form.Dispose()
    End Sub
End Class

' Stand-in for the Volume Artios Server service's program, which is not in this repository: the server that the
' monitor watches. It listens on the port of the shared settings, gives licences to client workstations, and
' answers the monitor's requests (claSessionClient). It runs until its standard input ends.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module modServeur

    Private Const NOM_SOURCE As String = "Volume_Artios_Server"
    Private Const NB_MESSAGES_MAX As Integer = 100

    ''' <summary>Guards the licences, the messages and the activity log, shared by the session threads.</summary>
    Private ReadOnly _Verrou As New Object
    Private _oListener As TcpListener
    Private _Port As Integer
    ''' <summary>One slot per licence; Nothing marks a free licence.</summary>
    Private _tabConnexions() As claConnexion
    ''' <summary>Newest first.</summary>
    Private ReadOnly _lstMessages As New List(Of claMessage)
    Private _Chemin_Journal As String
    Private _Mode_Trace As Boolean = False

    Private Class claMessage
        Public Horodatage As Date
        Public Type As String
        Public Texte As String
    End Class

    Public Function Main(ByVal p_Arguments() As String) As Integer

        Dim l_oSettings As New claGlobalSettings
        Dim l_oConfig As claDataConfigArtios
        Dim l_ds As New dsConfigArtios0
        Dim l_Nb_Licences As Integer = 5
        Dim l_Dossier As String

        ' Other arguments, such as the "-w0" of the monitor's service start, are ignored.
        For Each l_Argument As String In p_Arguments
            If l_Argument.StartsWith("/licences:", StringComparison.OrdinalIgnoreCase) Then
                l_Nb_Licences = CInt(l_Argument.Substring("/licences:".Length))
            End If
        Next
        ReDim _tabConnexions(l_Nb_Licences - 1)

        ' The activity log sits in the folder that the monitor opens.
        l_Dossier = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                                 My.Application.Info.CompanyName, My.Application.Info.ProductName)
        Directory.CreateDirectory(l_Dossier)
        _Chemin_Journal = Path.Combine(l_Dossier, "Volume_Artios_Server_log.txt")

        l_oSettings.Load()
        _Port = l_oSettings.Artios_Listening_port
        _oListener = New TcpListener(IPAddress.Loopback, _Port)
        _oListener.Start()
        Ecrire_Evenement("Service Volume_Artios_Server démarré")
        Ajouter_Message("i", "$", "")

        l_oConfig = New claDataConfigArtios(l_oSettings.Artios_Config_Directory)
        If l_oConfig.Load(l_ds) Then
            Ajouter_Message("i", "", l_ds.CONFIG_ARTIOS.Rows.Count & " configuration(s) Artios chargée(s)")
        Else
            Ajouter_Message("?", "", l_oConfig.ErrorMsg)
        End If

        Call New Thread(AddressOf Accepter_Sessions) With {.IsBackground = True}.Start()

        ' The service stand-in that starts this program closes its standard input to stop it.
        Do While Console.In.ReadLine() IsNot Nothing
        Loop

        _oListener.Stop()
        Ajouter_Message("i", "", "Service Volume_Artios_Server arrêté")
        Ecrire_Evenement("Service Volume_Artios_Server arrêté")
        Return 0

    End Function

    Private Sub Accepter_Sessions()
        Dim l_oSession As claSessionClient
        Try
            Do
                l_oSession = New claSessionClient(_oListener.AcceptTcpClient())
                Call New Thread(AddressOf l_oSession.Executer) With {.IsBackground = True}.Start()
            Loop
        Catch
            ' The listener was stopped.
        End Try
    End Sub

    ''' <summary>Entry under the source Volume_Artios_Server in the Application event log, when there is one.</summary>
    Private Sub Ecrire_Evenement(ByVal p_Texte As String)
        Try
            If Not EventLog.SourceExists(NOM_SOURCE) Then
                EventLog.CreateEventSource(NOM_SOURCE, "Application")
            End If
            EventLog.WriteEntry(NOM_SOURCE, p_Texte, EventLogEntryType.Information)
        Catch
        End Try
    End Sub

    ''' <summary>Appends the line, after the date and time, to the activity log.</summary>
    Public Sub Ecrire_Journal(ByVal p_Ligne As String)
        SyncLock _Verrou
            File.AppendAllText(_Chemin_Journal, Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & p_Ligne & Environment.NewLine)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Records a message for request 005 and in the activity log: p_Type is "?", "!" or "i", p_Marqueur one of
    ''' "$", "+", "=", "-", "#" or empty for a plain message.
    ''' </summary>
    Private Sub Ajouter_Message(ByVal p_Type As String, ByVal p_Marqueur As String, ByVal p_Texte As String)
        Dim l_oMessage As New claMessage With {.Horodatage = Now, .Type = p_Type, .Texte = p_Marqueur & p_Texte.Replace(";", ",")}
        SyncLock _Verrou
            _lstMessages.Insert(0, l_oMessage)
            If _lstMessages.Count > NB_MESSAGES_MAX Then
                _lstMessages.RemoveAt(NB_MESSAGES_MAX)
            End If
            Ecrire_Journal(l_oMessage.Type & ">" & l_oMessage.Texte)
        End SyncLock
    End Sub

    ''' <summary>Answer to 005: "i@10:32>+POSTE1 (jdoe);i@10:30>$", newest first.</summary>
    Public Function Lire_Messages() As String
        Dim l_lstChaines As New List(Of String)
        Dim l_Jour As String
        SyncLock _Verrou
            For Each l_oMessage As claMessage In _lstMessages
                If l_oMessage.Horodatage.Date = Today Then
                    l_Jour = "@"
                ElseIf l_oMessage.Horodatage.Date = Today.AddDays(-1) Then
                    l_Jour = "&"
                Else
                    l_Jour = "<" & l_oMessage.Horodatage.ToShortDateString & " "
                End If
                l_lstChaines.Add(l_oMessage.Type & l_Jour & l_oMessage.Horodatage.ToString("HH:mm") & ">" & l_oMessage.Texte)
            Next
        End SyncLock
        Return String.Join(";", l_lstChaines)
    End Function

    ''' <summary>Answer to 004: version;update;port;number of licences;trace.</summary>
    Public Function Lire_Infos() As String
        With My.Application.Info.Version
            Return .Major & "." & .Minor & "." & .Build & ";0;" & _Port & ";" & _tabConnexions.Length & ";" & If(_Mode_Trace, "1", "0")
        End With
    End Function

    Public ReadOnly Property Mode_Trace As Boolean
        Get
            Return _Mode_Trace
        End Get
    End Property

    Public Sub Basculer_Mode_Trace(ByVal p_Actif As Boolean)
        _Mode_Trace = p_Actif
        Ajouter_Message("i", "", If(p_Actif, "Mode trace activé", "Mode trace désactivé"))
    End Sub

    ''' <summary>Gives the connection the first free licence; False, with a refusal message, when none is free.</summary>
    Public Function Prendre_Licence(ByVal p_oConnexion As claConnexion) As Boolean
        Dim l_Index As Integer
        SyncLock _Verrou
            l_Index = Array.IndexOf(_tabConnexions, Nothing)
            If l_Index = -1 Then
                Ajouter_Message("!", "#", p_oConnexion.Libelle)
                Return False
            End If
            _tabConnexions(l_Index) = p_oConnexion
            ' The connection that takes the last licence is marked "=".
            If Array.IndexOf(_tabConnexions, Nothing) = -1 Then
                Ajouter_Message("!", "=", p_oConnexion.Libelle)
            Else
                Ajouter_Message("i", "+", p_oConnexion.Libelle)
            End If
        End SyncLock
        Return True
    End Function

    Public Sub Liberer_Licence(ByVal p_oConnexion As claConnexion)
        SyncLock _Verrou
            _tabConnexions(Array.IndexOf(_tabConnexions, p_oConnexion)) = Nothing
            Ajouter_Message("i", "-", p_oConnexion.Libelle)
        End SyncLock
    End Sub

    ''' <summary>Answer to 006: the connection of licence p_Num (1-based), or "" for a free licence.</summary>
    Public Function Lire_Connexion(ByVal p_Num As Integer) As String
        Dim l_oConnexion As claConnexion = Nothing
        SyncLock _Verrou
            If p_Num >= 1 AndAlso p_Num <= _tabConnexions.Length Then
                l_oConnexion = _tabConnexions(p_Num - 1)
            End If
        End SyncLock
        If l_oConnexion Is Nothing Then
            Return ""
        End If
        With l_oConnexion
            Return .Poste & ";" & .Utilisateur & ";" & .VL1 & ";" & .VL2 & ";" &
                   .Date_Connexion.ToString("dd/MM/yyyy HH:mm:ss") & ";" & .Dernier_Contact.ToString("dd/MM/yyyy HH:mm:ss")
        End With
    End Function

End Module

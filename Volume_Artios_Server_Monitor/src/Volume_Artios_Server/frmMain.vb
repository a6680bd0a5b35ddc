' Runs a tray monitor for the Volume_Artios_Server Windows service: it finds the service by
' display name, shows its state, starts and stops it, and asks the server on this machine over TCP
' for general information, console messages and per-licence connection states. Several user
' actions end in Formulaire_Rafraichir, which calls Service_Check to reset the status flags,
' buttons and labels, and then either lists the service's Application event log entries or queries
' the server and decodes its semicolon-separated message string into the list view. Service_Check
' leaves a ServiceController in _oServiceController, and the caller must release it with
' Service_Close_Controller. Closing the window only hides it behind the notification icon; a
' Windows shutdown, the tray Quit item or a failed start-up lets the close go through.
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports Volume_Artios_Server_AppData
Imports CalreVo.Kernel
Imports System.ServiceProcess
Imports System.Management

Namespace Volume_Artios_Server
''' <summary>
''' All handlers below share the fields of this class. The start and stop polling loops pump
''' messages with Application.DoEvents while they wait, so a click can run during a query; the TCP
''' exchanges guard against that with _Flag_Interro_en_cours.
''' </summary>
Public Class frmMain

#Region " Déclarations de variables "

    ''' <summary>
    ''' Settings bag created in Formulaire_Initialiser. It supplies the localiser, the global
    ''' settings (listening port, config directory), the licence count and the user profile that
    ''' goes into every request frame.
    ''' </summary>
    Private _oBag As claBag
    Private _oLocal As ClaLocalisation
    Private _oWinMain As claWinMain
    Private _frmConnexions As frmConnexions

    ''' <summary>
    ''' Set only by Service_Check, which first resets all three flags to False: installed when a
    ''' service with the expected display name exists; running for Running or Paused; pending for
    ''' StartPending, StopPending or any other transient status.
    ''' </summary>
    Private _Flag_Service_Installe As Boolean = False
    Private _Flag_Service_Running As Boolean = False
    Private _Flag_Service_Pending As Boolean = False
    ''' <summary>
    ''' Chooses what Formulaire_Rafraichir shows: True lists the service's event log entries, False
    ''' decodes the server's message string.
    ''' </summary>
    Private _Flag_Voir_Evenements_Service As Boolean = False
    ''' <summary>
    ''' Re-entry guard for the two TCP routines. It is set before connecting and cleared on every
    ''' exit path, so a second request started while one is running returns at once.
    ''' </summary>
    Private _Flag_Interro_en_cours As Boolean = False
    ''' <summary>
    ''' Mirrors the server's trace mode. It changes only when the general-information reply is
    ''' parsed, never when the user clicks the toggle.
    ''' </summary>
    Private _Flag_Mode_Trace As Boolean = False

    ''' <summary>
    ''' Client for the server on this machine; the name and port are set at start-up, and the port
    ''' is set again after each service start.
    ''' </summary>
    Private _oClientTCP As ClaTcpClient
    ''' <summary>
    ''' Controller kept by the last Service_Check, or Nothing after Service_Close_Controller.
    ''' Service_Demarrer and Service_Arreter read it, so a fresh check must come first.
    ''' </summary>
    Private _oServiceController As ServiceController

    ''' <summary>
    ''' Localised words cached each time the message list is rebuilt, so Console_Decompacter_Message
    ''' doesn't call the localiser once per line.
    ''' </summary>
    Private _Text_Today As String
    Private _Text_Yesterday As String
    Private _Text_Connecte As String
    Private _Text_Deconnecte As String

    ''' <summary>
    ''' Raw reply to the general-information request, handed to Service_Afficher_Infos and to the
    ''' connections window.
    ''' </summary>
    Private _Chaine_Infos As String = ""
    Private _Chaine_Connexion As String = ""
    ''' <summary>
    ''' Semicolon-separated console messages. A successful read replaces the whole string; on a
    ''' failure an entry starting with "?" is put in front, so error entries build up at the start
    ''' until the next successful read.
    ''' </summary>
    Private _Chaine_Messages As String = ""
    ''' <summary>
    ''' Copy of the message string last drawn in the list view. The list is rebuilt only when the
    ''' string changes; it is cleared whenever the view is emptied or switched to event log entries,
    ''' so the next messages view redraws.
    ''' </summary>
    Private _Derniere_chaine_messages As String = ""

    ''' <summary>
    ''' Quit requests from the tray menu and the File menu. FormClosing lets the close through only
    ''' for the tray flag; it resets the File menu flag but doesn't test it.
    ''' </summary>
    Private _pop_Quitter_clic As Boolean = False
    Private _mnu_Quitter_clic As Boolean = False
    ''' <summary>
    ''' Set when start-up fails so that FormClosing lets the window close instead of hiding it.
    ''' </summary>
    Private _Arret_Immediat As Boolean = False

#End Region

#Region " Initialisation du formulaire "

    ' -----------------------------------------------------------
    ' NAME : New
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _oWinMain = New claWinMain()
        ' Sends unhandled exceptions from the UI thread to claWinMain.OnApplicationError. It is
        ' wired before any other initialisation so that errors during set-up are caught too.
        AddHandler Application.ThreadException, AddressOf _oWinMain.OnApplicationError

        ' Runs the whole set-up from the constructor, after the designer controls exist, because
        ' the localisation and refresh steps write to those controls.
        Formulaire_Initialiser()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Formulaire_Initialiser
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Public Sub Formulaire_Initialiser()

        ' The bag must be built before the localiser is taken from it and before the global
        ' settings are loaded below.
        _oBag = New claBag()
        _oLocal = _oBag.Local()
        _oClientTCP = New ClaTcpClient()

        ' Charger les Global Settings
        _oBag.GlobalSettings.Load()

        ' The monitor always talks to the server on the machine it runs on, at the port read from
        ' the global settings.
        _oClientTCP.Nom_serveur = Environment.MachineName
        _oClientTCP.Numero_Port = _oBag.GlobalSettings.Artios_Listening_port

        ' When application initialisation fails, the flag is raised before End so that FormClosing
        ' does not cancel the exit.
        If (_oWinMain.Initialiser_Application(_oBag) = False) Then
            _Arret_Immediat = True
            End
        End If

        ' Labels are localised before Formulaire_Configurer, which reads button state and writes
        ' status text.
        Formulaire_Localiser()
        Formulaire_Configurer()

        ' Background start: the form is shown and then minimised, which makes frmMain_SizeChanged
        ' hide it, leaving only the notification icon. A normal start shows a fixed dialog in the
        ' taskbar.
        If (_oWinMain.Argument_Background) Then
            Me.Show()
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
            Me.ShowInTaskbar = False
            Me.WindowState = FormWindowState.Minimized
        Else
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.ShowInTaskbar = True
            Me.WindowState = FormWindowState.Normal
        End If

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Formulaire_Localiser
    '
    ' PURPOSE : Localiser le formulaire
    ' -----------------------------------------------------------
    Private Sub Formulaire_Localiser()

        ' Each caption comes from GetText with the French wording as text; an extra argument fills
        ' the %1 placeholder, as the About item below does with the product name.
        mnut_Fichier.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Fichier")
        mnu_Messages.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Afficher les messages du serveur")
        mnu_Evenements.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Afficher les évenements du service")
        mnu_Connexions.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Etat des connexions") & "..."
        mnu_Indexer.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Lancer le programme d'indexation")
        mnu_AfficherJournalActivite.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Voir le journal d'activité") & "..."
        mnu_ModeVerbeux.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Mode verbeux")
        mnu_Configuration.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Configurer") & "..."
        mnu_Quitter.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Fermer")

        mnu_Doc_VAS_Admin.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Voir la documentation administrateur") & " Volume Artios Server..."
        mnu_Doc_VAS_User.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Voir la documentation utilisateur") & " Volume Artios Server..."

        mnu_APropos.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "A propos de %1...", "Volume Artios Server Monitor")

        ' The tray console item and the icon tooltip use the fixed product name and are not
        ' localised.
        ts_pop_Console.Text = "Volume Artios Server Monitor"
        ts_pop_Config.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Configurer %1...", "Volume Artios Server")
        ts_pop_Apropos.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "A propos de %1...", "Volume Artios Server Monitor")
        ts_pop_Quitter.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Quitter %1", "Volume Artios Server Monitor")

        btn_Start.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Démarrer le service")
        btn_Stop.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Arrêter le service")
        btn_Rafraichir.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Rafraîchir")
        btn_Connexions.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Etat des connexions") & "..."
        btn_Journal.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Ouvrir journal complet")

        rad_Messages.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Messages du serveur")
        rad_Evenements.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Evenements du service")

        NotifyIcon.Text = "Volume Artios Server Monitor"

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Formulaire_Configurer
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Public Sub Formulaire_Configurer()

        ' Mettre à jour le titre du formulaire
        Formulaire_Mettre_A_Jour_Titre()

        ' Eviter d'afficher la sélection de data Set
        mnut_Maint.Visible = False

        ' Créer colonnes grille
        Console_Creer_colonnes_grille()

        ' The message view is the default on start; the radio button is checked to match the flag.
        _Flag_Voir_Evenements_Service = False
        rad_Messages.Checked = True

        ' Refresh comes before layout because the refresh may read the server's trace mode, which
        ' Formulaire_Agencer then reflects in the button text and the menu check mark.
        Formulaire_Rafraichir()
        Formulaire_Agencer()

        ' Focus goes to whichever of Start or Stop Service_Check left enabled. When the service is
        ' missing or pending, both are disabled and Stop gets the focus call.
        If (btn_Start.Enabled = True) Then
            btn_Start.Focus()
        Else
            btn_Stop.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Brings the status bar, the trace button text and the menu check mark into line with
    ''' _Flag_Mode_Trace. The button offers the opposite action: when trace is on it reads "disable
    ''' verbose mode".
    ''' </summary>
    Private Sub Formulaire_Agencer()

        Formulaire_Mettre_A_Jour_Infos_Barre_Status()

        If (_Flag_Mode_Trace = True) Then
            btn_Verbeux.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Désactiver mode verbeux")
            mnu_ModeVerbeux.Checked = True
        Else
            btn_Verbeux.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Activer mode verbeux")
            mnu_ModeVerbeux.Checked = False
        End If

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Formulaire_Rafraichir
    '
    ' PURPOSE : Rafraichir le formulaire, interroger le service en tempos réel
    ' -----------------------------------------------------------
    Public Sub Formulaire_Rafraichir()

        ' Vérifier le status du service et son installation
        If (_Flag_Voir_Evenements_Service = True) Then
            ' In the event log view the service state is still checked so the buttons and the
            ' status label stay current. The controller is released right away because only the
            ' event log is read.
            Service_Check()
            Service_Close_Controller()
            Console_Voir_Evenements_Service()
        Else
            ' The server is queried only when Service_Check reports Running or Paused. Otherwise
            ' the message string is emptied, so the list is cleared instead of showing stale
            ' lines.
            If (Service_Check = True) Then
                Service_Interroger_Serveur_VAS()
            Else
                _Chaine_Messages = ""
            End If
            ' Released in both branches; the query itself does not use the controller.
            Service_Close_Controller()
            Console_Voir_Messages_Serveur()
        End If

        ' The connections window needs a running server to answer, so both of its entry points
        ' follow the running flag.
        If (_Flag_Service_Running = True) Then
            mnu_Connexions.Enabled = True
            btn_Connexions.Enabled = True
        Else
            mnu_Connexions.Enabled = False
            btn_Connexions.Enabled = False
        End If

    End Sub

    ' -----------------------------------------------------------
    ' NAME : frmMain_FormClosing
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Start-up failure and Windows shutdown must really close the form; cancelling them would
        ' block the exit.
        If (_Arret_Immediat = True) Then Exit Sub

        If (e.CloseReason = CloseReason.WindowsShutDown) Then Exit Sub

        ' Only the tray menu's Quit ends the program. Any other close, including the window's
        ' close box and the File menu item, falls through and hides the window.
        If (_pop_Quitter_clic = True) Then
            Exit Sub
        End If

        ' Same look as a background start. Minimising raises SizeChanged, which hides the form.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.ShowInTaskbar = False
        Me.WindowState = FormWindowState.Minimized

        ' Cancelling keeps the form and its timers and handlers alive behind the notification
        ' icon. Both quit flags are then reset so that a later close starts from a clean state.
        e.Cancel = True
        _mnu_Quitter_clic = False
        _pop_Quitter_clic = False

    End Sub

#End Region


#Region " Actions utilisateur "

    ' -----------------------------------------------------------
    ' NAME : Action_Basculer_Mode_Trace
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Action_Basculer_Mode_Trace()

        ' Only sends the toggle request. The new mode becomes visible after the refresh re-reads
        ' the server's general information; the layout call then updates the button, the menu and
        ' the status bar.
        Service_Basculer_Mode_Trace()

        Formulaire_Rafraichir()
        Formulaire_Agencer()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Action_Afficher_Journal_Activite
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Action_Afficher_Journal_Activite()

        Dim l_Path_File As String
        Dim l_Chaine As String
        Dim l_Titre As String
        Dim l_Programme As String

        ' Créer le folder si nécessaire
        l_Chaine = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), My.Application.Info.CompanyName)
        l_Chaine = Path.Combine(l_Chaine, My.Application.Info.ProductName)
        ' Dir returns an empty string when no folder of that name exists.
        If (Dir(l_Chaine, FileAttribute.Directory) = "") Then
            MkDir(l_Chaine)
        End If

        ' Récupérer le chemin du fichier log
        l_Path_File = Path.Combine(l_Chaine, "Volume_Artios_Server_log.txt")

        ' Si le fichier n'existe pas afficher un avertissement.
        If (My.Computer.FileSystem.FileExists(l_Path_File) = False) Then
            ' A missing log file only means the service has not written yet, so an information box
            ' is shown instead of opening an empty editor.
            l_Titre = _oLocal.GetText(Asy.IdRes, "_#0000", "Journal d'activité")
            l_Chaine = _oLocal.GetText(Asy.IdRes, "_#0000", "Le journal d'activité n'a pas encore été créé.")
            MsgBox(l_Chaine, vbInformation + vbOKOnly, l_Titre)
            Exit Sub
        End If

        ' Afficher le fichier log
        l_Programme = "notepad.exe " & l_Path_File
        ' Opens the log in Notepad with normal focus. The path is appended after a space without
        ' quotes.
        Shell(l_Programme, vbNormalFocus)

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Action_Afficher_Apropos
    '
    ' PURPOSE : Afficher la fenêtre fenêtre "A propos de"
    ' -----------------------------------------------------------
    Private Sub Action_Afficher_Apropos()

        Dim l_frm As frmAProposDe
        Dim l_Lic As claLicenceManager

        ' Licence fields are fixed placeholders; the manager serves here only to carry the product
        ' name and version for the About box.
        l_Lic = New claLicenceManager()
        With l_Lic
            .LIC_IL = 0
            .LIC_VL = 0
            .LIC_CLV = "0000"
            .LIC_NbParties = 0
            .LIC_AvecCRCE = False
            .Nom_Produit = "Volume Artios Server"
            ' Version shown as Major.Minor.Revision.Build, where Revision comes from a string
            ' resource instead of the assembly version. The window title uses only the first three
            ' parts.
            .Nom_Version = My.Application.Info.Version.Major & "." & _
                My.Application.Info.Version.Minor & "." & _
                My.Resources.Revision & "." & _
                My.Application.Info.Version.Build
            .LIC_CEV = "0000"
            .Texte_Application = "Volume Artios Server Monitor"
        End With

        ' The second argument is passed as False; its effect lies inside frmAProposDe.
        l_frm = New frmAProposDe(l_Lic, False)
        With l_frm
            .Texte_Copyright = "2009-" & Today.Year.ToString
            .DicUrl.Add(l_Lic.Nom_Produit, "www.vendor.example")
            .Logo = My.Resources.Images.vasm64
            .IconPng = My.Resources.Images.vasm64
        End With

        ' Shown modally and disposed right after, because a new dialog is built on each call.
        l_frm.ShowDialog()
        l_frm.Dispose()

    End Sub

#End Region


#Region " Console de message "

    ' -----------------------------------------------------------
    ' NAME : Formulaire_Mettre_A_Jour_Titre
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Formulaire_Mettre_A_Jour_Titre()

        ' Title uses Major.Minor from the assembly and the revision from the resource string,
        ' without the build number.
        Me.Text = "Volume Artios Server Monitor " & _
            My.Application.Info.Version.Major & "." & _
            My.Application.Info.Version.Minor & "." & _
            My.Resources.Revision

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Formulaire_Mettre_A_Jour_Infos_Barre_Status
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Public Sub Formulaire_Mettre_A_Jour_Infos_Barre_Status()

        '..Console
        bar_Status_pan_1.Text = ""

        '3 : Mode trace (Verbeux)
        If (_Flag_Mode_Trace = True) Then
            ' Status bar panel 3 shows a bracketed VERBEUX tag only while the server reports trace
            ' mode; panel 0 is written by Service_Check and panel 1 is cleared.
            bar_Status_pan_3.Text = "[ " & _oLocal.GetText(Asy.IdRes, "_#0000", "VERBEUX") & " ]"
        Else
            bar_Status_pan_3.Text = ""
        End If

    End Sub

#End Region


#Region " Gestion du formulaire "

    ' -----------------------------------------------------------
    ' NAME : frmMain_KeyDown
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub frmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+F10 toggles the server's trace mode, the same as the verbose button and menu item.
        If e.Control Then
            Select Case e.KeyCode

                Case Keys.F10
                    Action_Basculer_Mode_Trace()

            End Select

        End If

    End Sub

    ' -----------------------------------------------------------
    ' NAME : frmMain_SizeChanged
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub frmMain_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        ' Any minimise, whether by the user, by closing or by a background start, hides the form
        ' so that it lives only in the notification icon. The tray handlers show it again.
        If (Me.WindowState = FormWindowState.Minimized) Then
            Me.Hide()
        End If

    End Sub

#End Region


#Region " Actions "

    ' -----------------------------------------------------------
    ' NAME : Action_Configurer
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Public Sub Action_Configurer(Erreur_Demarrage As Boolean)

        Dim l_frm As frmConfig

        ' A new configuration window is opened in modification mode each time. Erreur_Demarrage is
        ' True when Service_Demarrer calls because the config directory is empty or missing.
        l_frm = New frmConfig(_oBag)
        l_frm.Formulaire_Configurer(eModeSaisie.Modification, Erreur_Demarrage)
        ' Shown modeless, so Service_Demarrer returns before the user saves; the service has to be
        ' started again afterwards.
        l_frm.Show()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Action_Afficher_connexions
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Action_Afficher_connexions()

        ' Reuses the open connections window. If Show throws, for example because the user closed
        ' and disposed it, the reference is dropped and a new window is built below.
        If (_frmConnexions IsNot Nothing) Then
            Try
                _frmConnexions.WindowState = FormWindowState.Normal
                _frmConnexions.Show()
            Catch
                _frmConnexions = Nothing
            End Try
        End If

        ' A new window starts empty, so the server is queried right away; because _frmConnexions
        ' is now set, the query also reads each licence's connection.
        If (_frmConnexions Is Nothing) Then
            _frmConnexions = New frmConnexions(_oBag)
            _frmConnexions.Show()
            Service_Interroger_Serveur_VAS()
        End If

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Action_Indexer
    '
    ' PURPOSE : Démarrer le programmme d'indexation
    ' -----------------------------------------------------------
    Private Sub Action_Indexer()

        Dim l_Programme As String

        ' The indexer is expected next to the monitor's executable and starts hidden; nothing
        ' waits for it to finish.
        l_Programme = Path.Combine(My.Application.Info.DirectoryPath(), "volume_artios_indexer.exe")
        Shell(l_Programme, vbHide)

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Action_Ouvrir_Doc
    '
    ' PURPOSE : Ouvrir la documentation en décendant les niveaux de langages.
    ' -----------------------------------------------------------
    Private Sub Action_Ouvrir_Doc(p_Fichier As String, p_Extension As String)

        Dim l_Path_Doc As String

        ' Looks first for the document in the current UI language, then falls back to French.
        ' Example: language "en" and file "doc\VAS_User_" try StartupPath\doc\VAS_User_en.pdf,
        ' then StartupPath\doc\VAS_User_fr.pdf.
        l_Path_Doc = Application.StartupPath & "\" & p_Fichier & _oLocal.Language & p_Extension
        If (My.Computer.FileSystem.FileExists(l_Path_Doc) = True) Then
            Try
                ' Opens the file with its associated program. A failure to launch is ignored, and
                ' the search still stops here because the file exists.
                Process.Start(l_Path_Doc)
            Catch
            End Try
            Exit Sub
        End If

        l_Path_Doc = Application.StartupPath & "\" & p_Fichier & "fr" & p_Extension
        If (My.Computer.FileSystem.FileExists(l_Path_Doc) = True) Then
            Try
                Process.Start(l_Path_Doc)
            Catch
            End Try
            Exit Sub
        End If

        ' Only reached when neither file exists; the message names the French path, the last one
        ' tried.
        MsgBox(_oLocal.GetText(Asy.IdRes, "_#0000", "Le fichier de documentation '%1' n'existe pas.", l_Path_Doc), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Volume Artios Server Monitor")

    End Sub

#End Region


#Region " Service "


    ' -----------------------------------------------------------
    ' NAME : Service_Check
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Public Function Service_Check() As Boolean

        Dim l_ListeServices As ServiceController()
        Dim l_ServiceController As ServiceController
        Dim l_Ex As Exception

        ' Flags are reset first, so any early exit leaves the form treating the service as not
        ' installed, not running and not pending.
        _Flag_Service_Installe = False
        _Flag_Service_Running = False
        _Flag_Service_Pending = False

        ' Releases the controller from an earlier check before the field may be overwritten.
        Service_Close_Controller()

        Try
            ' When the service list cannot be read, both buttons are disabled and the exception
            ' text becomes the message string so the console shows it.
            l_ListeServices = ServiceController.GetServices()
        Catch l_Ex
            lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "L'interrogation des services a échoué.")
            lbl_Statut.BackColor = Color.Salmon
            btn_Start.Enabled = False
            btn_Stop.Enabled = False
            _Chaine_Messages = l_Ex.ToString()
            Return True
        End Try

        ' Matching is on the display name, not the service name. The first match is kept as
        ' _oServiceController; the other controllers in the list are not closed.
        For Each l_ServiceController In l_ListeServices

            If (l_ServiceController.DisplayName = "Volume_Artios_Server") Then
                _Flag_Service_Installe = True
                _oServiceController = l_ServiceController
                Exit For
            End If

        Next

        ' Status is read once from the kept controller. Each branch enables Start only when
        ' stopped, Stop only when running or paused, and neither while a change is pending.
        If (_Flag_Service_Installe = True) Then

            Select Case _oServiceController.Status

                Case (ServiceControllerStatus.Stopped)
                    btn_Start.Enabled = True
                    btn_Stop.Enabled = False
                    lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service est arrêté.")
                    lbl_Statut.BackColor = Color.Salmon

                ' Paused counts as running, so the server is still queried and the connections
                ' window stays available.
                Case (ServiceControllerStatus.Paused)
                    _Flag_Service_Running = True
                    btn_Start.Enabled = False
                    btn_Stop.Enabled = True
                    lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service est en pause.")
                    lbl_Statut.BackColor = Color.Orange

                Case (ServiceControllerStatus.Running)
                    _Flag_Service_Running = True
                    btn_Start.Enabled = False
                    btn_Stop.Enabled = True
                    lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service est démarré.")
                    lbl_Statut.BackColor = Color.LightGreen

                Case (ServiceControllerStatus.StartPending)
                    _Flag_Service_Pending = True
                    btn_Start.Enabled = False
                    btn_Stop.Enabled = False
                    lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service est en cours de démarrage.")
                    lbl_Statut.BackColor = Color.LightGray

                Case (ServiceControllerStatus.StopPending)
                    _Flag_Service_Pending = True
                    btn_Start.Enabled = False
                    btn_Stop.Enabled = False
                    lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service est en train de s'arrêter.")
                    lbl_Statut.BackColor = Color.LightGray

                ' Any other status, such as a pending pause or continue, is treated like a start
                ' or stop in progress: it sets the pending flag so the polling loops keep waiting.
                Case Else
                    _Flag_Service_Pending = True
                    btn_Start.Enabled = False
                    btn_Stop.Enabled = False
                    lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service change de statut.")
                    lbl_Statut.BackColor = Color.LightGray

            End Select

        Else
            ' Not found (not installed or disabled): nothing can be started or stopped from here.
            btn_Start.Enabled = False
            btn_Stop.Enabled = False
            lbl_Statut.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Le service n'est pas installé ou est désactivé.")
            lbl_Statut.BackColor = Color.Salmon

        End If

        ' Panel 0 shows the configured listening port as open only while the service runs or is
        ' paused.
        If (_Flag_Service_Running = True) Then
            bar_Status_pan_0.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Port %1 ouvert", _oClientTCP.Numero_Port)
        Else
            bar_Status_pan_0.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Port fermé")
        End If

        ' True means Running or Paused; Formulaire_Rafraichir queries the server only in that
        ' case.
        Return _Flag_Service_Running

    End Function

    ' -----------------------------------------------------------
    ' NAME : Service_Close_Controller
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Service_Close_Controller()

        ' Every path that obtains a controller through Service_Check ends here, including the
        ' start and stop buttons and both branches of Formulaire_Rafraichir.
        If (_oServiceController IsNot Nothing) Then
            _oServiceController.Close()
        End If
        _oServiceController = Nothing

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Service_Demarrer
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Service_Demarrer()

        Dim l_Ex As Exception
        Dim l_Msg As String
        ' One start argument, "-w0", is passed to the service through ServiceController.Start.
        Dim l_Tableau(0) As String
        Dim l_Compteur As Integer = 0

        l_Tableau(0) = "-w0"

        ' Needs a prior Service_Check: the installed flag protects the controller read below from
        ' being Nothing. Starting again while running or while a start is pending does nothing.
        If (_Flag_Service_Installe = False) Then
            Exit Sub
        End If

        If (_oServiceController.Status = ServiceControllerStatus.Running) Then
            Exit Sub
        End If

        If (_oServiceController.Status = ServiceControllerStatus.StartPending) Then
            Exit Sub
        End If

        ' Wait cursor and DoEvents make the cursor change visible before the blocking work below.
        Application.UseWaitCursor = True
        Application.DoEvents()

        ' Afficher les paramètres du serveur Artios  
        If (_oBag.GlobalSettings.Artios_Config_Directory.ToString.Length = 0) Then
            ' No configured directory means the service cannot work, so the configuration window
            ' opens in start-error mode and nothing is started. The same happens below when the
            ' directory no longer exists.
            Action_Configurer(True)
            Application.UseWaitCursor = False
            Application.DoEvents()
            Exit Sub
        End If

        If (My.Computer.FileSystem.DirectoryExists(_oBag.GlobalSettings.Artios_Config_Directory) = False) Then
            Action_Configurer(True)
            Application.UseWaitCursor = False
            Application.DoEvents()
            Exit Sub
        End If

        Try
            ' Failures, often missing administrator rights as the message says, are shown with the
            ' inner exception text added when there is one, and the wait cursor is cleared before
            ' returning.
            _oServiceController.Start(l_Tableau)
        Catch l_Ex
            l_Msg = _oLocal.GetText(Asy.IdRes, "_#0000", "Echec du démarrage du service.")
            l_Msg = l_Msg & vbCrLf & "(" & _oLocal.GetText(Asy.IdRes, "_#0000", "Il est nécessaire que vous utilisiez un compte Administrateur de votre ordinateur.") & ")"
            l_Msg = l_Msg & vbCrLf & vbCrLf & _oLocal.GetText(Asy.IdRes, "_#0000", "Erreur rencontrée") & " : " & vbCrLf & l_Ex.Message
            If (l_Ex.InnerException IsNot Nothing) Then
                l_Msg = l_Msg & "  " & l_Ex.InnerException.Message
            End If
            MsgBox(l_Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, btn_Start.Text)
            Application.UseWaitCursor = False
            Application.DoEvents()
            Exit Sub
        End Try

        ' Port is set again in case the configuration changed it since start-up, so later queries
        ' reach the port the service now listens on.
        _oClientTCP.Numero_Port = _oBag.GlobalSettings.Artios_Listening_port

        ' Re-reads the status right after the start request, which usually reports StartPending
        ' and so raises the pending flag.
        Service_Check()
        Application.DoEvents()

        ' Polls every 3 seconds while pending, at most 6 times (counter 0 to 5), so the wait is
        ' capped at about 18 seconds. Each pass runs Formulaire_Rafraichir, whose Service_Check
        ' updates the pending flag and redraws the console.
        While (_Flag_Service_Pending = True And l_Compteur <= 5)
            Thread.Sleep(3000)
            Formulaire_Rafraichir()
            l_Compteur = l_Compteur + 1
        End While

        Application.UseWaitCursor = False
        Application.DoEvents()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Service_Arreter
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Service_Arreter()

        Dim l_Compteur As Integer = 0

        ' Same preconditions as Service_Demarrer: a prior Service_Check, and no action when
        ' already stopped or stopping.
        If (_Flag_Service_Installe = False) Then
            Exit Sub
        End If

        If (_oServiceController.Status = ServiceControllerStatus.Stopped) Then
            Exit Sub
        End If

        If (_oServiceController.Status = ServiceControllerStatus.StopPending) Then
            Exit Sub
        End If

        Application.UseWaitCursor = True
        Application.DoEvents()

        Try
            ' Stop does not wait; completion is observed by the polling loop below. Errors are
            ' shown the same way as start errors.
            _oServiceController.Stop()
        Catch l_Ex As Exception
            Dim l_Msg As String
            l_Msg = _oLocal.GetText(Asy.IdRes, "_#0000", "Echec de l'arrêt du service.")
            l_Msg = l_Msg & vbCrLf & "(" & _oLocal.GetText(Asy.IdRes, "_#0000", "Il est nécessaire que vous utilisiez un compte Administrateur de votre ordinateur.") & ")"
            l_Msg = l_Msg & vbCrLf & vbCrLf & _oLocal.GetText(Asy.IdRes, "_#0000", "Erreur rencontrée") & " : " & vbCrLf & l_Ex.Message
            If (l_Ex.InnerException IsNot Nothing) Then
                l_Msg = l_Msg & "  " & l_Ex.InnerException.Message
            End If
            MsgBox(l_Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, btn_Stop.Text)
            Application.UseWaitCursor = False
            Application.DoEvents()
            Exit Sub
        End Try

        Service_Check()
        Application.DoEvents()

        ' Same capped wait as for starting: up to 6 polls 3 seconds apart, ending as soon as
        ' Service_Check no longer reports a pending status.
        While (_Flag_Service_Pending = True And l_Compteur <= 5)
            Thread.Sleep(3000)
            Formulaire_Rafraichir()
            l_Compteur = l_Compteur + 1
        End While

        Application.UseWaitCursor = False
        Application.DoEvents()

    End Sub

    ' --------------------------------------------------------------------
    ' NAME : Service_Afficher_Infos
    '
    ' PURPOSE : Afficher les informations générales
    '                1:serveur;2:port;3:nb_postes;4:mode_trace
    ' RESULT : 
    ' --------------------------------------------------------------------
    Private Sub Service_Afficher_Infos(p_Chaine_Infos As String)

        Dim l_Champs() As String

        ' Empty or short replies leave the trace flag unchanged.
        If (p_Chaine_Infos.Length = 0) Then
            Exit Sub
        End If

        ' Needs at least five fields (upper bound 4), and the trace mode is read from the fifth.
        ' Example: "x;SRV;7000;5;1" sets trace on; "x;SRV;7000;5;0" or any value other than "1"
        ' sets it off.
        l_Champs = p_Chaine_Infos.Split(";")
        If (l_Champs.GetUpperBound(0) < 4) Then
            Exit Sub
        End If

        If (l_Champs(4) = "1") Then
            _Flag_Mode_Trace = True
        Else
            _Flag_Mode_Trace = False
        End If

    End Sub

    ' --------------------------------------------------------------------
    ' NAME : Service_Basculer_Mode_Trace
    '
    ' PURPOSE : 
    '
    ' RESULT: 
    ' --------------------------------------------------------------------
    Private Sub Service_Basculer_Mode_Trace()

        Dim l_Reponse_Serveur As String = ""
        Dim l_Parametre As String

        ' Vérifier si on a pas déjà un objet connexion ou sélection en attente
        If (_Flag_Interro_en_cours = True) Then
            ' Shares the re-entry guard with Service_Interroger_Serveur_VAS, so a toggle during a
            ' query is dropped silently.
            Exit Sub
        End If

        _Flag_Interro_en_cours = True

        ' Connecter le client
        If (_oClientTCP.Connexion_Serveur() = False) Then
            ' Connection failures are put in front of the message string as two "?" entries, the
            ' localised text and the client's error, so the console shows them as errors at the
            ' next refresh.
            Me._Chaine_Messages = "?" & _
                         _oLocal.GetText(Asy.IdRes, "_#0000", "Connexion impossible au service") & ";?" & _
                          _oClientTCP.Message_Erreur & ";" & _Chaine_Messages
            _Flag_Interro_en_cours = False
            Exit Sub
        End If

        ' Ordre exécuter à la connexion au serveur:
        ' Si mode verbeux 
        '    '0303007+0
        ' Sinon
        '    '0303007+1
        l_Parametre = IIf(_Flag_Mode_Trace, "0", "1")
        ' Request "0303007" followed by the opposite of the current mode: "0" when trace is on,
        ' "1" when it is off. Because _Flag_Mode_Trace is refreshed only from the server, two fast
        ' toggles before a refresh send the same value twice.
        If (Service_Envoi_Demande_Client("0303007" & l_Parametre, _oClientTCP, l_Reponse_Serveur) = False) Then
            _Chaine_Messages = "?Error attempting to switch trace mode;" & l_Reponse_Serveur & ";" & _Chaine_Messages
        End If

        ' Déconnecter le client
        _oClientTCP.Deconnexion_Serveur()

        _Flag_Interro_en_cours = False

    End Sub

    ' --------------------------------------------------------------------
    ' NAME : Service_Interroger_Serveur_VAS
    '
    ' PURPOSE : 
    '   type 04 = Chaine d'information générales, --> _Chaine_Infos
    '   type 05 = Chaine message à afficher --> _Chaine_Messages
    '   type 06 = Chaine d'une connexion --> Chaine_Connexion
    '
    ' RESULT: 
    ' --------------------------------------------------------------------
    Private Sub Service_Interroger_Serveur_VAS()

        Dim l_i As Integer
        Dim l_Reponse_Serveur As String = ""

        ' Vérifier si on a pas déjà un objet connexion ou sélection en attente
        If (_Flag_Interro_en_cours = True) Then
            ' A second query while one is running is skipped; _Chaine_Messages keeps its last
            ' value.
            Exit Sub
        End If

        ' Every exit path below disconnects the client (when connected) and clears this flag; a
        ' new early return must do both or later queries will stay blocked.
        _Flag_Interro_en_cours = True

        ' Connecter le client
        If (_oClientTCP.Connexion_Serveur() = False) Then
            Me._Chaine_Messages = "?" & _
                         _oLocal.GetText(Asy.IdRes, "_#0000", "Connexion impossible au service") & ";?" & _
                          _oClientTCP.Message_Erreur & ";" & _Chaine_Messages
            _Flag_Interro_en_cours = False
            Exit Sub
        End If

        ' Lire les informations générales
        If (Service_Envoi_Demande_Client("0303004", _oClientTCP, l_Reponse_Serveur) = True) Then
            ' General information is read first because it sets the trace flag and feeds the
            ' connections window header.
            _Chaine_Infos = l_Reponse_Serveur
            Service_Afficher_Infos(_Chaine_Infos)

            If (_frmConnexions IsNot Nothing) Then
                _frmConnexions.Afficher_Infos(_Chaine_Infos)
            End If
        Else
            ' Any failure stops the sequence: later requests are not sent, the partial results
            ' stay in place and an error entry is put in front of the messages.
            _Chaine_Messages = "?Error attempting to read general informations;" & l_Reponse_Serveur & ";" & _Chaine_Messages

            ' Déconnecter le client
            _oClientTCP.Deconnexion_Serveur()

            _Flag_Interro_en_cours = False
            Exit Sub
        End If

        ' Lire les messages à afficher
        If (Service_Envoi_Demande_Client("0303005", _oClientTCP, l_Reponse_Serveur) = True) Then
            ' An empty message reply keeps the previous messages instead of clearing the console.
            If (l_Reponse_Serveur.Length > 0) Then
                _Chaine_Messages = l_Reponse_Serveur
            End If
        Else
            _Chaine_Messages = "?Error attempting to read VAS messages;" & l_Reponse_Serveur & ";" & _Chaine_Messages

            ' Déconnecter le client
            _oClientTCP.Deconnexion_Serveur()

            _Flag_Interro_en_cours = False
            Exit Sub
        End If

        ' Lire l'etat des connexion s'il y a une fenêtre d'observation
        If (_frmConnexions IsNot Nothing) Then

            ' Connections are read only while a connections window exists, one request per licence
            ' from 1 to Nb_Licences. The index is appended to the request code, so licence 3 sends
            ' "03030063" and licence 12 sends "030300612".
            For l_i = 1 To _oBag.GlobalInfo.Nb_Licences

                If (Service_Envoi_Demande_Client("0303006" & l_i, _oClientTCP, l_Reponse_Serveur) = True) Then

                    _Chaine_Connexion = l_Reponse_Serveur
                    _frmConnexions.Ajouter_Connexion(_Chaine_Connexion)

                Else
                    _Chaine_Messages = "?Error attempting to read connection information;" & l_Reponse_Serveur & ";" & _Chaine_Messages

                    ' Déconnecter le client
                    _oClientTCP.Deconnexion_Serveur()

                    _Flag_Interro_en_cours = False
                    Exit Sub
                End If

            Next l_i

            ' The window is told to draw only after every licence reply has been added; a failure
            ' part way leaves the added rows undrawn.
            _frmConnexions.Afficher_Connexions()

        End If

        ' Déconnecter le client
        _oClientTCP.Deconnexion_Serveur()

        ' Released only after disconnecting, so the next request always opens a fresh connection.
        _Flag_Interro_en_cours = False

    End Sub

    ' --------------------------------------------------------------------
    ' NAME : Service_Envoi_Demande_Client
    '
    ' PURPOSE : 
    '
    ' RESULT: Retourne false la demande s'est soldée par une erreur
    ' --------------------------------------------------------------------
    Private Function Service_Envoi_Demande_Client(p_Type_Demande As String, _
                     ByRef p_Client As ClaTcpClient, _
                     ByRef p_Reponse_Serveur As String) As Boolean

        ' Runs one request over an already connected client: format the frame, check it, send it,
        ' read the reply and check the reply for server errors. Any failure sets the reply to text
        ' starting with "?" and returns False.
        Dim l_Trame_Client As String = ""
        Dim l_Erreur As String = ""

        Dim my_ProtoClient As claProtocoleClientArtios

        ' Instanciation et Initialisation du client artios
        my_ProtoClient = New claProtocoleClientArtios(_oBag.Local(), Asy.IdRes)
        With my_ProtoClient
            .VL1 = CShort(My.Application.Info.Version.Major)
            .VL2 = CShort(My.Application.Info.Version.Minor)
            .VL3 = Short.Parse(My.Resources.Revision)
            .Id_Poste = _oBag.UserProfile.Id_Poste
            .Id_User = _oBag.UserProfile.Id_User
            .Id_GUID = _oBag.UserProfile.Id_GUID
        End With

        ' Cleared first so a caller never sees the reply of an earlier request on failure.
        p_Reponse_Serveur = ""

        ' Préparer la trame à envoyer
        l_Trame_Client = my_ProtoClient.Format_Demande_Client(p_Type_Demande)

        ' Gérer les cas d'erreur de conception, avant l'envoi de la trame
        If (my_ProtoClient.Gestion_Erreur_Demande_Client(l_Trame_Client, l_Erreur) = True) Then
            ' Frame-building errors are caught before anything is sent on the socket.
            p_Reponse_Serveur = "?" & l_Erreur
            Return False
        End If

        ' Envoyer la trame au serveur
        If (p_Client.Envoi_Demande_Client(l_Trame_Client) = False) Then
            ' Send and read errors take the client's own error text.
            p_Reponse_Serveur = "?" & p_Client.Message_Erreur
            Return False
        End If

        ' Lire la réponse serveur
        If (p_Client.Lire_Reponse_Serveur(p_Reponse_Serveur) = False) Then
            p_Reponse_Serveur = "?" & p_Client.Message_Erreur
            Return False
        End If

        ' Gérer les cas d'erreur de traitement de la trame par le serveur
        my_ProtoClient.Gestion_Reponse_Serveur(p_Reponse_Serveur, l_Erreur, False, False)
        ' The server may answer with an error inside a valid frame; the error text goes in front
        ' of the raw reply, separated by ";", so the console shows both entries.
        If (l_Erreur <> "") Then
            ' Au MOINS une erreur a été détectée
            p_Reponse_Serveur = "?" & l_Erreur & ";" & p_Reponse_Serveur
            Return False
        End If

        ' Run ok.
        Return True

    End Function

#End Region


#Region " Console "

    ' -----------------------------------------------------------
    ' NAME : Console_Creer_colonnes_grille
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub Console_Creer_colonnes_grille()

        ' Paramètrer la grille
        lvw_Messages.Columns.Add("-", 1000, HorizontalAlignment.Left)

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Console_Voir_Evenements_Service
    '
    ' PURPOSE : Voir les evenements du service dans la grille
    ' -----------------------------------------------------------
    Public Sub Console_Voir_Evenements_Service()

        Dim l_EventLog As System.Diagnostics.EventLog = Nothing
        Dim l_EventLogEntry As System.Diagnostics.EventLogEntry
        Dim l_i As Integer
        Dim l_ListViewItem As ListViewItem = Nothing

        ' Layout is suspended while the list is rebuilt from scratch.
        lvw_Messages.SuspendLayout()
        ' Clearing the last rendered message string forces a full redraw the next time the
        ' messages view is chosen, even when the server's text has not changed.
        Me._Derniere_chaine_messages = ""
        lvw_Messages.Items.Clear()
        lvw_Messages.Columns(0).Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Journal des Evénements")

        Try

            ' Reads the whole Application log and keeps only entries whose source is the service,
            ' in log order, so the newest entries end up at the bottom.
            l_EventLog = New System.Diagnostics.EventLog("Application")
            For l_i = 0 To l_EventLog.Entries.Count - 1
                If (l_EventLog.Entries(l_i).Source = "Volume_Artios_Server") Then

                    l_EventLogEntry = l_EventLog.Entries(l_i)

                    l_ListViewItem = New ListViewItem()
                    ' Each line reads "<short date> <short time> > <message>", in the same form as
                    ' the decoded server messages.
                    l_ListViewItem.Text = l_EventLogEntry.TimeGenerated.ToShortDateString & _
                                          " " & l_EventLogEntry.TimeGenerated.ToShortTimeString & " > " & _
                                          l_EventLogEntry.Message

                    ' Same icon scheme as the server messages: 0 information or success audit, 1
                    ' warning, 2 for everything else, including errors.
                    Select Case l_EventLogEntry.EntryType
                        Case EventLogEntryType.Information, EventLogEntryType.SuccessAudit
                            l_ListViewItem.ImageIndex = 0
                        Case EventLogEntryType.Warning
                            l_ListViewItem.ImageIndex = 1
                        Case Else
                            l_ListViewItem.ImageIndex = 2
                    End Select

                    lvw_Messages.Items.Add(l_ListViewItem)

                End If
            Next l_i

            ' Scrolls to the last added entry, which is the newest in the log.
            If (l_ListViewItem IsNot Nothing) Then
                l_ListViewItem.EnsureVisible()
            End If

        Catch l_Ex As Exception
            ' When the log cannot be read, the list shows a single line with the exception text
            ' instead of partial entries.
            lvw_Messages.Items.Clear()
            lvw_Messages.Columns(0).Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Journal des Evénements")
            l_ListViewItem = New ListViewItem()
            l_ListViewItem.Text = l_Ex.ToString
            lvw_Messages.Items.Add(l_ListViewItem)
        Finally
            ' The log object is disposed whether or not reading failed.
            If (l_EventLog IsNot Nothing) Then l_EventLog.Dispose()
        End Try

        lvw_Messages.ResumeLayout()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Console_Voir_Messages_Serveur
    '
    ' PURPOSE : Voir les messages du serveur dans la grille
    ' -----------------------------------------------------------
    Public Sub Console_Voir_Messages_Serveur()

        Dim l_Messages() As String
        Dim l_ListViewItem As ListViewItem = Nothing
        Dim l_ImageIndex As Integer
        Dim l_i As Integer

        ' Empty message string (service stopped or nothing received yet) clears the list and
        ' forgets the last rendered string.
        If (_Chaine_Messages.Length = 0) Then
            lvw_Messages.Items.Clear()
            lvw_Messages.Columns(0).Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Messages du serveur")
            Me._Derniere_chaine_messages = ""
            Exit Sub
        End If

        ' Unchanged string: the list is left as is, which keeps the scroll position across
        ' refreshes.
        If (StrComp(_Chaine_Messages, Me._Derniere_chaine_messages) = 0) Then
            Exit Sub
        End If

        Me._Derniere_chaine_messages = _Chaine_Messages

        lvw_Messages.SuspendLayout()
        lvw_Messages.Items.Clear()
        lvw_Messages.Columns(0).Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Messages du serveur")

        ' The words for today, yesterday, connected and disconnected are cached once per rebuild
        ' for Console_Decompacter_Message.
        Me._Text_Today = Today.ToShortDateString
        _Text_Yesterday = Today.AddDays(-1).ToShortDateString
        _Text_Connecte = _oLocal.GetText(Asy.IdRes, "_#0000", "connecté")
        _Text_Deconnecte = _oLocal.GetText(Asy.IdRes, "_#0000", "déconnecté")

        ' Fields are added from last to first, so the list order is the reverse of the string.
        ' Error entries put at the front of the string land at the bottom, where EnsureVisible
        ' scrolls.
        l_Messages = _Chaine_Messages.Split(";")
        For l_i = l_Messages.GetUpperBound(0) To 0 Step -1

            l_ListViewItem = New ListViewItem()

            ' Décompacter le message.
            l_ListViewItem.Text = Console_Decompacter_Message(l_Messages(l_i), l_ImageIndex)
            ' Fields that decode to blank, such as the empty field after a trailing ";", add no
            ' row.
            If (String.IsNullOrWhiteSpace(l_ListViewItem.Text) = False) Then
                l_ListViewItem.ImageIndex = l_ImageIndex
                lvw_Messages.Items.Add(l_ListViewItem)
            End If

        Next l_i

        ' Scrolls to the last row built, which comes from the first field of the string.
        If (l_ListViewItem IsNot Nothing) Then
            l_ListViewItem.EnsureVisible()
        End If

        lvw_Messages.ResumeLayout()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : Console_Decompacter_Message
    '
    ' PURPOSE : Décompacter le message du serveur VAS
    ' -----------------------------------------------------------
    Private Function Console_Decompacter_Message(p_Message As String, ByRef p_ImageIndex As Integer) As String

        Dim l_Resultat As String

        ' Every field carries a one-character severity marker, so shorter fields are returned
        ' unchanged.
        If (p_Message.Length < 2) Then
            Return p_Message
        End If

        ' Remplacer les expressions compressées par des mots.
        If (p_Message.StartsWith("ERROR_")) Then
            ' Severity from the prefix: "ERROR_" or "?" gives icon 2, "!" gives icon 1, any other
            ' first character gives icon 0. In every case the marker is removed, so a plain field
            ' such as "xHello" becomes "Hello".
            p_ImageIndex = 2
            l_Resultat = p_Message.Substring("ERROR_".Length)
        ElseIf (p_Message.StartsWith("?")) Then
            p_ImageIndex = 2
            l_Resultat = p_Message.Substring(1)
        ElseIf (p_Message.StartsWith("!")) Then
            p_ImageIndex = 1
            l_Resultat = p_Message.Substring(1)
        Else
            p_ImageIndex = 0
            l_Resultat = p_Message.Substring(1)
        End If

        ' A date marker may follow: "@" adds today's short date, "&" adds yesterday's, "<" is only
        ' removed.
        If (l_Resultat.StartsWith("@")) Then
            l_Resultat = Me._Text_Today & " " & l_Resultat.Substring(1)
        ElseIf (l_Resultat.StartsWith("&")) Then
            l_Resultat = Me._Text_Yesterday & " " & l_Resultat.Substring(1)
        ElseIf (l_Resultat.StartsWith("<")) Then
            l_Resultat = l_Resultat.Substring(1)
        End If

        ' Only the first matching connection marker is expanded, checked in the order ">+", ">-",
        ' ">=", ">#", ">$". Example: "!@10:32>+PC12" becomes "<today> 10:32 > PC12 connecté" with
        ' icon 1.
        If (l_Resultat.IndexOf(">+") > -1) Then
            l_Resultat = l_Resultat.Replace(">+", " > ") & " " & _Text_Connecte
        ElseIf (l_Resultat.IndexOf(">-") > -1) Then
            l_Resultat = l_Resultat.Replace(">-", " > ") & " " & _Text_Deconnecte
        ElseIf (l_Resultat.IndexOf(">=") > -1) Then
            l_Resultat = l_Resultat.Replace(">=", " > ") & " " & _Text_Connecte & ", " & _
                         _oLocal.GetText(Asy.IdRes, "_#0000", "Nombre maximal de connexions atteint") & " !"
        ElseIf (l_Resultat.IndexOf(">#") > -1) Then
            l_Resultat = l_Resultat.Replace(">#", " > ") & " [604] " & _
                         _oLocal.GetText(Asy.IdRes, "_#0000", "Connexion refusée : Toutes les licences sont déjà utilisées")
        ElseIf (l_Resultat.IndexOf(">$") > -1) Then
            l_Resultat = l_Resultat.Replace(">$", " > ") & _
                         _oLocal.GetText(Asy.IdRes, "_#0000", "Service %1 démarré", "Volume_Artios_Server")
        Else
            ' Without a marker, every ">" is widened to " > " for readability.
            l_Resultat = l_Resultat.Replace(">", " > ")
        End If

        ' Empty results come back for fields made only of a marker, and the caller then skips
        ' them.
        Return l_Resultat

    End Function

#End Region


#Region " Evènements Controles "

    ' -----------------------------------------------------------
    ' NAME : rad_Messages_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub rad_Messages_Click(sender As System.Object, e As System.EventArgs) Handles rad_Messages.Click

        ' A user click on a radio button switches the view and refreshes at once; the menu items
        ' below do the same and also check the matching radio button.
        _Flag_Voir_Evenements_Service = False
        Formulaire_Rafraichir()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : rad_Evenements_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub rad_Evenements_Click(sender As System.Object, e As System.EventArgs) Handles rad_Evenements.Click

        _Flag_Voir_Evenements_Service = True
        Formulaire_Rafraichir()

    End Sub

#End Region


#Region " Evènements du Menu Fichier "

    ' -----------------------------------------------------------
    ' NAME : mnu_Messages_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Messages_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Messages.Click

        rad_Messages.Checked = True
        _Flag_Voir_Evenements_Service = False
        Formulaire_Rafraichir()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Evenements_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Evenements_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Evenements.Click

        rad_Evenements.Checked = True
        _Flag_Voir_Evenements_Service = True
        Formulaire_Rafraichir()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Connexions_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Connexions_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Connexions.Click

        Action_Afficher_connexions()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_AfficherJournalActivite_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_AfficherJournalActivite_Click(sender As System.Object, e As System.EventArgs) Handles mnu_AfficherJournalActivite.Click

        Action_Afficher_Journal_Activite()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Indexer_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Indexer_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Indexer.Click

        Action_Indexer()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Configuration_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Configuration_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Configuration.Click

        Action_Configurer(False)

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_ModeVerbeux_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_ModeVerbeux_Click(sender As System.Object, e As System.EventArgs) Handles mnu_ModeVerbeux.Click

        Action_Basculer_Mode_Trace()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Quitter_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Quitter_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Quitter.Click

        ' Goes through FormClosing, which doesn't test this flag, so the File menu's close hides
        ' the window like the close box does.
        _mnu_Quitter_clic = True
        Me.Close()

    End Sub

#End Region

#Region " Evènements Menu Aide  "

    ' -----------------------------------------------------------
    ' NAME : mnu_Doc_VAS_User_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Doc_VAS_User_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Doc_VAS_User.Click

        ' Documentation is looked up under the doc folder next to the executable, with the
        ' language code and extension added by Action_Ouvrir_Doc.
        Action_Ouvrir_Doc("doc\VAS_User_", ".pdf")

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Doc_VAS_Admin_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Doc_VAS_Admin_Click(sender As System.Object, e As System.EventArgs) Handles mnu_Doc_VAS_Admin.Click

        Action_Ouvrir_Doc("doc\VAS_Admin_", ".pdf")

    End Sub

    ' -----------------------------------------------------------
    ' NAME : mnu_Apropos_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub mnu_Apropos_Click(sender As System.Object, e As System.EventArgs) Handles mnu_APropos.Click

        Action_Afficher_Apropos()

    End Sub

#End Region


#Region " Evènements du Menu Tray Icon "

    ' -----------------------------------------------------------
    ' NAME : NotifyIcon_MouseDoubleClick
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub NotifyIcon_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick

        ' Restores the dialog style, taskbar entry and normal size that the hide path changed, and
        ' shows the window again.
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Show()
        Me.ShowInTaskbar = True
        Me.WindowState = FormWindowState.Normal

    End Sub

    ' -----------------------------------------------------------
    ' NAME : ts_pop_main_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub ts_pop_main_Click(sender As System.Object, e As System.EventArgs) Handles ts_pop_Console.Click

        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Show()
        Me.ShowInTaskbar = True
        Me.WindowState = FormWindowState.Normal

    End Sub

    ' -----------------------------------------------------------
    ' NAME : ts_pop_config_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub ts_pop_config_Click(sender As System.Object, e As System.EventArgs) Handles ts_pop_Config.Click

        Action_Configurer(False)

    End Sub

    ' -----------------------------------------------------------
    ' NAME : ts_pop_apropos_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub ts_pop_apropos_Click(sender As System.Object, e As System.EventArgs) Handles ts_pop_Apropos.Click

        Action_Afficher_Apropos()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : ts_pop_Quitter_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub ts_pop_Quitter_Click(sender As System.Object, e As System.EventArgs) Handles ts_pop_Quitter.Click

        ' Setting this flag before Close is what lets FormClosing end the program instead of
        ' hiding the window.
        _pop_Quitter_clic = True

        Me.Close()

    End Sub

#End Region


#Region " Evènements de la barre de boutons "

    ' -----------------------------------------------------------
    ' NAME : btn_Start_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub btn_Start_Click(sender As System.Object, e As System.EventArgs) Handles btn_Start.Click

        ' Checks first so the controller and flags are current before Service_Demarrer reads them,
        ' then releases the controller afterwards; the stop button does the same around
        ' Service_Arreter.
        Service_Check()

        ' May block for up to about 18 seconds while polling for the end of the start.
        Service_Demarrer()

        Service_Close_Controller()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : btn_Stop_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub btn_Stop_Click(sender As System.Object, e As System.EventArgs) Handles btn_Stop.Click

        Service_Check()

        ' Same capped wait as starting; the controller is released after the polling ends.
        Service_Arreter()

        Service_Close_Controller()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : btn_Rafraichir_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub btn_Rafraichir_Click(sender As System.Object, e As System.EventArgs) Handles btn_Rafraichir.Click

        Formulaire_Rafraichir()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : btn_Connexions_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub btn_Connexions_Click(sender As System.Object, e As System.EventArgs) Handles btn_Connexions.Click

        Action_Afficher_connexions()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : btn_Journal_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub btn_Journal_Click(sender As System.Object, e As System.EventArgs) Handles btn_Journal.Click

        Action_Afficher_Journal_Activite()

    End Sub

    ' -----------------------------------------------------------
    ' NAME : btn_Verbeux_Click
    '
    ' PURPOSE : 
    ' -----------------------------------------------------------
    Private Sub btn_Verbeux_Click(sender As System.Object, e As System.EventArgs) Handles btn_Verbeux.Click

        Action_Basculer_Mode_Trace()

    End Sub

#End Region


End Class
End Namespace

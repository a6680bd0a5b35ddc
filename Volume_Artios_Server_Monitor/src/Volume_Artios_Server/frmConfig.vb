' Edits the monitor's shared settings in a dialog: whether it starts with Windows (a value under
' the current user's Run registry key), the listening port, and the shared Artios configuration
' directory. The caller builds the form with a bag that supplies localisation and settings, then
' calls Formulaire_Configurer to load the current values before showing it. Closing through OK
' validates the directory, updates the registry only when the checkbox differs from what was read,
' then writes and saves the settings; if validation fails, the close is cancelled. Directory
' checks query WMI's mapped drives to turn a mapped drive letter into its UNC path.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports VoluSoft
Imports VoluSoft.Controls
Imports Volume_Artios_Server

Namespace Volume_Artios_Server
Public Class frmConfig
#Region "Attributs"
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set once Formulaire_Configurer has loaded the values into the controls.
    ''' </summary>
    Private _FormulaireCharge As Boolean = False

    ''' <summary>
    ''' Becomes True only after the settings have been saved; OnClosing turns it into
    ''' DialogResult.OK, otherwise Cancel.
    ''' </summary>
    Private _SaisieEnregistree As Boolean = False
    Private _ModeSaisie As eModeSaisie

    ''' <summary>
    ''' When True, Shown runs validation at once so the user sees the directory alerts without
    ''' typing anything.
    ''' </summary>
    Private _Erreur_Demarrage As Boolean = False
    ''' <summary>
    ''' Lets OnClosing tell a close through OK from Escape, Annuler or the title bar, since they all
    ''' go through Close.
    ''' </summary>
    Private _Btn_OK_clic As Boolean = False
    Private _Btn_Escape_clic As Boolean = False

    Private _oBag As claBag
    Private _oGlobalSettings As claGlobalSettings
    Private _oLocal As Kernel.ClaLocalisation

    ''' <summary>
    ''' Run key opened under HKEY_CURRENT_USER; the value name is the assembly name.
    ''' </summary>
    Private _DemAuto_Cle As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    ''' <summary>
    ''' Registry state read at load time, compared on save so the registry is written or deleted
    ''' only when the user changed the checkbox.
    ''' </summary>
    Private _DemAuto_Existe As Boolean = False
#End Region
#Region "Constructeur"
    Public Sub New(p_Bag As claBag)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        _oBag = p_Bag
        _oLocal = _oBag.Local
        _oGlobalSettings = _oBag.GlobalSettings
        '
        'Pas de mode de saisie actif
        _ModeSaisie = eModeSaisie.Inactive
        Formulaire_Localiser()

    End Sub

#End Region
#Region "Gérer Formulaire"


#Region "Externes"
    ''' <summary>
    ''' Escape closes without setting the OK flag, so OnClosing skips validation and saving.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Escape) Then
            _Btn_Escape_clic = True
            Me.Close()
        End If

    End Sub
    Private Sub frmConfig_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If _Erreur_Demarrage Then
            'Si accès au mode Configuration par un check-box sans enregistrement préalable de la configuration,
            'Forcer la validation de la saisie pour lever les alertes
            Formulaire_Saisie_Valider()
        End If
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)

        ' Any close that is not through OK saves nothing and reports OK only if a save already
        ' happened in this session.
        If Not _Btn_OK_clic Then
            'Escape clic
            Me.DialogResult = IIf(_SaisieEnregistree, DialogResult.OK, DialogResult.Cancel)
            Exit Sub
        End If


        ' Validation, registry update and settings save all happen here, so a failed check keeps
        ' the dialog open.
        If Formulaire_Saisie_Enregistrer(Not _Btn_OK_clic) Then

            Me.DialogResult = IIf(_SaisieEnregistree, DialogResult.OK, DialogResult.Cancel)
        Else
            ' Cleared so that a later Escape or title-bar close is handled as a cancel instead of
            ' retrying the save.
            _Btn_OK_clic = False
            e.Cancel = True
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Each caption is fetched through the localisation object, which receives the French text and,
    ''' for the title, the product name as a parameter.
    ''' </summary>
    Private Sub Formulaire_Localiser()

        Me.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Configuration de %1", New String() {"Volume Artios Server"})
        btn_OK.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "OK")
        btn_Annuler.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Annuler")
        ong_General.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Général")
        chk_DemarrageAuto.LabelText = _oLocal.GetText(Asy.IdRes, "_#0000", "Lancement automatique du moniteur au démarrage de Windows")
        chk_Num_Port_Serveur.LabelText = _oLocal.GetText(Asy.IdRes, "_#0000", "Port d'écoute")
        txt_RepertoireArtios.LabelText = _oLocal.GetText(Asy.IdRes, "_#0000", "Répertoire partagé de configuration Artios")
    End Sub
    ''' <summary>
    ''' The port box is editable only when the custom port checkbox is ticked; unticking puts the
    ''' default port back in the box, so the default is what gets saved.
    ''' </summary>
    Private Sub Formulaire_Agencer_General()

        txt_Num_Port_Serveur.ReadOnly = Not chk_Num_Port_Serveur.Checked
        If Not chk_Num_Port_Serveur.Checked Then
            txt_Num_Port_Serveur.Text = claGlobalSettings.LISTENING_PORT_ARTIOS_SERVER_DEFAUT
        End If
    End Sub
#End Region
#Region "Gérer Saisie"
    ''' <summary>
    ''' Must be called before the form is shown, because the controls are empty until then; it
    ''' always returns True.
    ''' </summary>
    Public Function Formulaire_Configurer(p_Mode As eModeSaisie, p_Erreur_Demarrage As Boolean) As Boolean
        _ModeSaisie = p_Mode
        _Erreur_Demarrage = p_Erreur_Demarrage

        'Chargement de la saisie
        Formulaire_Saisie_Charger()
        Formulaire_Agencer_General()

        _FormulaireCharge = True
        ' Reset so that a dialog reused for another session does not report an earlier save.
        _SaisieEnregistree = False

        Return True
    End Function
    ''' <summary>
    ''' Reads the registry and the settings object only; nothing is written here.
    ''' </summary>
    Private Sub Formulaire_Saisie_Charger()

        'Démarrage automatique, inscription et lecture de la base de registre
        _DemAuto_Existe = DemAuto_Chercher_Registre()
        chk_DemarrageAuto.Checked = _DemAuto_Existe
        With _oGlobalSettings

            txt_Num_Port_Serveur.BoxText = .Artios_Listening_port
            ' The custom port box is ticked only when the stored port differs from the default, so
            ' a stored default leaves the box read-only.
            chk_Num_Port_Serveur.Checked = (.Artios_Listening_port <> claGlobalSettings.LISTENING_PORT_ARTIOS_SERVER_DEFAUT)

            txt_RepertoireArtios.Text = .Artios_Config_Directory

        End With

    End Sub
    ''' <summary>
    ''' Three checks run in order: not empty, exists, network form. Each failure switches to the
    ''' General tab, puts focus on the box and returns False.
    ''' </summary>
    Private Function Formulaire_Saisie_Valider() As Boolean

        If txt_RepertoireArtios.BoxText.Length = 0 Then
            Me.ongr_Config.SelectedTab = Me.ong_General
            MsgBox(_oLocal.GetText(Asy.IdRes, "_#0000", "Le répertoire partagé de configuration Artios doit être renseigné"), MsgBoxStyle.Critical, Me.Text)
            txt_RepertoireArtios.Focus()
            Return False
        End If

        If Not My.Computer.FileSystem.DirectoryExists(txt_RepertoireArtios.BoxText) Then
            Me.ongr_Config.SelectedTab = Me.ong_General
            MsgBox(_oLocal.GetText(Asy.IdRes, "_#0000", "Le répertoire '%1' n'existe pas", txt_RepertoireArtios.BoxText), MsgBoxStyle.Critical, Me.Text)
            txt_RepertoireArtios.Focus()
            Return False
        End If

        ' BoxText is passed ByRef, so VB copies the rewritten path back; a mapped path such as
        ' Z:\Config becomes \\Serveur\Partage\Config when Z: maps to \\Serveur\Partage.
        If Not Verifier_Repertoire_Reseau(txt_RepertoireArtios.BoxText) Then
            Me.ongr_Config.SelectedTab = Me.ong_General
            txt_RepertoireArtios.Focus()
            Return False
        End If
        Return True

    End Function

    Private Function Formulaire_Saisie_Enregistrer(ByVal p_Confirmer As Boolean) As Boolean

        If Not Formulaire_Saisie_Valider() Then
            Return False
        End If
        With _oGlobalSettings

            Dim lResultat As Boolean = True

            ' Writes the Run value only when it was missing at load time, and deletes it only when
            ' it was present.
            If chk_DemarrageAuto.Checked Then

                'Ajout, si nécessaire, de la valeur dans la base de registre
                If Not _DemAuto_Existe Then
                    lResultat = DemAuto_Sauver_Registre()
                End If
            Else

                If _DemAuto_Existe Then
                    'Suppression, si nécessaire, de la valeur dans la base de registre
                    lResultat = DemAuto_Supprimer_Registre()
                End If
            End If

            ' A registry failure only shows a warning; the port and directory are still saved.
            If Not lResultat Then
                MsgBox(_oLocal.GetText(Asy.IdRes, "_#0000", "L'accès à la base de registre est impossible,%/la modification du démarrage automatique n'a pu être prise en compte"), MsgBoxStyle.Exclamation, Me.Text)
            End If

            If chk_Num_Port_Serveur.Checked Then
                .Artios_Listening_port = txt_Num_Port_Serveur.BoxText
            Else
                .Artios_Listening_port = claGlobalSettings.LISTENING_PORT_ARTIOS_SERVER_DEFAUT
            End If
            .Artios_Config_Directory = txt_RepertoireArtios.BoxText

            ' The form changes the shared settings object in place before Save, so other holders
            ' of the bag see the new values.
            .Save()
            _SaisieEnregistree = True
        End With
        Return True
    End Function

#End Region

#Region "Démarrage automatique (BaseRegistre)"
    ''' <summary>
    ''' Autostart counts as enabled when the value named after the assembly exists and is not empty.
    ''' </summary>
    Public Function DemAuto_Chercher_Registre() As Boolean
        Dim lValeur As String
        Dim lBase As New Kernel.ClaRegistryBase
        lValeur = lBase.ReadValue(Registry.CurrentUser, _DemAuto_Cle, My.Application.Info.AssemblyName, "")
        If String.IsNullOrEmpty(lValeur) Then Return False
        Return True

    End Function
    Public Function DemAuto_Sauver_Registre() As Boolean
        Dim lBase As New Kernel.ClaRegistryBase
        Dim lValeur As String

        ' Builds the quoted executable path followed by /background, e.g. "C:\Prog\Name.exe"
        ' /background, so the monitor starts in background mode at logon.
        lValeur = """" & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"" /background"
        Return lBase.WriteValue(Registry.CurrentUser, _DemAuto_Cle, My.Application.Info.AssemblyName, lValeur)
    End Function
    Public Function DemAuto_Supprimer_Registre() As Boolean
        Dim lBase As New Kernel.ClaRegistryBase

        Return lBase.DeleteValue(Registry.CurrentUser, _DemAuto_Cle, My.Application.Info.AssemblyName)
    End Function
#End Region

#Region "Gestion des Events"
    ''' <summary>
    ''' Re-applies the read-only and default-port rules each time the checkbox changes.
    ''' </summary>
    Private Sub chk_Num_Port_Serveur_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Num_Port_Serveur.CheckedChanged
        Formulaire_Agencer_General()

    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        _Btn_OK_clic = True
        Me.Close()
    End Sub

    Private Sub btn_Annuler_Click(sender As Object, e As EventArgs) Handles btn_Annuler.Click
        _Btn_Escape_clic = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' A chosen folder fills the box only if it passes the network check; SelectedPath is passed
    ''' ByRef, so a mapped drive is stored in UNC form.
    ''' </summary>
    Private Sub txt_RepertoireArtios_RightButtonClick(sender As Object, e As System.EventArgs) Handles txt_RepertoireArtios.RightButtonClick
        Dim oDia As New FolderBrowserDialog
        oDia.SelectedPath = txt_RepertoireArtios.BoxText
        oDia.Description = _oLocal.GetText(Asy.IdRes, "_#0000", "Choisissez le répertoire partagé de configuration Artios")
        If oDia.ShowDialog = DialogResult.OK Then
            If Verifier_Repertoire_Reseau(oDia.SelectedPath) Then
                txt_RepertoireArtios.BoxText = oDia.SelectedPath
            End If
        End If
        oDia.Dispose()
    End Sub
#End Region

#Region "Monitoring Réseau"
    Private Function Chemin_Format_UNC(ByVal p_Repertoire As String) As String

        Dim objSearcher As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_MappedLogicalDisk")
        Dim objCollection As System.Management.ManagementObjectCollection = objSearcher.Get
        Dim lLecteur As String = ""
        Dim lCheminFin As String = ""

        Chemin_Format_UNC = p_Repertoire
        If Not p_Repertoire.StartsWith("\\") Then
            lLecteur = p_Repertoire.Substring(0, 2)
            lCheminFin = p_Repertoire.Substring(2)

            For Each objItem As System.Management.ManagementObject In objCollection
                MsgBox(objItem("Name") & " > " & objItem("Provider"))
                If objItem("Name") = lLecteur Then
                    Chemin_Format_UNC = objItem("ProviderName")
                    Exit For
                End If
            Next
        End If
        objCollection.Dispose()
        objSearcher.Dispose()
    End Function
    ''' <summary>
    ''' UNC paths are returned unchanged. For another path, a mapped drive letter is replaced by its
    ''' UNC path, and a mapped drive with no provider shows a message and gives False. A drive that
    ''' is not mapped leaves the path unchanged and gives True. Any exception is swallowed and the
    ''' result stays True.
    ''' </summary>
    Public Function Verifier_Repertoire_Reseau(ByRef p_Repertoire As String) As Boolean
        Dim lRepertoireMappe As String = ""
        Dim lResultatOK As Boolean = True   'Par défaut, le résultat est OK

        If Not p_Repertoire.StartsWith("\\") Then
            Try

                If Chemin_Reseau_Mappe(p_Repertoire, lRepertoireMappe) Then
                    If lRepertoireMappe Is Nothing Then
                        'Erreur
                        lResultatOK = False
                        MsgBox(_oLocal.GetText(Asy.IdRes, "_#0000", "Vous devez spécifier le répertoire réseau au format UNC (de la forme '\\Serveur\Repertoire')"), MsgBoxStyle.Exclamation, "Volume Artios Server Monitor")

                    Else
                        p_Repertoire = lRepertoireMappe
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        Return lResultatOK
    End Function

    ''' <summary>
    ''' Returns True when the drive letter matches a mapped drive, whether or not a UNC path could
    ''' be built; the UNC path comes back in the ByRef argument.
    ''' </summary>
    Private Function Chemin_Reseau_Mappe(ByVal p_RepertoireMappe As String, ByRef p_RepertoireUNC As String) As Boolean
        Dim lRepertoireMappe As String
        Dim lDernierLecteur As String
        Dim lResultatOK As Boolean

        Dim objSearcher As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_MappedLogicalDisk")
        Dim objCollection As System.Management.ManagementObjectCollection = objSearcher.Get
        lResultatOK = False 'Par défaut, pas trouvé le lecteur

        ' Takes the two-character drive from the path root in upper case, e.g. "z:\Config" gives
        ' "Z:" and the remainder "\Config", to match WMI's Name property.
        lDernierLecteur = IO.Path.GetPathRoot(p_RepertoireMappe).Substring(0, 2).ToUpper
        lRepertoireMappe = p_RepertoireMappe.Substring(2)

        For Each objItem As System.Management.ManagementObject In objCollection
            If objItem("Name") = lDernierLecteur Then
                ' A mapped drive with no provider yields Nothing, which the caller treats as an
                ' error.
                If objItem("ProviderName") Is Nothing Then
                    p_RepertoireUNC = Nothing
                Else
                    p_RepertoireUNC = objItem("ProviderName") & lRepertoireMappe
                End If
                lResultatOK = True
                Exit For
            End If
        Next
        objCollection.Dispose()
        objSearcher.Dispose()
        Return lResultatOK
    End Function
#End Region
End Class
End Namespace

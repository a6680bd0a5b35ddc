' Holds the shared objects of the monitor and its start-up checks. claBag is built once and sets
' up four members in order: it reads the language into its localisation object, then creates the
' global info, the global settings and the user profile. claWinMain.Initialiser_Application
' receives that bag and keeps its localisation and settings. It then reads the command-line flags,
' stops when the assembly has been renamed, and otherwise fills the shared product version string.
' claListViewItemComparer sorts list view rows on one column read as text, integer or date, and
' OnApplicationError handles unhandled thread exceptions.
Option Explicit On
Option Strict On
Namespace Volume_Artios_Server
Public Class Asy
  ''' <summary>
  ''' Shared value passed as the first argument of every GetText call in claWinMain; it starts at 0.
  ''' </summary>
  Public Shared Property IdRes As Integer = 0
End Class
Public Class claBag
  Private _oLocal As New CalreVo.Kernel.ClaLocalisation
  Private _oGlobalInfo As claGlobalInfo
  Private _oGlobalSettings As claGlobalSettings
  Private _oUserProfile As claUserProfile
  ''' <summary>
  ''' ReadLanguage runs on the localisation object before the other members exist, and each bag
  ''' creates its own profile, so every new bag gets a fresh GUID.
  ''' </summary>
  Public Sub New()
    _oLocal.ReadLanguage()
    _oGlobalInfo = New claGlobalInfo
    _oGlobalSettings = New claGlobalSettings
    _oUserProfile = New claUserProfile
  End Sub
  Public Property Local As CalreVo.Kernel.ClaLocalisation
    Get
      Return _oLocal
    End Get
    Set(ByVal value As CalreVo.Kernel.ClaLocalisation)
      _oLocal = value
    End Set
  End Property
  Public Property UserProfile As claUserProfile
    Get
      Return _oUserProfile
    End Get
    Set(ByVal value As claUserProfile)
      _oUserProfile = value
    End Set
  End Property
  Public Property GlobalInfo As claGlobalInfo
    Get
      Return _oGlobalInfo
    End Get
    Set(ByVal value As claGlobalInfo)
      _oGlobalInfo = value
    End Set
  End Property
  Public Property GlobalSettings As claGlobalSettings
    Get
      Return _oGlobalSettings
    End Get
    Set(ByVal value As claGlobalSettings)
      _oGlobalSettings = value
    End Set
  End Property
End Class
Public Class claGlobalInfo
  Private _Nb_Licences As Integer
  Public Sub New()
    _Nb_Licences = 0
  End Sub
  Public Property Nb_Licences As Integer
    Get
      Return _Nb_Licences
    End Get
    Set(ByVal value As Integer)
      _Nb_Licences = value
    End Set
  End Property
  ''' <summary>
  ''' NOM_PRODUIT must equal the assembly name exactly, otherwise f_verifie_nom_application makes
  ''' initialisation fail.
  ''' </summary>
  Public Const NOM_SERVICE As String = "Volume_Artios_Server"
  Public Const NOM_SERVICE_ETENDU As String = "Volume Artios Server"
  Public Const NOM_PRODUIT As String = "Volume_Artios_Server_Monitor"
  Public Const NOM_PRODUIT_ETENDU As String = "Volume Artios Server Monitor"
  Public Const DOCUMENTATION_VAS_ADMIN As String = "VAS_Admin_"
  Public Const DOCUMENTATION_VAS_USER As String = "VAS_User_"
  Public Const CODE_ERREUR As String = "ERROR_"
  ''' <summary>
  ''' Shared and empty until Initialiser_Application passes the rename check, so read it only after
  ''' a successful call.
  ''' </summary>
  Public Shared Property Version_Produit As String = ""
End Class
''' <summary>
''' col is the SubItems index to compare. v_type selects the conversion, and any other value,
''' including Nothing from the first two constructors, compares as plain text.
''' </summary>
Public Class claListViewItemComparer
  Implements System.Collections.IComparer
  Private col As Integer
  Private order As SortOrder
  Private v_type As String
  Public Sub New()
    col = 0
    order = SortOrder.Ascending
  End Sub
  Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
    col = column
    Me.order = order
  End Sub
  Public Sub New(ByVal column As Integer, ByVal order As SortOrder, ByVal p_type As String)
    col = column
    Me.order = order
    v_type = p_type
  End Sub
  Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
    ' Example: cells "9" and "10" give a negative result under int but a positive one under str,
    ' because text is compared character by character. Under int or dat, CInt and CDate throw when
    ' a cell cannot be converted.
    Dim returnVal As Integer = -1
    Select Case v_type
      Case "str"
        returnVal = [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
      Case "int"
        returnVal = CInt(DirectCast(x, ListViewItem).SubItems(col).Text).CompareTo(CInt(DirectCast(y, ListViewItem).SubItems(col).Text))
      Case "dat"
        returnVal = Date.Compare(CDate(DirectCast(x, ListViewItem).SubItems(col).Text), CDate(DirectCast(y, ListViewItem).SubItems(col).Text))
      Case Else
        returnVal = [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
    End Select
    ' Negating reverses the order for Descending; SortOrder.None behaves like Ascending.
    If order = SortOrder.Descending Then
      returnVal *= -1
    End If
    Return returnVal
  End Function
End Class
Public Class claUserProfile
  Private _Id_GUID As String
  Private _Id_Poste As String
  Private _Id_User As String
  Private _MultiSession As Boolean
  ''' <summary>
  ''' Values are captured once at construction; later changes to the machine or user name are not
  ''' reflected.
  ''' </summary>
  Public Sub New()
    _Id_GUID = System.Guid.NewGuid.ToString
    _Id_Poste = System.Environment.MachineName
    _Id_User = System.Environment.UserName
    _MultiSession = CalreVo.Kernel.SystemTools.MultiSession
  End Sub
  Public ReadOnly Property Id_GUID As String
    Get
      Return _Id_GUID
    End Get
  End Property
  Public ReadOnly Property Id_Poste As String
    Get
      Return _Id_Poste
    End Get
  End Property
  Public ReadOnly Property Id_User As String
    Get
      Return _Id_User
    End Get
  End Property
  Public ReadOnly Property MultiSession As Boolean
    Get
      Return _MultiSession
    End Get
  End Property
End Class
Public Class claWinMain
  Private _oBag As claBag
  Private _oGlobalSettings As claGlobalSettings
  Private _oLocal As CalreVo.Kernel.ClaLocalisation
  ''' <summary>
  ''' True by default, but f_Lire_ArgumentLigneCommande first resets it to False, so after
  ''' initialisation it is True only when /background or /minimize was passed.
  ''' </summary>
  Private _Argument_Background As Boolean = True
  Public ReadOnly Property Argument_Background As Boolean
    Get
      Return _Argument_Background
    End Get
  End Property
  ''' <summary>
  ''' Must run before the other members use _oBag. It returns False and leaves the version empty
  ''' when the assembly was renamed.
  ''' </summary>
  Public Function Initialiser_Application(ByVal p_Bag As claBag) As Boolean
    _oBag = p_Bag
    _oLocal = _oBag.Local
    _oGlobalSettings = _oBag.GlobalSettings
    ' Lecture des arguments de la ligne de commande
    f_Lire_ArgumentLigneCommande()
    ' Le programme est toujours appelé en utilisant le
    ' nom de l'application par défaut. Sauf si un petit
    ' malin y touche. Il vérifie donc si le programme
    ' n'a pas été renommé
    If Not f_verifie_nom_application() Then Return False
    claGlobalInfo.Version_Produit = String.Format("{0}.{1}.{2}.{3}", My.Application.Info.Version.Major _
                                                  , My.Application.Info.Version.Minor _
                                                  , My.Resources.Revision _
                                                  , My.Application.Info.Version.Build)
    Return True
  End Function
  ''' <summary>
  ''' Suited to a ThreadException handler. The error form gets empty contact fields, and the process
  ''' ends only when the form returns Abort. If building or showing the form throws, a plain message
  ''' box is shown and the process ends whatever happens.
  ''' </summary>
  Public Sub OnApplicationError(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
    Dim ShouldQuit As Boolean = False
    Try
      Dim oForm As New CalreVo.Kernel.frmErreur
      With oForm
        .AppName = claGlobalInfo.NOM_PRODUIT_ETENDU
        .Organisation = ""
        .SmtpServer = ""
        .AdminName = ""
        .AdminEmail = ""
        .UserName = ""
        .UserEmail = ""
        .Formulaire_Configurer(e.Exception)
        If .ShowDialog = DialogResult.Abort Then ShouldQuit = True
      End With
    Catch oErr As Exception
      Try
        MessageBox.Show("Application Fatal error : " + e.Exception.ToString(), "Fatal error", MessageBoxButtons.OK, MessageBoxIcon.[Error])
      Finally
        ShouldQuit = True
      End Try
    Finally
      ' End terminates the process immediately instead of returning to the caller.
      If ShouldQuit Then
        End
      End If
    End Try
  End Sub
  ''' <summary>
  ''' The &lt;&gt; comparison is case-sensitive under the default binary compare. On mismatch, the
  ''' second message line puts the expected name in place of %1.
  ''' </summary>
  Private Function f_verifie_nom_application() As Boolean
    ' Le programme est toujours appelé en utilisant le
    ' nom de l'application par défaut. Sauf si un petit
    ' malin y touche. Il vérifie donc si le programme
    ' n'a pas été renommé
    If My.Application.Info.AssemblyName <> claGlobalInfo.NOM_PRODUIT Then
      Dim l_message As String = _oBag.Local.GetText(Asy.IdRes, "_#0000", "Vous avez renommé l'application !")
      l_message &= vbNewLine & _oBag.Local.GetText(Asy.IdRes, "_#0000", "Veuillez rétablir le nom de %1 avant de l'exécuter.", claGlobalInfo.NOM_PRODUIT)
      MsgBox(l_message, MsgBoxStyle.Critical, claGlobalInfo.NOM_PRODUIT)
      Return False
    End If
    Return True
  End Function
  Private Sub f_Lire_ArgumentLigneCommande()
    _Argument_Background = False
    Dim arg As String
    ' Exemple de commande :
    ' Volume_Artios_Server_Monitor.exe /normal
    For Each arg In My.Application.CommandLineArgs
      ' Matching is by prefix and ignores case, so "/Background" or "/minimized" also set the
      ' flag; "/normal" and any other argument leave it False.
      If arg.ToLower.StartsWith("/background") Then
        _Argument_Background = True
      ElseIf arg.ToLower.StartsWith("/minimize") Then
        _Argument_Background = True
      End If
    Next
  End Sub
End Class
End Namespace

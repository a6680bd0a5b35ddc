' Window that lists the connections reported by the server. Callers are expected to call
' Afficher_Infos first, which stores the version fields and license count and empties the buffer.
' They then call Ajouter_Connexion once per connection line, which turns each line into a list
' item and adds its text to a running string. Afficher_Connexions then redraws the list only when
' that string differs from the one last drawn. Clicking a column header sorts the list.
Option Explicit On
Option Strict Off

'----------------------------------------------------------------------------------------------------------------------
' Description       : Etat des connexions
' Nom du fichier    : frmConnexions.vb
'----------------------------------------------------------------------------------------------------------------------

Imports CalreVo.Kernel

Namespace Volume_Artios_Server
Public Class frmConnexions

    ''' <summary>
    ''' Starts at -1 so that no column matches it, which makes the first header click always sort
    ''' ascending.
    ''' </summary>
    Private _SortColumn As Integer = -1
    ''' <summary>
    ''' Sized by Afficher_Infos to the license count. Only slots 0 to _Idx_tabItems are filled; the
    ''' slots after them stay Nothing.
    ''' </summary>
    Private _tabItems() As ListViewItem
    ''' <summary>
    ''' Index of the last filled slot in _tabItems. A value of -1 means no item is buffered.
    ''' </summary>
    Private _Idx_tabItems As Integer = -1
    ''' <summary>
    ''' All connection lines received since the last Afficher_Infos, joined with no separator. It
    ''' acts as a fingerprint of the current batch.
    ''' </summary>
    Private _Chaine_Connexions_Compactee As String = ""
    ''' <summary>
    ''' Fingerprint of the batch that was last drawn. Afficher_Connexions compares it with the
    ''' current one to skip redundant redraws.
    ''' </summary>
    Private _Derniere_Chaine_Connexions As String = ""

    Private _oBag As claBag
    Private _oLocal As ClaLocalisation

    Public _Numero_version_serveur As String = ""
    Public _Numero_update_serveur As String

    Public _Collection_licences As New Collection

    Public _Pic_Nb_Licences As Integer
    Public _Pic_Date As Date

#Region " Constructeurs "

    '----------------------------------------------------------------------------------------------------------------------
    '   Constructeur standard
    '----------------------------------------------------------------------------------------------------------------------
    Public Sub New(ByVal p_Bag As claBag)
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        ' Conservation du Bag
        _oBag = p_Bag
        ' Must be set before the two calls below, because both read _oLocal for their translated
        ' texts.
        _oLocal = _oBag.Local

        ' Traduction
        Formulaire_Localiser()

        ' Initialisation de la grille
        Grille_Creation_colonnes()

        ' Vidage du label d'info de licences
        lbl_Pic_licences.Text = ""

    End Sub

#End Region

#Region " Formulaire "

    '----------------------------------------------------------------------------------------------------------------------
    '   Formulaire_Localiser
    '
    '   Traductions des différents éléments du formulaire
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub Formulaire_Localiser()

        ' The %1 in the template takes the single array value. The major and minor application
        ' version follow after a space, so version 3.4 adds " 3.4".
        Me.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Etat des connexions %1", New String() {"WellaVo"}) _
                  & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        btn_Fermer.Text = _oLocal.GetText(Asy.IdRes, "_#0000", "Fermer", New String() {})

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   btn_fermer_Click
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub btn_fermer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Fermer.Click

        Me.Close()

    End Sub

#End Region

#Region " Grille "

    '------------------------------------------------------------------------------------------------------------------------
    '   Creation des colonnes
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Grille_Creation_colonnes()

        ' The column order must match the order of the subitems built in Ajouter_Connexion:
        ' station, user, version, connection, last contact.
        lvw_Connexions.Columns.Add(_oLocal.GetText(Asy.IdRes, "_#0000", "Id Poste", New String() {}), 120, HorizontalAlignment.Center)
        lvw_Connexions.Columns.Add(_oLocal.GetText(Asy.IdRes, "_#0000", "Id Utilisateur", New String() {}), 120, HorizontalAlignment.Center)
        lvw_Connexions.Columns.Add(_oLocal.GetText(Asy.IdRes, "_#0000", "Version", New String() {}), 80, HorizontalAlignment.Center)
        lvw_Connexions.Columns.Add(_oLocal.GetText(Asy.IdRes, "_#0000", "Connexion", New String() {}), 130, HorizontalAlignment.Center)
        lvw_Connexions.Columns.Add(_oLocal.GetText(Asy.IdRes, "_#0000", "Dernier contact", New String() {}), 130, HorizontalAlignment.Center)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   Afficher_Infos
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub Afficher_Infos(ByVal p_Chaine_Infos As String)

        Dim l_tab_Info() As String

        ' Si chaine vide : sortir
        If p_Chaine_Infos.Length = 0 Then
            ' An empty string leaves the previous version, license count and buffer unchanged.
            Exit Sub
        End If

        ' Decoupage de la chaine
        l_tab_Info = p_Chaine_Infos.Split(";")
        ' At least four fields are required. Field 2 is not read. For "5.2;3;x;10", the version is
        ' "5.2", the update is "3", and the license count is 10.
        If l_tab_Info.GetUpperBound(0) < 3 Then
            Exit Sub
        End If

        ' Conservation données version
        _Numero_version_serveur = l_tab_Info(0)
        ' CType throws if field 3 is not numeric, so the buffer below is then not reset.
        _Numero_update_serveur = l_tab_Info(1)

        ' Conservation nb licences
        _oBag.GlobalInfo.Nb_Licences = CType(l_tab_Info(3), Integer)

        ' Redimensionnement du tableau de ListViewItem
        ReDim _tabItems(_oBag.GlobalInfo.Nb_Licences - 1)

        ' RAZ index_tabItems
        _Idx_tabItems = -1

        ' Vidage de la chaine de connexions compactée
        _Chaine_Connexions_Compactee = ""

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   Ajouter_Connexion
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub Ajouter_Connexion(ByVal p_Chaine_Connexions As String)

        Dim l_Item As ListViewItem
        Dim l_tab_Infos() As String

        ' Si chaine vide : sortir
        If p_Chaine_Connexions.Length = 0 Then
            ' An empty line adds nothing to the fingerprint, so it cannot trigger a redraw.
            Exit Sub
        End If

        ' Mise à jour de la chaine de connexions compactée
        _Chaine_Connexions_Compactee = _Chaine_Connexions_Compactee & p_Chaine_Connexions

        ' Si connexion existante : on l'ajoute
        l_tab_Infos = p_Chaine_Connexions.Split(";")
        ' The line still counts toward the fingerprint when it has fewer than six fields, but no
        ' list item is built for it.
        If l_tab_Infos.GetUpperBound(0) >= 5 Then
            l_Item = New ListViewItem

            l_Item.Text = l_tab_Infos(0)
            l_Item.SubItems.Add(l_tab_Infos(1))
            ' Fields 2 and 3 are joined with a dot into one version column, so "P1;U7;4;12;c;d"
            ' shows "4.12".
            l_Item.SubItems.Add(l_tab_Infos(2) & "." & l_tab_Infos(3))
            l_Item.SubItems.Add(l_tab_Infos(4))
            l_Item.SubItems.Add(l_tab_Infos(5))
            l_Item.ImageIndex = 0

            ' Each valid line takes the next slot, in the order the calls arrive.
            _Idx_tabItems = _Idx_tabItems + 1
            _tabItems(_Idx_tabItems) = l_Item

        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   Afficher_Connexions
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub Afficher_Connexions()

        ' Si chaine precedente = chaine actuelle : on sort
        If StrComp(_Chaine_Connexions_Compactee, _Derniere_Chaine_Connexions) = 0 Then
            ' An identical batch leaves the list as it is. This keeps the user's selection and
            ' scroll position between polls that return the same data.
            Exit Sub
        Else
            ' Conservation de la chaine
            _Derniere_Chaine_Connexions = _Chaine_Connexions_Compactee

        End If

        ' Effacement des items de la picklist
        lvw_Connexions.Items.Clear()

        ' Ajout des items de la picklist
        If _Idx_tabItems > -1 Then
            ' Copies only the filled slots into an array of exact size. For example, when
            ' _Idx_tabItems is 2, three items are copied and the empty trailing slots are left
            ' out.
            Dim l_tabItems(_Idx_tabItems) As ListViewItem
            Array.Copy(_tabItems, l_tabItems, _Idx_tabItems + 1)
            lvw_Connexions.Items.AddRange(l_tabItems)
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    '   listview sur en tete : trie
    '----------------------------------------------------------------------------------------------------------------------
    Private Sub lvw_Connexions_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvw_Connexions.ColumnClick
        ' A click on a new column always starts ascending. A repeated click on the same column
        ' switches between ascending and descending.
        If (e.Column <> _SortColumn) Then
            _SortColumn = e.Column
            lvw_Connexions.Sorting = System.Windows.Forms.SortOrder.Ascending
        Else
            If (lvw_Connexions.Sorting = System.Windows.Forms.SortOrder.Ascending) Then
                lvw_Connexions.Sorting = System.Windows.Forms.SortOrder.Descending
            Else
                lvw_Connexions.Sorting = System.Windows.Forms.SortOrder.Ascending
            End If
        End If

        lvw_Connexions.Sort()
        ' A new comparer is built on every click, using the clicked column and the direction just
        ' chosen.
        lvw_Connexions.ListViewItemSorter = New claListViewItemComparer(e.Column, lvw_Connexions.Sorting)
    End Sub
#End Region

End Class
End Namespace

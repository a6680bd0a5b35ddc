' Stand-in for the maker's CalreVo.Kernel library: the about box, its licence description, and the error form.

''' <summary>The licence fields that the about box is handed; no licence logic is in this stand-in.</summary>
Public Class claLicenceManager
    Public LIC_IL As Integer
    Public LIC_VL As Integer
    Public LIC_CLV As String = ""
    Public LIC_NbParties As Integer
    Public LIC_AvecCRCE As Boolean
    Public LIC_CEV As String = ""
    Public Nom_Produit As String = ""
    Public Nom_Version As String = ""
    Public Texte_Application As String = ""
End Class

''' <summary>Shows product, version, copyright, links and logo.</summary>
Public Class frmAProposDe
    Inherits Form

    Private ReadOnly _Licence As claLicenceManager
    Public Property Texte_Copyright As String = ""
    Public ReadOnly Property DicUrl As New Dictionary(Of String, String)
    Public Property Logo As Image
    Public Property IconPng As Image

    Public Sub New(ByVal p_Licence As claLicenceManager, ByVal p_Option As Boolean)
        _Licence = p_Licence
        Text = p_Licence.Texte_Application
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(380, 220)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim l_Pile As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(10)}
        Dim l_Ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        l_Pile.Controls.Add(New PictureBox With {.Image = Logo, .SizeMode = PictureBoxSizeMode.AutoSize})
        l_Pile.Controls.Add(New Label With {.Text = _Licence.Nom_Produit & " " & _Licence.Nom_Version, .AutoSize = True})
        l_Pile.Controls.Add(New Label With {.Text = "Copyright " & Texte_Copyright, .AutoSize = True})
        For Each l_Url As KeyValuePair(Of String, String) In DicUrl
            l_Pile.Controls.Add(New LinkLabel With {.Text = l_Url.Key & " : " & l_Url.Value, .AutoSize = True})
        Next
        l_Pile.Controls.Add(l_Ok)
        Controls.Add(l_Pile)
        AcceptButton = l_Ok
        If IconPng IsNot Nothing Then Icon = Icon.FromHandle(New Bitmap(IconPng).GetHicon())
        MyBase.OnLoad(e)
    End Sub
End Class

''' <summary>Shows an exception; Abort quits the application, Continue goes on.</summary>
Public Class frmErreur
    Inherits Form

    Public Property AppName As String = ""
    Public Property Organisation As String = ""
    Public Property SmtpServer As String = ""
    Public Property AdminName As String = ""
    Public Property AdminEmail As String = ""
    Public Property UserName As String = ""
    Public Property UserEmail As String = ""
    Private ReadOnly _Details As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

    Public Sub New()
        Dim l_Boutons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 34}
        l_Boutons.Controls.Add(New Button With {.Text = "Quitter", .DialogResult = DialogResult.Abort})
        l_Boutons.Controls.Add(New Button With {.Text = "Continuer", .DialogResult = DialogResult.Ignore})
        Controls.Add(_Details)
        Controls.Add(l_Boutons)
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(560, 300)
    End Sub

    Public Sub Formulaire_Configurer(ByVal p_Exception As Exception)
        Text = AppName
        _Details.Text = p_Exception.GetType().FullName & " : " & p_Exception.Message & vbCrLf & vbCrLf & p_Exception.ToString()
    End Sub
End Class

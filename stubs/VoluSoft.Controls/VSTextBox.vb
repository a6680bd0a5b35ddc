' Stand-in for the maker's VoluSoft.Controls library: a label, a text box and an optional button on its right.
Imports System.ComponentModel

Public Enum eTextBoxDataType
    [String]
    [Integer]
End Enum

Public Class VSTextBox
    Inherits UserControl

    Private ReadOnly _Label As New Label With {.TextAlign = ContentAlignment.MiddleLeft}
    Private ReadOnly _Box As New TextBox
    Private Const LARGEUR_BOUTON As Integer = 24
    Private ReadOnly _Button As New Button With {.Visible = False}
    Private _BoxWidth As Integer = 100
    Private _DerniereValeurValide As String = ""

    Public Event RightButtonClick As EventHandler

    Public Sub New()
        Controls.AddRange(New Control() {_Label, _Box, _Button})
        AddHandler _Button.Click, Sub(sender, e) RaiseEvent RightButtonClick(Me, e)
        AddHandler _Box.Validating, AddressOf Box_Validating
    End Sub

    Public Property LabelText As String
        Get
            Return _Label.Text
        End Get
        Set(ByVal value As String)
            _Label.Text = value
        End Set
    End Property

    Public Property LabelFont As Font
        Get
            Return _Label.Font
        End Get
        Set(ByVal value As Font)
            _Label.Font = value
        End Set
    End Property

    ''' <summary>The box's text; Text names it too.</summary>
    Public Property BoxText As String
        Get
            Return _Box.Text
        End Get
        Set(ByVal value As String)
            _Box.Text = value
            If EstValide(value) Then _DerniereValeurValide = value
        End Set
    End Property

    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return BoxText
        End Get
        Set(ByVal value As String)
            BoxText = value
        End Set
    End Property

    Public Property BoxWidth As Integer
        Get
            Return _BoxWidth
        End Get
        Set(ByVal value As Integer)
            _BoxWidth = value
            PerformLayout()
        End Set
    End Property

    ''' <summary>When True, the label takes the width that the box and the button leave.</summary>
    Public Property Autoscaling As Boolean = True

    Public Property TextAlign As HorizontalAlignment
        Get
            Return _Box.TextAlign
        End Get
        Set(ByVal value As HorizontalAlignment)
            _Box.TextAlign = value
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return _Box.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _Box.ReadOnly = value
        End Set
    End Property

    Private _RbtnVisible As Boolean

    Public Property RbtnVisible As Boolean
        Get
            Return _RbtnVisible
        End Get
        Set(ByVal value As Boolean)
            _RbtnVisible = value
            _Button.Visible = value
            PerformLayout()
        End Set
    End Property

    Public Property RbtnImage As Image
        Get
            Return _Button.Image
        End Get
        Set(ByVal value As Image)
            _Button.Image = value
        End Set
    End Property

    ''' <summary>With Integer, the box admits only whole numbers from MinValue to MaxValue.</summary>
    Public Property BoxDataType As eTextBoxDataType = eTextBoxDataType.String
    Public Property MinValue As Integer = Integer.MinValue
    Public Property MaxValue As Integer = Integer.MaxValue

    Private Function EstValide(ByVal p_Texte As String) As Boolean
        If BoxDataType <> eTextBoxDataType.Integer Then Return True
        Dim l_Valeur As Integer
        Return Integer.TryParse(p_Texte, l_Valeur) AndAlso l_Valeur >= MinValue AndAlso l_Valeur <= MaxValue
    End Function

    ''' <summary>An entry outside the data type keeps the last valid value.</summary>
    Private Sub Box_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        If EstValide(_Box.Text) Then
            _DerniereValeurValide = _Box.Text
        Else
            _Box.Text = _DerniereValeurValide
        End If
    End Sub

    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        Dim l_Bouton As Integer = If(_RbtnVisible, LARGEUR_BOUTON, 0)
        Dim l_Boite As Integer = Math.Min(_BoxWidth, Width - l_Bouton)
        Dim l_Libelle As Integer = If(Autoscaling, Width - l_Boite - l_Bouton, Math.Min(_Label.PreferredWidth, Width - l_Boite - l_Bouton))
        _Label.SetBounds(0, 0, l_Libelle, Height)
        _Box.SetBounds(l_Libelle, 0, l_Boite, Height)
        _Button.SetBounds(l_Libelle + l_Boite, 0, l_Bouton, Height)
        MyBase.OnLayout(e)
    End Sub
End Class

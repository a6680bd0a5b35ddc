' Stand-in for the maker's VoluSoft.Controls library: a check box with its label.
Public Class VSCheckBox
    Inherits UserControl

    Private ReadOnly _Case As New CheckBox With {.Dock = DockStyle.Fill}

    Public Event CheckedChanged As EventHandler

    Public Sub New()
        Controls.Add(_Case)
        AddHandler _Case.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(Me, e)
    End Sub

    Public Property LabelText As String
        Get
            Return _Case.Text
        End Get
        Set(ByVal value As String)
            _Case.Text = value
        End Set
    End Property

    Public Property Checked As Boolean
        Get
            Return _Case.Checked
        End Get
        Set(ByVal value As Boolean)
            _Case.Checked = value
        End Set
    End Property

    Public Property ImageList As ImageList
    Public Property RbtnButtonEnabled As Boolean
End Class

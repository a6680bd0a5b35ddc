' Stand-in for the maker's CalreVo.Kernel library: texts are the callers' default texts, with their arguments.
Imports System.Globalization

Public Class ClaLocalisation
    Private _Language As String = "fr"

    ''' <summary>Two-letter code of the language read by ReadLanguage.</summary>
    Public ReadOnly Property Language As String
        Get
            Return _Language
        End Get
    End Property

    Public Sub ReadLanguage()
        _Language = CultureInfo.CurrentUICulture.TwoLetterISOLanguageName
    End Sub

    ''' <summary>The default text with %1..%n replaced by the arguments in order and %/ by a line break.</summary>
    Public Function GetText(ByVal p_IdRes As Integer, ByVal p_Code As String, ByVal p_Texte As String, ByVal ParamArray p_Arguments() As Object) As String
        Dim l_Texte As String = p_Texte.Replace("%/", vbCrLf)
        ' From the last to the first, so that %1 does not eat the start of %10.
        For l_i As Integer = p_Arguments.Length To 1 Step -1
            l_Texte = l_Texte.Replace("%" & l_i, CStr(p_Arguments(l_i - 1)))
        Next
        Return l_Texte
    End Function
End Class

' Stand-in for the maker's CalreVo.Kernel library: small tools and the registry access.
Imports Microsoft.Win32

Public NotInheritable Class SqlTools
    ''' <summary>The text as a quoted literal for DataTable.Select.</summary>
    Public Shared Function PrepareString(ByVal p_Texte As String) As String
        Return "'" & p_Texte.Replace("'", "''") & "'"
    End Function
End Class

Public NotInheritable Class SystemTools
    ''' <summary>True in a remote (terminal server) session.</summary>
    Public Shared ReadOnly Property MultiSession As Boolean
        Get
            Return SystemInformation.TerminalServerSession
        End Get
    End Property
End Class

Public Class ClaRegistryBase
    Public Function ReadValue(ByVal p_Racine As RegistryKey, ByVal p_Cle As String, ByVal p_Nom As String, ByVal p_Defaut As String) As String
        Try
            Using l_Cle As RegistryKey = p_Racine.OpenSubKey(p_Cle)
                Return If(l_Cle Is Nothing, p_Defaut, CStr(l_Cle.GetValue(p_Nom, p_Defaut)))
            End Using
        Catch
            Return p_Defaut
        End Try
    End Function

    Public Function WriteValue(ByVal p_Racine As RegistryKey, ByVal p_Cle As String, ByVal p_Nom As String, ByVal p_Valeur As String) As Boolean
        Try
            Using l_Cle As RegistryKey = p_Racine.CreateSubKey(p_Cle)
                l_Cle.SetValue(p_Nom, p_Valeur)
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function DeleteValue(ByVal p_Racine As RegistryKey, ByVal p_Cle As String, ByVal p_Nom As String) As Boolean
        Try
            Using l_Cle As RegistryKey = p_Racine.OpenSubKey(p_Cle, True)
                l_Cle.DeleteValue(p_Nom)
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function
End Class

' Stand-in for the maker's CalreVo.Kernel library: an XML file of sections holding keys and numbered entries.
Imports System.IO
Imports System.Xml.Linq

Public Class claXmlIniManager
    Public Const COMMON_FILE_NAME As String = "CalreVo.settings.xml"

    ''' <summary>
    ''' Folder of the settings file that the monitor and the server share: the machine's common application
    ''' data folder, unless the environment variable CALREVO_COMMON_FOLDER names another (as tests do).
    ''' </summary>
    Public Shared Property CommonFolder As String = If(Environment.GetEnvironmentVariable("CALREVO_COMMON_FOLDER"),
        Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CalreVo"))

    Private _Path As String
    Private _Document As XDocument

    Public Sub Load_CommonFolder()
        Load_ThisPath(Path.Combine(CommonFolder, COMMON_FILE_NAME))
    End Sub

    ''' <summary>Loads the file, or starts empty when there is none; Save writes to this path.</summary>
    Public Sub Load_ThisPath(ByVal p_Path As String)
        _Path = p_Path
        _Document = If(File.Exists(p_Path), XDocument.Load(p_Path), New XDocument(New XElement("settings")))
    End Sub

    Public Sub Save()
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(_Path)))
        _Document.Save(_Path)
    End Sub

    Public Function GetValue(ByVal p_Section As String, ByVal p_Key As String, ByVal p_Defaut As String) As String
        Dim l_Key As XElement = Find(Section(p_Section, False), "key", "name", p_Key)
        Return If(l_Key Is Nothing, p_Defaut, l_Key.@value)
    End Function

    Public Function KeyExists(ByVal p_Section As String, ByVal p_Key As String) As Boolean
        Return Find(Section(p_Section, False), "key", "name", p_Key) IsNot Nothing
    End Function

    ''' <summary>Writes the key; Nothing removes it.</summary>
    Public Sub SetValue(ByVal p_Section As String, ByVal p_Key As String, ByVal p_Valeur As Object)
        Dim l_Section As XElement = Section(p_Section, True)
        Dim l_Key As XElement = Find(l_Section, "key", "name", p_Key)
        If l_Key IsNot Nothing Then l_Key.Remove()
        If p_Valeur IsNot Nothing Then l_Section.Add(Entry(p_Key, CStr(p_Valeur)))
    End Sub

    ''' <summary>The numbered entry of the section as a dictionary, empty past the last one.</summary>
    Public Function GetData(ByVal p_Section As String, ByVal p_Index As Integer) As Dictionary(Of String, String)
        Dim l_Data As New Dictionary(Of String, String)
        Dim l_Entry As XElement = Find(Section(p_Section, False), "data", "index", CStr(p_Index))
        If l_Entry IsNot Nothing Then
            For Each l_Key As XElement In l_Entry.Elements("key")
                l_Data(l_Key.@name) = l_Key.@value
            Next
        End If
        Return l_Data
    End Function

    Public Sub SetData(ByVal p_Section As String, ByVal p_Index As Integer, ByVal p_Data As Dictionary(Of String, String))
        Dim l_Section As XElement = Section(p_Section, True)
        Dim l_Entry As XElement = Find(l_Section, "data", "index", CStr(p_Index))
        If l_Entry IsNot Nothing Then l_Entry.Remove()
        l_Section.Add(New XElement("data", New XAttribute("index", p_Index), From l_Pair In p_Data Select Entry(l_Pair.Key, l_Pair.Value)))
    End Sub

    Public Sub DeleteSection(ByVal p_Section As String)
        Dim l_Section As XElement = Section(p_Section, False)
        If l_Section IsNot Nothing Then l_Section.Remove()
    End Sub

    Private Function Section(ByVal p_Section As String, ByVal p_Creer As Boolean) As XElement
        Dim l_Section As XElement = Find(_Document.Root, "section", "name", p_Section)
        If l_Section Is Nothing AndAlso p_Creer Then
            l_Section = New XElement("section", New XAttribute("name", p_Section))
            _Document.Root.Add(l_Section)
        End If
        Return l_Section
    End Function

    Private Shared Function Find(ByVal p_Parent As XElement, ByVal p_Element As String, ByVal p_Attribut As String, ByVal p_Valeur As String) As XElement
        If p_Parent Is Nothing Then Return Nothing
        Return p_Parent.Elements(p_Element).FirstOrDefault(Function(e) CStr(e.Attribute(p_Attribut)) = p_Valeur)
    End Function

    Private Shared Function Entry(ByVal p_Key As String, ByVal p_Valeur As String) As XElement
        Return New XElement("key", New XAttribute("name", p_Key), New XAttribute("value", p_Valeur))
    End Function
End Class

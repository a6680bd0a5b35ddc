' Stand-in for Windows' Notepad, which is not on this machine: shows, read-only, the text file it is given.
' The monitor passes the path unquoted, so all the arguments joined by spaces are the path.
Imports System.IO

Module modNotepad
    <STAThread>
    Sub Main(ByVal p_Arguments() As String)
        Dim l_Chemin As String = String.Join(" ", p_Arguments)
        Dim l_Form As New Form With {.Text = l_Chemin & " - Bloc-notes", .ClientSize = New Size(760, 480)}
        l_Form.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                              .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9),
                                              .Text = File.ReadAllText(l_Chemin).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)})
        Application.Run(l_Form)
    End Sub
End Module

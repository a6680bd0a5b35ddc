' Stand-in for the maker's CalreVo.Kernel library: a TCP client exchanging one UTF-8 line per request and per reply.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Class ClaTcpClient
    Private Const DELAI_MS As Integer = 10000
    Private _Client As TcpClient
    Private _Lecteur As StreamReader
    Private _Ecrivain As StreamWriter

    Public Property Nom_serveur As String = "localhost"
    Public Property Numero_Port As Integer
    Public Property Message_Erreur As String = ""

    Public Function Connexion_Serveur() As Boolean
        Return Essayer(Sub()
                           Deconnexion_Serveur()
                           _Client = New TcpClient()
                           ' The machine's own name is reached on loopback, where the servers of this machine listen.
                           Dim l_Hote As String = If(String.Equals(Nom_serveur, Environment.MachineName, StringComparison.OrdinalIgnoreCase), "localhost", Nom_serveur)
                           If Not _Client.ConnectAsync(l_Hote, Numero_Port).Wait(DELAI_MS) Then Throw New TimeoutException("Connexion au serveur " & Nom_serveur & ":" & Numero_Port & " : délai dépassé")
                           _Client.ReceiveTimeout = DELAI_MS
                           _Client.SendTimeout = DELAI_MS
                           Dim l_Flux As NetworkStream = _Client.GetStream()
                           _Lecteur = New StreamReader(l_Flux, New UTF8Encoding(False))
                           _Ecrivain = New StreamWriter(l_Flux, New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
                       End Sub)
    End Function

    Public Function Envoi_Demande_Client(ByVal p_Demande As String) As Boolean
        Return Essayer(Sub() _Ecrivain.WriteLine(p_Demande))
    End Function

    Public Function Lire_Reponse_Serveur(ByRef p_Reponse As String) As Boolean
        Dim l_Reponse As String = Nothing
        Dim l_Ok As Boolean = Essayer(Sub()
                                          l_Reponse = _Lecteur.ReadLine()
                                          If l_Reponse Is Nothing Then Throw New IOException("Connexion fermée par le serveur")
                                      End Sub)
        p_Reponse = If(l_Reponse, "")
        Return l_Ok
    End Function

    Public Sub Deconnexion_Serveur()
        If _Client IsNot Nothing Then _Client.Close()
        _Client = Nothing
    End Sub

    Private Function Essayer(ByVal p_Action As Action) As Boolean
        Message_Erreur = ""
        Try
            p_Action()
            Return True
        Catch l_Ex As Exception
            Message_Erreur = If(l_Ex.InnerException, l_Ex).Message
            Return False
        End Try
    End Function
End Class

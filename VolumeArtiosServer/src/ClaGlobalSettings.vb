Imports CalreVo.Kernel

Public Class claGlobalSettings

    '--------------------------------------------------------------------------------------------------------
    '   Paramètres stockés dans le fichier XML
    '--------------------------------------------------------------------------------------------------------

    'Section Vmc.Artios
    Private _oXmlManager As claXmlIniManager
    ''' <summary>
    ''' Section and key names shared by Load, Save and SaveEmptyKeys; all three must pass the same
    ''' strings to GetValue, SetValue and KeyExists to reach the same entries.
    ''' </summary>
    Const SECTION_ARTIOS = "vmc.artios"
    Const KEY_ARTIOS_LISTENING_PORT = "vmc.artios.listening.port"
    Const KEY_ARTIOS_CODEPAGE_UTF8 = "vmc.artios.codepage.utf-8"
    Const KEY_ARTIOS_CONFIG_DIRECTORY = "vmc.artios.config.directory"
    'Section Cadx
    Const SECTION_CADX = "cadx"
    Const KEY_CADX_NB_ESSAIS_REPONSE_OK = "cadx.nb_essais_reponse_ok"
    Const KEY_CADX_TEMPS_ATTENTE_ENTRE_ESSAIS = "cadx.temps_attente_entre_essais"
    'Valeurs par défaut
    Public Const LISTENING_PORT_ARTIOS_SERVER_DEFAUT = "16000"
    ''' <summary>
    ''' Fallbacks that Load uses when GetValue returns an empty string for the cadx keys.
    ''' </summary>
    Const CADX_NB_ESSAIS_REPONSE_OK_DEFAUT = 120
    Const CADX_TEMPS_ATTENTE_ENTRE_ESSAIS_DEFAUT = 30


    '---------------------------------------------------------------------------------------------------------

    Public Property XmlManager() As claXmlIniManager
        Get
            XmlManager = _oXmlManager
        End Get
        Set(ByVal value As claXmlIniManager)
            _oXmlManager = value
        End Set
    End Property
    Private _Artios_Listening_Port As Integer
    Public Property Artios_Listening_port() As Integer
        Get
            Artios_Listening_port = _Artios_Listening_Port
        End Get
        Set(ByVal value As Integer)
            _Artios_Listening_Port = value
        End Set
    End Property
    Private _Artios_Config_Directory As String = ""
    Public Property Artios_Config_Directory() As String
        Get
            Artios_Config_Directory = _Artios_Config_Directory
        End Get
        Set(ByVal value As String)
            _Artios_Config_Directory = value
        End Set
    End Property
    Private _CadX_Nb_Essais_Reponse_OK As Integer
    Public ReadOnly Property CadX_Nb_Essais_Reponse_OK() As Integer
        Get
            CadX_Nb_Essais_Reponse_OK = _CadX_Nb_Essais_Reponse_OK
        End Get
    End Property
    Private _CadX_Temps_Attente_Entre_Essais As Integer
    Public ReadOnly Property CadX_Temps_Attente_Entre_Essais() As Integer
        Get
            CadX_Temps_Attente_Entre_Essais = _CadX_Temps_Attente_Entre_Essais
        End Get
    End Property

    ''' <summary>
    ''' Each call creates a new XML manager, which replaces any manager set through XmlManager,
    ''' loads it from the common folder and refills every field. Save and SaveEmptyKeys work on this
    ''' manager, so Load must run before them.
    ''' </summary>
    Public Sub Load()
        Dim sVal As String

        ' Création du gestionnaire
        _oXmlManager = New claXmlIniManager
        _oXmlManager.Load_CommonFolder()
        ' The port goes through CInt, so the stored text must be numeric; when GetValue falls back
        ' to "16000" the port is 16000. The config directory falls back to an empty string.
        With _oXmlManager
            'ARTIOS
            _Artios_Listening_Port = CInt(.GetValue(SECTION_ARTIOS, KEY_ARTIOS_LISTENING_PORT, LISTENING_PORT_ARTIOS_SERVER_DEFAUT))
            _Artios_Config_Directory = .GetValue(SECTION_ARTIOS, KEY_ARTIOS_CONFIG_DIRECTORY, "")

            'CADX
            sVal = .GetValue(SECTION_CADX, KEY_CADX_NB_ESSAIS_REPONSE_OK, "")
            ' An empty value, such as the blank one SaveEmptyKeys writes, selects the default of
            ' 120. Otherwise Val reads only the leading number, so "45s" gives 45 and text with no
            ' leading digits gives 0.
            If String.IsNullOrEmpty(sVal) Then
                _CadX_Nb_Essais_Reponse_OK = CADX_NB_ESSAIS_REPONSE_OK_DEFAUT
            Else
                _CadX_Nb_Essais_Reponse_OK = Val(sVal)
            End If
            sVal = .GetValue(SECTION_CADX, KEY_CADX_TEMPS_ATTENTE_ENTRE_ESSAIS, "")
            ' Same rule for the wait time: an empty value gives 30, and anything else goes through
            ' Val.
            If String.IsNullOrEmpty(sVal) Then
                _CadX_Temps_Attente_Entre_Essais = CADX_TEMPS_ATTENTE_ENTRE_ESSAIS_DEFAUT
            Else
                _CadX_Temps_Attente_Entre_Essais = Val(sVal)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes only the port and the config directory, then saves; the cadx values are read-only and
    ''' are never written here.
    ''' </summary>
    Public Sub Save()
        ' The string constant "16000" is turned into a number for the comparison, so a port of
        ' 16000 is passed to SetValue as Nothing rather than as the number.
        With _oXmlManager
            'ARTIOS
            If _Artios_Listening_Port = LISTENING_PORT_ARTIOS_SERVER_DEFAUT Then
                .SetValue(SECTION_ARTIOS, KEY_ARTIOS_LISTENING_PORT, Nothing)
            Else
                .SetValue(SECTION_ARTIOS, KEY_ARTIOS_LISTENING_PORT, _Artios_Listening_Port)
            End If
            .SetValue(SECTION_ARTIOS, KEY_ARTIOS_CONFIG_DIRECTORY, _Artios_Config_Directory)

            .Save()
        End With
    End Sub

    ''' <summary>
    ''' Adds a blank cadx entry only where KeyExists reports it missing, and saves only if it added
    ''' at least one. A blank entry keeps Load on the defaults 120 and 30 until a value is filled
    ''' in.
    ''' </summary>
    Public Sub SaveEmptyKeys()
        Dim bHasChanged As Boolean = False
        With _oXmlManager
            'cadx
            If Not .KeyExists(SECTION_CADX, KEY_CADX_NB_ESSAIS_REPONSE_OK) Then
                .SetValue(SECTION_CADX, KEY_CADX_NB_ESSAIS_REPONSE_OK, "")
                bHasChanged = True
            End If

            If Not .KeyExists(SECTION_CADX, KEY_CADX_TEMPS_ATTENTE_ENTRE_ESSAIS) Then
                .SetValue(SECTION_CADX, KEY_CADX_TEMPS_ATTENTE_ENTRE_ESSAIS, "")
                bHasChanged = True
            End If

            If bHasChanged Then
                .Save()
            End If
        End With
    End Sub

End Class

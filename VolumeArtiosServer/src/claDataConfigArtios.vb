' Reads and writes environment configurations kept as XML files named
' artios.config.env.<number>.xml in a single directory, mapping each file onto a typed dataset.
' Each file yields one CONFIG_ARTIOS row plus CONFIG_OVERLAYS and CONFIG_CHAMPS child rows, all
' keyed by the number taken from the file name. Load clears the dataset, lists the matching
' top-level files and hands each to f_Charger_1_Fichier, which parses it through claXmlIniManager.
' Save_Fichier writes one configuration back, rebuilding the overlay and custom field entries from
' two DataViews, and Delete_Fichier removes the file. Load and Delete_Fichier report failure
' through ErrorMsg and a False return, while Save_Fichier lets exceptions reach its caller.
Imports System.IO
Imports CalreVo.Kernel

Public Class claDataConfigArtios
  ''' <summary>
  ''' Replaced by a fresh instance at the start of each file read and of each save, so after Load it
  ''' holds the last file parsed, and a value set through XmlManager is not used by those calls.
  ''' </summary>
  Private _oXmlManager As claXmlIniManager

  Private _Config_Directory As String
  ''' <summary>
  ''' Reset to empty at the start of Load and Delete_Fichier and filled only when they return False.
  ''' </summary>
  Private _ErrorMsg As String

  ''' <summary>
  ''' File names are this prefix, a dot, the configuration number and ".xml", for example
  ''' artios.config.env.3.xml; Load's filter, Save_Fichier, Delete_Fichier and the number extraction
  ''' all rely on this shape.
  ''' </summary>
  Const PREFIXE_FICHIER As String = "artios.config.env"

  Const SECTION_ENV As String = "env"
  Const SECTION_ARTIOS As String = "volume.artios.server"
  Const SECTION_DESIGNS As String = "artios.designs"
  Const SECTION_EXCHANGE As String = "vmc.artios.exchange"
  ''' <summary>
  ''' This section and the custom fields section each hold a scalar count key plus indexed data
  ''' entries read with GetData and written with SetData.
  ''' </summary>
  Const SECTION_OVERLAYS As String = "vmc.artios.overlays"
  Const SECTION_CUSTOM_FIELDS As String = "vmc.artios.custom.fields"

  Const KEY_ID_STRING As String = "id.string.env"
  Const KEY_HOSTNAME As String = "hostname"
  Const KEY_DATABASE_TYPE As String = "database.type"
  Const KEY_ID_BASE As String = "id.base"
  Const KEY_ID_SOCIETE As String = "id.societe"
  Const KEY_ID_SITE As String = "id.site"
  Const KEY_NOM_ENV As String = "nom.env"
  Const KEY_PORT As String = "port"
  Const KEY_STD_ROOT_DIRECTORY As String = "artios.standard.directory"
  Const KEY_MFG_SEARCH As String = "artios.mfg.search"
  Const KEY_MFG_DIRECTORY As String = "artios.mfg.root.directory"
  Const KEY_ARD_SEARCH As String = "artios.ard.search"
  Const KEY_ARD_DIRECTORY As String = "artios.ard.root.directory"
  Const KEY_REVISION_SEARCH As String = "artios.designs.revision.search"
  Const KEY_XMLDATA_DIRECTORY As String = "artios.xmldata.directory"
  Const KEY_IMAGE_DIRECTORY As String = "artios.image.directory"
  Const KEY_IMAGE_WITHOUT_DIM As String = "artios.image.without.dim"
  Const KEY_VRML_DIRECTORY As String = "artios.vrml.directory"
  Const KEY_VOLUEDIT_IMAGE As String = "artios.voluedit.image"
  Const KEY_VOLUEDIT_DIRECTORY As String = "artios.voluedit.directory"
  Const KEY_VOLUEDIT_WIDTH As String = "artios.voluedit.width"
  ''' <summary>
  ''' Both count keys are stored in the main row only; the loaders decide how many entries to read
  ''' by probing for an empty entry, not from these values.
  ''' </summary>
  Const KEY_OVERLAYS As String = "overlays.number"
  Const KEY_CUSTOM_FIELDS As String = "custom.fields.number"

  ''' <summary>
  ''' Keys inside one indexed overlay entry; the custom field entry keys follow.
  ''' </summary>
  Const DATA_OVERLAY_TYPE As String = "overlay.type"
  Const DATA_OVERLAY_NAME As String = "overlay.name"
  Const DATA_OVERLAY_CLASSE As String = "overlay.classe"

  Const DATA_CUSTOM_FIELD_NAME As String = "custom.field.name"
  Const DATA_CUSTOM_FIELD_LAYOUT As String = "custom.field.for.layout"
  Const DATA_CUSTOM_FIELD_DESIGN As String = "custom.field.for.design"
  Const DATA_CUSTOM_FIELD_ID As String = "custom.field.id"
  Const DATA_CUSTOM_FIELD_CODE As String = "artios.data.code"
  Const DATA_CUSTOM_FIELD_VOLUME As String = "volume.zone.id"
  Const DATA_CUSTOM_FIELD_ORDER As String = "custom.field.order.number"

  ''' <summary>
  ''' Only stores the directory; it is checked when Load runs.
  ''' </summary>
  Public Sub New(ByVal p_Config_Directory As String)
    _Config_Directory = p_Config_Directory
  End Sub
#Region "Properties"
  Public Property XmlManager As claXmlIniManager
    Get
      Return _oXmlManager
    End Get
    Set(value As claXmlIniManager)
      _oXmlManager = value
    End Set
  End Property

  Public Property Config_Directory As String
    Get
      Return _Config_Directory
    End Get
    Set(value As String)
      _Config_Directory = value
    End Set
  End Property

  Public ReadOnly Property ErrorMsg As String
    Get
      Return _ErrorMsg
    End Get
  End Property
#End Region

  ''' <summary>
  ''' The dataset is cleared before any check, so a False return leaves it empty, or holding the
  ''' rows of files parsed before the one that failed.
  ''' </summary>
  Public Function Load(ByRef ds As dsConfigArtios0) As Boolean
    Dim p_FileName As String
    Dim FileFilter As String

    FileFilter = PREFIXE_FICHIER & ".*.xml"
    p_FileName = ""
    _ErrorMsg = ""

    ds.Clear()

    ' Runs outside the Try, so a directory set to Nothing raises NullReferenceException here
    ' instead of returning False.
    If _Config_Directory.Length = 0 Then
      _ErrorMsg = "Le nom du répertoire est vide"
      Return False
    End If

    If Not FileIO.FileSystem.DirectoryExists(_Config_Directory) Then
      _ErrorMsg = String.Format("Le répertoire {0} n'existe pas", _Config_Directory)
      Return False
    End If

    Try
      ' p_FileName is declared outside the loop so the catch below can name the file being parsed;
      ' it stays "" if listing the directory itself fails.
      For Each p_FileName In FileIO.FileSystem.GetFiles(_Config_Directory, FileIO.SearchOption.SearchTopLevelOnly, FileFilter)
        f_Charger_1_Fichier(ds, p_FileName)
      Next
    Catch ex As Exception
      _ErrorMsg = String.Format("Erreur lors du chargement du fichier {0} : {1} ", p_FileName, ex.Message)
      Return False
    End Try


    Return True
  End Function

  ''' <summary>
  ''' Parses one file into one CONFIG_ARTIOS row and its overlay and custom field rows; a file whose
  ''' name yields configuration number 0 is loaded but adds no rows.
  ''' </summary>
  Private Sub f_Charger_1_Fichier(ByRef ds As dsConfigArtios0, ByVal p_FileName As String)
    Dim v_Num_Config As Integer = 0
    Dim v_CLASSE_OVERLAY As Integer = 0
    Dim v_Compteur As Integer = 0
    Dim v_NUM_ORDER As Integer = 0
    Dim v_hash As New Dictionary(Of String, String)

    Dim row_CONFIG_ARTIOS As dsConfigArtios0.CONFIG_ARTIOSRow
    Dim row_CHAMP As dsConfigArtios0.CONFIG_CHAMPSRow
    Dim row_OVERLAY As dsConfigArtios0.CONFIG_OVERLAYSRow

    Dim v_TYPE_OVERLAY As String = ""

    _oXmlManager = New claXmlIniManager
    _oXmlManager.Load_ThisPath(p_FileName)

    ' A number of 0 means the name segment was missing or not numeric, e.g.
    ' artios.config.env.abc.xml gives Val("abc") = 0 and the file is skipped.
    v_Num_Config = f_Extraire_Num_Config_FileName(p_FileName)
    If v_Num_Config = 0 Then
      Exit Sub
    End If

    row_CONFIG_ARTIOS = ds.CONFIG_ARTIOS.InitNewRow(v_Num_Config)
    With row_CONFIG_ARTIOS
      .ID_STRING_CONFIG = _oXmlManager.GetValue(SECTION_ENV, KEY_ID_STRING, "")
      .VOLUME_HOSTNAME = _oXmlManager.GetValue(SECTION_ENV, KEY_HOSTNAME, "")
      .VOLUME_DATABASE_TYPE = _oXmlManager.GetValue(SECTION_ENV, KEY_DATABASE_TYPE, "")
      .VOLUME_ID_BASE = _oXmlManager.GetValue(SECTION_ENV, KEY_ID_BASE, "")
      .VOLUME_ID_SOCIETE = _oXmlManager.GetValue(SECTION_ENV, KEY_ID_SOCIETE, "")
      .VOLUME_ID_SITE = _oXmlManager.GetValue(SECTION_ENV, KEY_ID_SITE, "")
      .NOM_ENV = _oXmlManager.GetValue(SECTION_ENV, KEY_NOM_ENV, "")

      .ARTIOS_HOSTNAME = _oXmlManager.GetValue(SECTION_ARTIOS, KEY_HOSTNAME, "")
      ' A non-numeric or out-of-Short-range port throws here, which Load catches and turns into a
      ' False return naming this file.
      .ARTIOS_PORT = CType(_oXmlManager.GetValue(SECTION_ARTIOS, KEY_PORT, 0), Short)
      .STD_ROOT_DIRECTORY = _oXmlManager.GetValue(SECTION_DESIGNS, KEY_STD_ROOT_DIRECTORY, "")
      ' String to Boolean conversion accepts "True"/"False" in any case, as Save_Fichier writes
      ' them, and numeric strings, where any nonzero value gives True; other text throws.
      .MFG_SEARCH = CType(_oXmlManager.GetValue(SECTION_DESIGNS, KEY_MFG_SEARCH, "False"), Boolean)
      .MFG_ROOT_DIRECTORY = _oXmlManager.GetValue(SECTION_DESIGNS, KEY_MFG_DIRECTORY, "")
      .ARD_SEARCH = CType(_oXmlManager.GetValue(SECTION_DESIGNS, KEY_ARD_SEARCH, "False"), Boolean)
      .ARD_ROOT_DIRECTORY = _oXmlManager.GetValue(SECTION_DESIGNS, KEY_ARD_DIRECTORY, "")
      .REVISION_SEARCH = _oXmlManager.GetValue(SECTION_DESIGNS, KEY_REVISION_SEARCH, "without_letter")

      .XMLDATA_DIRECTORY = _oXmlManager.GetValue(SECTION_EXCHANGE, KEY_XMLDATA_DIRECTORY, "")
      .IMAGE_DIRECTORY = _oXmlManager.GetValue(SECTION_EXCHANGE, KEY_IMAGE_DIRECTORY, "")
      .IMAGE_WITHOUT_DIM = CType(_oXmlManager.GetValue(SECTION_EXCHANGE, KEY_IMAGE_WITHOUT_DIM, "False"), Boolean)
      .VRML_DIRECTORY = _oXmlManager.GetValue(SECTION_EXCHANGE, KEY_VRML_DIRECTORY, "")
      .VOLUEDIT_IMAGE = CType(_oXmlManager.GetValue(SECTION_EXCHANGE, KEY_VOLUEDIT_IMAGE, "False"), Boolean)
      .VOLUEDIT_DIRECTORY = _oXmlManager.GetValue(SECTION_EXCHANGE, KEY_VOLUEDIT_DIRECTORY, "")
      .VOLUEDIT_WIDTH = CType(_oXmlManager.GetValue(SECTION_EXCHANGE, KEY_VOLUEDIT_WIDTH, "0"), Short)

      .OVERLAYS = CType(_oXmlManager.GetValue(SECTION_OVERLAYS, KEY_OVERLAYS, "0"), Short)
      .CUSTOM_FIELDS = CType(_oXmlManager.GetValue(SECTION_CUSTOM_FIELDS, KEY_CUSTOM_FIELDS, "0"), Short)

    End With
    ds.CONFIG_ARTIOS.AddCONFIG_ARTIOSRow(row_CONFIG_ARTIOS)

    ' Entries are read at index 0, 1, 2 and so on until GetData returns an empty dictionary, so a
    ' gap in the indexes ends the scan; the body runs once even when no overlay exists and then
    ' adds nothing.
    v_Compteur = 0
    Do
      ' Charger les INIs CONFIG_OVERLAYS
      v_hash = _oXmlManager.GetData(SECTION_OVERLAYS, v_Compteur)
      If v_hash.Count > 0 Then
        If Not v_hash.TryGetValue(DATA_OVERLAY_TYPE, v_TYPE_OVERLAY) Then
          v_TYPE_OVERLAY = ""
        End If

        ' The Integer variable is passed to a String out parameter, so the found string is
        ' converted on copy-back; a non-numeric class value throws, while a missing key copies
        ' back Nothing, giving 0.
        If Not v_hash.TryGetValue(DATA_OVERLAY_CLASSE, v_CLASSE_OVERLAY) Then
          v_CLASSE_OVERLAY = 0
        End If

        row_OVERLAY = ds.CONFIG_OVERLAYS.InitNewRow(v_Num_Config, v_TYPE_OVERLAY, v_CLASSE_OVERLAY)
        With row_OVERLAY
          .NUM_CONFIG = v_Num_Config
          .TYPE_OVERLAY = v_TYPE_OVERLAY
          .CLASSE_OVERLAY = v_CLASSE_OVERLAY
          ' Passing a row property ByRef copies its value in and assigns the result back through
          ' the property setter after the call.
          If Not v_hash.TryGetValue(DATA_OVERLAY_NAME, .NAME_OVERLAY) Then
            .NAME_OVERLAY = ""
          End If
        End With
        ds.CONFIG_OVERLAYS.AddCONFIG_OVERLAYSRow(row_OVERLAY)
      End If
      v_Compteur = v_Compteur + 1
    Loop While v_hash.Count > 0

    ' Charger les INIs CONFIG_CHAMPS
    v_Compteur = 0
    ' Same probing pattern as the overlays; the order number comes from each entry and defaults to
    ' 0.
    Do
      v_hash = _oXmlManager.GetData(SECTION_CUSTOM_FIELDS, v_Compteur)
      If v_hash.Count > 0 Then
        If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_ORDER, v_NUM_ORDER) Then
          v_NUM_ORDER = 0
        End If

        row_CHAMP = ds.CONFIG_CHAMPS.InitNewRow(v_Num_Config, v_NUM_ORDER)
        With row_CHAMP
          .NUM_CONFIG = v_Num_Config
          .NUM_ORDER = v_NUM_ORDER
          If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_NAME, .NOM_CHAMP) Then
            .NOM_CHAMP = ""
          End If

          ' Missing layout and design flags default to True, unlike the file-level flags above,
          ' which default to False.
          If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_LAYOUT, .FOR_LAYOUT) Then
            .FOR_LAYOUT = True
          End If

          If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_DESIGN, .FOR_DESIGN) Then
            .FOR_DESIGN = True
          End If

          If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_ID, .ID_ARTIOS) Then
            .ID_ARTIOS = 0
          End If

          If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_CODE, .CODE_ARTIOS) Then
            .CODE_ARTIOS = ""
          End If

          If Not v_hash.TryGetValue(DATA_CUSTOM_FIELD_VOLUME, .ZONE_VOLUME) Then
            .ZONE_VOLUME = ""
          End If

        End With

        ds.CONFIG_CHAMPS.AddCONFIG_CHAMPSRow(row_CHAMP)
      End If
      v_Compteur = v_Compteur + 1
    Loop While v_hash.Count > 0

  End Sub

  ''' <summary>
  ''' Loads the existing file at the computed path, drops both list sections, rewrites every scalar
  ''' key from p_Row, then writes overlay and field entries indexed 0 to Count-1 in the views'
  ''' current order, which becomes the entry order on the next Load.
  ''' </summary>
  Public Sub Save_Fichier(ByVal p_Row As dsConfigArtios0.CONFIG_ARTIOSRow, _
                          ByVal p_ListeOverlays As DataView, _
                          ByVal p_ListeChamps As DataView)
    Dim v_Compteur As Integer = 0
    Dim v_Index As Integer = 0
    ' Same path formula as Delete_Fichier and matching Load's filter, e.g. NUM_CONFIG 3 gives
    ' <dir>\artios.config.env.3.xml.
    Dim v_FileName As String = _Config_Directory & "\" & PREFIXE_FICHIER & "." & p_Row.NUM_CONFIG.ToString & ".xml"
    Dim v_hash As New Dictionary(Of String, String)
    Dim row_CHAMP As dsConfigArtios0.CONFIG_CHAMPSRow
    Dim row_OVERLAY As dsConfigArtios0.CONFIG_OVERLAYSRow

    _oXmlManager = New claXmlIniManager
    _oXmlManager.Load_ThisPath(v_FileName)

    ' Removing both sections first keeps a shortened list short: entries beyond the new count
    ' would otherwise remain and be read back by Load's probe-until-empty loops.
    _oXmlManager.DeleteSection(SECTION_OVERLAYS)
    _oXmlManager.DeleteSection(SECTION_CUSTOM_FIELDS)

    With p_Row
      _oXmlManager.SetValue(SECTION_ENV, KEY_ID_STRING, .ID_STRING_CONFIG)
      _oXmlManager.SetValue(SECTION_ENV, KEY_HOSTNAME, .VOLUME_HOSTNAME)
      _oXmlManager.SetValue(SECTION_ENV, KEY_DATABASE_TYPE, .VOLUME_DATABASE_TYPE)
      _oXmlManager.SetValue(SECTION_ENV, KEY_ID_BASE, .VOLUME_ID_BASE)
      _oXmlManager.SetValue(SECTION_ENV, KEY_ID_SOCIETE, .VOLUME_ID_SOCIETE)
      _oXmlManager.SetValue(SECTION_ENV, KEY_ID_SITE, .VOLUME_ID_SITE)
      _oXmlManager.SetValue(SECTION_ENV, KEY_NOM_ENV, .NOM_ENV)

      _oXmlManager.SetValue(SECTION_ARTIOS, KEY_HOSTNAME, .ARTIOS_HOSTNAME)
      _oXmlManager.SetValue(SECTION_ARTIOS, KEY_PORT, CType(.ARTIOS_PORT, String))
      _oXmlManager.SetValue(SECTION_DESIGNS, KEY_STD_ROOT_DIRECTORY, .STD_ROOT_DIRECTORY)
      _oXmlManager.SetValue(SECTION_DESIGNS, KEY_MFG_SEARCH, CType(.MFG_SEARCH, String))
      _oXmlManager.SetValue(SECTION_DESIGNS, KEY_MFG_DIRECTORY, .MFG_ROOT_DIRECTORY)
      _oXmlManager.SetValue(SECTION_DESIGNS, KEY_ARD_SEARCH, CType(.ARD_SEARCH, String))
      _oXmlManager.SetValue(SECTION_DESIGNS, KEY_ARD_DIRECTORY, .ARD_ROOT_DIRECTORY)
      _oXmlManager.SetValue(SECTION_DESIGNS, KEY_REVISION_SEARCH, .REVISION_SEARCH)

      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_XMLDATA_DIRECTORY, .XMLDATA_DIRECTORY)
      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_IMAGE_DIRECTORY, .IMAGE_DIRECTORY)
      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_IMAGE_WITHOUT_DIM, CType(.IMAGE_WITHOUT_DIM, String))
      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_VRML_DIRECTORY, .VRML_DIRECTORY)
      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_VOLUEDIT_IMAGE, CType(.VOLUEDIT_IMAGE, String))
      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_VOLUEDIT_DIRECTORY, .VOLUEDIT_DIRECTORY)
      _oXmlManager.SetValue(SECTION_EXCHANGE, KEY_VOLUEDIT_WIDTH, CType(.VOLUEDIT_WIDTH, String))

      ' The count keys come from the row fields, not from the DataView sizes, so they can differ
      ' from the number of entries written below.
      _oXmlManager.SetValue(SECTION_OVERLAYS, KEY_OVERLAYS, CType(.OVERLAYS, String))
      _oXmlManager.SetValue(SECTION_CUSTOM_FIELDS, KEY_CUSTOM_FIELDS, CType(.CUSTOM_FIELDS, String))
    End With

    ' The view position becomes the entry index; the one dictionary is cleared and refilled for
    ' each entry.
    For v_Compteur = 0 To p_ListeOverlays.Count - 1
      row_OVERLAY = CType(p_ListeOverlays(v_Compteur).Row, dsConfigArtios0.CONFIG_OVERLAYSRow)
      v_hash.Clear()
      v_hash.Add(DATA_OVERLAY_TYPE, row_OVERLAY.TYPE_OVERLAY)
      v_hash.Add(DATA_OVERLAY_CLASSE, CType(row_OVERLAY.CLASSE_OVERLAY, String))
      v_hash.Add(DATA_OVERLAY_NAME, row_OVERLAY.NAME_OVERLAY)
      _oXmlManager.SetData(SECTION_OVERLAYS, v_Compteur, v_hash)
    Next

    For v_Compteur = 0 To p_ListeChamps.Count - 1
      row_CHAMP = CType(p_ListeChamps(v_Compteur).Row, dsConfigArtios0.CONFIG_CHAMPSRow)
      v_hash.Clear()
      v_hash.Add(DATA_CUSTOM_FIELD_NAME, row_CHAMP.NOM_CHAMP)
      v_hash.Add(DATA_CUSTOM_FIELD_LAYOUT, CType(row_CHAMP.FOR_LAYOUT, String))
      v_hash.Add(DATA_CUSTOM_FIELD_DESIGN, CType(row_CHAMP.FOR_DESIGN, String))
      v_hash.Add(DATA_CUSTOM_FIELD_ID, CType(row_CHAMP.ID_ARTIOS, String))
      v_hash.Add(DATA_CUSTOM_FIELD_CODE, row_CHAMP.CODE_ARTIOS)
      v_hash.Add(DATA_CUSTOM_FIELD_VOLUME, row_CHAMP.ZONE_VOLUME)
      v_hash.Add(DATA_CUSTOM_FIELD_ORDER, CType(row_CHAMP.NUM_ORDER, String))
      _oXmlManager.SetData(SECTION_CUSTOM_FIELDS, v_Compteur, v_hash)
    Next

    _oXmlManager.Save()
  End Sub

  ''' <summary>
  ''' Uses the same path formula as Save_Fichier; rows in the dataset are left untouched.
  ''' </summary>
  Public Function Delete_Fichier(ByVal p_Row As dsConfigArtios0.CONFIG_ARTIOSRow) As Boolean
    Dim v_FileName As String = _Config_Directory & "\" & PREFIXE_FICHIER & "." & p_Row.NUM_CONFIG.ToString & ".xml"
    _ErrorMsg = ""
    ' Any failure, including a missing file, returns False with its reason in ErrorMsg.
    Try

      FileIO.FileSystem.DeleteFile(v_FileName)
    Catch ex As Exception
      _ErrorMsg = String.Format("Erreur lors de la suppression du fichier {0} : {1} ", v_FileName, ex.Message)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Returns the text between the last dot before the first ".xml" and that ".xml", read with Val;
  ''' e.g. "C:\cfg\artios.config.env.12.xml" gives "12" and so 12, "12a" gives 12, "abc" gives 0.
  ''' </summary>
  Private Function f_Extraire_Num_Config_FileName(ByVal p_FileName As String) As Integer
    Dim v_Pos1 As Integer
    Dim v_Pos2 As Integer

    v_Pos1 = p_FileName.IndexOf(".xml")
    ' IndexOf here is case-sensitive, so a name ending in ".XML" returns 0 and is skipped by the
    ' caller.
    If v_Pos1 = -1 Then
      Return 0
    End If

    ' Searches backwards starting just before ".xml", finding the dot that precedes the number.
    v_Pos2 = p_FileName.LastIndexOf(".", v_Pos1 - 1)
    If v_Pos2 = -1 Then
      Return 0
    End If

    ' Val returns a Double such as 12.0, converted to Integer; a value beyond Integer range
    ' throws.
    Return CType(Val(p_FileName.Substring(v_Pos2 + 1, v_Pos1 - v_Pos2 - 1)), Integer)
  End Function
End Class

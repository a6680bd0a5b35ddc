Imports CalreVo.Kernel

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsConfigArtios0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsConfigArtios0
    Inherits Global.System.Data.DataSet
    
    Private tableCONFIG_ARTIOS As CONFIG_ARTIOSDataTable
    
    Private tableCONFIG_CHAMPS As CONFIG_CHAMPSDataTable
    
    Private tableCONFIG_OVERLAYS As CONFIG_OVERLAYSDataTable
    
    Private relationFK_CONFIG_ARTIOS_CONFIG_CHAMPS As Global.System.Data.DataRelation
    
    Private relationFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("CONFIG_ARTIOS")) Is Nothing) Then
                MyBase.Tables.Add(New CONFIG_ARTIOSDataTable(ds.Tables("CONFIG_ARTIOS")))
            End If
            If (Not (ds.Tables("CONFIG_CHAMPS")) Is Nothing) Then
                MyBase.Tables.Add(New CONFIG_CHAMPSDataTable(ds.Tables("CONFIG_CHAMPS")))
            End If
            If (Not (ds.Tables("CONFIG_OVERLAYS")) Is Nothing) Then
                MyBase.Tables.Add(New CONFIG_OVERLAYSDataTable(ds.Tables("CONFIG_OVERLAYS")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CONFIG_ARTIOS() As CONFIG_ARTIOSDataTable
        Get
            Return Me.tableCONFIG_ARTIOS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CONFIG_CHAMPS() As CONFIG_CHAMPSDataTable
        Get
            Return Me.tableCONFIG_CHAMPS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CONFIG_OVERLAYS() As CONFIG_OVERLAYSDataTable
        Get
            Return Me.tableCONFIG_OVERLAYS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsConfigArtios0 = CType(MyBase.Clone,dsConfigArtios0)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("CONFIG_ARTIOS")) Is Nothing) Then
                MyBase.Tables.Add(New CONFIG_ARTIOSDataTable(ds.Tables("CONFIG_ARTIOS")))
            End If
            If (Not (ds.Tables("CONFIG_CHAMPS")) Is Nothing) Then
                MyBase.Tables.Add(New CONFIG_CHAMPSDataTable(ds.Tables("CONFIG_CHAMPS")))
            End If
            If (Not (ds.Tables("CONFIG_OVERLAYS")) Is Nothing) Then
                MyBase.Tables.Add(New CONFIG_OVERLAYSDataTable(ds.Tables("CONFIG_OVERLAYS")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCONFIG_ARTIOS = CType(MyBase.Tables("CONFIG_ARTIOS"),CONFIG_ARTIOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCONFIG_ARTIOS) Is Nothing) Then
                Me.tableCONFIG_ARTIOS.InitVars
            End If
        End If
        Me.tableCONFIG_CHAMPS = CType(MyBase.Tables("CONFIG_CHAMPS"),CONFIG_CHAMPSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCONFIG_CHAMPS) Is Nothing) Then
                Me.tableCONFIG_CHAMPS.InitVars
            End If
        End If
        Me.tableCONFIG_OVERLAYS = CType(MyBase.Tables("CONFIG_OVERLAYS"),CONFIG_OVERLAYSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCONFIG_OVERLAYS) Is Nothing) Then
                Me.tableCONFIG_OVERLAYS.InitVars
            End If
        End If
        Me.relationFK_CONFIG_ARTIOS_CONFIG_CHAMPS = Me.Relations("FK_CONFIG_ARTIOS_CONFIG_CHAMPS")
        Me.relationFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU = Me.Relations("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsConfigArtios0"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsConfiArtios0.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCONFIG_ARTIOS = New CONFIG_ARTIOSDataTable()
        MyBase.Tables.Add(Me.tableCONFIG_ARTIOS)
        Me.tableCONFIG_CHAMPS = New CONFIG_CHAMPSDataTable()
        MyBase.Tables.Add(Me.tableCONFIG_CHAMPS)
        Me.tableCONFIG_OVERLAYS = New CONFIG_OVERLAYSDataTable()
        MyBase.Tables.Add(Me.tableCONFIG_OVERLAYS)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_CONFIG_ARTIOS_CONFIG_CHAMPS", New Global.System.Data.DataColumn() {Me.tableCONFIG_ARTIOS.NUM_CONFIGColumn}, New Global.System.Data.DataColumn() {Me.tableCONFIG_CHAMPS.NUM_CONFIGColumn})
        Me.tableCONFIG_CHAMPS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU", New Global.System.Data.DataColumn() {Me.tableCONFIG_ARTIOS.NUM_CONFIGColumn}, New Global.System.Data.DataColumn() {Me.tableCONFIG_OVERLAYS.NUM_CONFIGColumn})
        Me.tableCONFIG_OVERLAYS.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_CONFIG_ARTIOS_CONFIG_CHAMPS = New Global.System.Data.DataRelation("FK_CONFIG_ARTIOS_CONFIG_CHAMPS", New Global.System.Data.DataColumn() {Me.tableCONFIG_ARTIOS.NUM_CONFIGColumn}, New Global.System.Data.DataColumn() {Me.tableCONFIG_CHAMPS.NUM_CONFIGColumn}, false)
        Me.Relations.Add(Me.relationFK_CONFIG_ARTIOS_CONFIG_CHAMPS)
        Me.relationFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU = New Global.System.Data.DataRelation("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU", New Global.System.Data.DataColumn() {Me.tableCONFIG_ARTIOS.NUM_CONFIGColumn}, New Global.System.Data.DataColumn() {Me.tableCONFIG_OVERLAYS.NUM_CONFIGColumn}, false)
        Me.Relations.Add(Me.relationFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeCONFIG_ARTIOS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeCONFIG_CHAMPS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeCONFIG_OVERLAYS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsConfigArtios0 = New dsConfigArtios0()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub CONFIG_ARTIOSRowChangeEventHandler(ByVal sender As Object, ByVal e As CONFIG_ARTIOSRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub CONFIG_CHAMPSRowChangeEventHandler(ByVal sender As Object, ByVal e As CONFIG_CHAMPSRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub CONFIG_OVERLAYSRowChangeEventHandler(ByVal sender As Object, ByVal e As CONFIG_OVERLAYSRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CONFIG_OVERLAYSDataTable
        Inherits Global.System.Data.TypedTableBase(Of CONFIG_OVERLAYSRow)
        
        Private columnNUM_CONFIG As Global.System.Data.DataColumn
        
        Private columnTYPE_OVERLAY As Global.System.Data.DataColumn
        
        Private columnCLASSE_OVERLAY As Global.System.Data.DataColumn
        
        Private columnNAME_OVERLAY As Global.System.Data.DataColumn
        
        Public Function InitNewRow(ByVal p_Num_Config As Integer, ByVal p_Type_Overlay As String, ByVal p_Classe_Overlay As Integer) As CONFIG_OVERLAYSRow
            Dim lRes As CONFIG_OVERLAYSRow = CType(Me.NewRow,CONFIG_OVERLAYSRow)
            With lRes
                .NUM_CONFIG = CShort(p_Num_Config)
                .TYPE_OVERLAY = p_Type_Overlay
                .CLASSE_OVERLAY = CShort(p_Classe_Overlay)
                .NAME_OVERLAY = ""
            End With
            Return lRes
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CONFIG_OVERLAYS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NUM_CONFIGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_CONFIG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TYPE_OVERLAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE_OVERLAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CLASSE_OVERLAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLASSE_OVERLAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NAME_OVERLAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME_OVERLAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CONFIG_OVERLAYSRow
            Get
                Return CType(Me.Rows(index),CONFIG_OVERLAYSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_OVERLAYSRowChanging As CONFIG_OVERLAYSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_OVERLAYSRowChanged As CONFIG_OVERLAYSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_OVERLAYSRowDeleting As CONFIG_OVERLAYSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_OVERLAYSRowDeleted As CONFIG_OVERLAYSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddCONFIG_OVERLAYSRow(ByVal row As CONFIG_OVERLAYSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddCONFIG_OVERLAYSRow(ByVal parentCONFIG_ARTIOSRowByFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU As CONFIG_ARTIOSRow, ByVal TYPE_OVERLAY As String, ByVal CLASSE_OVERLAY As Short, ByVal NAME_OVERLAY As String) As CONFIG_OVERLAYSRow
            Dim rowCONFIG_OVERLAYSRow As CONFIG_OVERLAYSRow = CType(Me.NewRow,CONFIG_OVERLAYSRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, TYPE_OVERLAY, CLASSE_OVERLAY, NAME_OVERLAY}
            If (Not (parentCONFIG_ARTIOSRowByFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU) Is Nothing) Then
                columnValuesArray(0) = parentCONFIG_ARTIOSRowByFK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU(0)
            End If
            rowCONFIG_OVERLAYSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCONFIG_OVERLAYSRow)
            Return rowCONFIG_OVERLAYSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByNUM_CONFIGTYPE_OVERLAYCLASSE_OVERLAY(ByVal NUM_CONFIG As Short, ByVal TYPE_OVERLAY As String, ByVal CLASSE_OVERLAY As Short) As CONFIG_OVERLAYSRow
            Return CType(Me.Rows.Find(New Object() {NUM_CONFIG, TYPE_OVERLAY, CLASSE_OVERLAY}),CONFIG_OVERLAYSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CONFIG_OVERLAYSDataTable = CType(MyBase.Clone,CONFIG_OVERLAYSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CONFIG_OVERLAYSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNUM_CONFIG = MyBase.Columns("NUM_CONFIG")
            Me.columnTYPE_OVERLAY = MyBase.Columns("TYPE_OVERLAY")
            Me.columnCLASSE_OVERLAY = MyBase.Columns("CLASSE_OVERLAY")
            Me.columnNAME_OVERLAY = MyBase.Columns("NAME_OVERLAY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNUM_CONFIG = New Global.System.Data.DataColumn("NUM_CONFIG", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CONFIG)
            Me.columnTYPE_OVERLAY = New Global.System.Data.DataColumn("TYPE_OVERLAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE_OVERLAY)
            Me.columnCLASSE_OVERLAY = New Global.System.Data.DataColumn("CLASSE_OVERLAY", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLASSE_OVERLAY)
            Me.columnNAME_OVERLAY = New Global.System.Data.DataColumn("NAME_OVERLAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME_OVERLAY)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNUM_CONFIG, Me.columnTYPE_OVERLAY, Me.columnCLASSE_OVERLAY}, true))
            Me.columnNUM_CONFIG.AllowDBNull = false
            Me.columnTYPE_OVERLAY.AllowDBNull = false
            Me.columnCLASSE_OVERLAY.AllowDBNull = false
            Me.columnNAME_OVERLAY.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewCONFIG_OVERLAYSRow() As CONFIG_OVERLAYSRow
            Return CType(Me.NewRow,CONFIG_OVERLAYSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CONFIG_OVERLAYSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CONFIG_OVERLAYSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CONFIG_OVERLAYSRowChangedEvent) Is Nothing) Then
                RaiseEvent CONFIG_OVERLAYSRowChanged(Me, New CONFIG_OVERLAYSRowChangeEvent(CType(e.Row,CONFIG_OVERLAYSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CONFIG_OVERLAYSRowChangingEvent) Is Nothing) Then
                RaiseEvent CONFIG_OVERLAYSRowChanging(Me, New CONFIG_OVERLAYSRowChangeEvent(CType(e.Row,CONFIG_OVERLAYSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CONFIG_OVERLAYSRowDeletedEvent) Is Nothing) Then
                RaiseEvent CONFIG_OVERLAYSRowDeleted(Me, New CONFIG_OVERLAYSRowChangeEvent(CType(e.Row,CONFIG_OVERLAYSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CONFIG_OVERLAYSRowDeletingEvent) Is Nothing) Then
                RaiseEvent CONFIG_OVERLAYSRowDeleting(Me, New CONFIG_OVERLAYSRowChangeEvent(CType(e.Row,CONFIG_OVERLAYSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveCONFIG_OVERLAYSRow(ByVal row As CONFIG_OVERLAYSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsConfigArtios0 = New dsConfigArtios0()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CONFIG_OVERLAYSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CONFIG_CHAMPSDataTable
        Inherits Global.System.Data.TypedTableBase(Of CONFIG_CHAMPSRow)
        
        Private columnNUM_CONFIG As Global.System.Data.DataColumn
        
        Private columnNUM_ORDER As Global.System.Data.DataColumn
        
        Private columnNOM_CHAMP As Global.System.Data.DataColumn
        
        Private columnFOR_LAYOUT As Global.System.Data.DataColumn
        
        Private columnFOR_DESIGN As Global.System.Data.DataColumn
        
        Private columnID_ARTIOS As Global.System.Data.DataColumn
        
        Private columnCODE_ARTIOS As Global.System.Data.DataColumn
        
        Private columnZONE_VOLUME As Global.System.Data.DataColumn
        
        Public Function InitNewRow(ByVal p_Num_Config As Integer) As CONFIG_CHAMPSRow
            Dim Num_Order As Integer = Me.GetNewNumOrder(p_Num_Config)
            Return Me.InitNewRow(p_Num_Config, Num_Order)
        End Function
        
        Public Function InitNewRow(ByVal p_Num_Config As Integer, ByVal p_Num_Order As Integer) As CONFIG_CHAMPSRow
            Dim lRes As CONFIG_CHAMPSRow = CType(Me.NewRow,CONFIG_CHAMPSRow)
            With lRes
                .NUM_CONFIG = CShort(p_Num_Config)
                .NUM_ORDER = CShort(p_Num_Order)
                .NOM_CHAMP = ""
                .FOR_LAYOUT = false
                .FOR_DESIGN = false
                .ID_ARTIOS = 0
                .CODE_ARTIOS = ""
                .ZONE_VOLUME = ""
            End With
            Return lRes
        End Function
        
        Public Function GetNewNumOrder(ByVal p_Num_Config As Integer) As Integer
            Dim i As Integer = 0
            'iterate while exists a row with Num_Order = i
            Do 
                i = (i + 1)
            Loop While (Not (Me.FindByNUM_CONFIGNUM_ORDER(CShort(p_Num_Config), CShort(i))) Is Nothing)
            Return i
        End Function
        
        Public Function ExistsLibelle(ByVal p_Nom_Champ As String, ByVal p_Num_Config As Integer, Optional ByVal p_Num_Order_Exclu As Integer = 0) As Boolean
            Dim lFilter As String = (Me.NOM_CHAMPColumn.ColumnName + (" = " + (SqlTools.PrepareString(p_Nom_Champ) + (" AND " + (Me.NUM_CONFIGColumn.ColumnName + (" = " + (CType(p_Num_Config,String) + (" AND " + (Me.NUM_ORDERColumn.ColumnName + (" <> " + CType(p_Num_Order_Exclu,String)))))))))))
            Dim lRows() As Global.System.Data.DataRow = Me.Select(lFilter)
            Return (lRows.Length > 0)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CONFIG_CHAMPS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NUM_CONFIGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_CONFIG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NUM_ORDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_ORDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOM_CHAMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOM_CHAMP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FOR_LAYOUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOR_LAYOUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FOR_DESIGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOR_DESIGN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ID_ARTIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_ARTIOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CODE_ARTIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODE_ARTIOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ZONE_VOLUMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZONE_VOLUME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CONFIG_CHAMPSRow
            Get
                Return CType(Me.Rows(index),CONFIG_CHAMPSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_CHAMPSRowChanging As CONFIG_CHAMPSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_CHAMPSRowChanged As CONFIG_CHAMPSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_CHAMPSRowDeleting As CONFIG_CHAMPSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_CHAMPSRowDeleted As CONFIG_CHAMPSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddCONFIG_CHAMPSRow(ByVal row As CONFIG_CHAMPSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddCONFIG_CHAMPSRow(ByVal parentCONFIG_ARTIOSRowByFK_CONFIG_ARTIOS_CONFIG_CHAMPS As CONFIG_ARTIOSRow, ByVal NUM_ORDER As Short, ByVal NOM_CHAMP As String, ByVal FOR_LAYOUT As Boolean, ByVal FOR_DESIGN As Boolean, ByVal ID_ARTIOS As Short, ByVal CODE_ARTIOS As String, ByVal ZONE_VOLUME As String) As CONFIG_CHAMPSRow
            Dim rowCONFIG_CHAMPSRow As CONFIG_CHAMPSRow = CType(Me.NewRow,CONFIG_CHAMPSRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, NUM_ORDER, NOM_CHAMP, FOR_LAYOUT, FOR_DESIGN, ID_ARTIOS, CODE_ARTIOS, ZONE_VOLUME}
            If (Not (parentCONFIG_ARTIOSRowByFK_CONFIG_ARTIOS_CONFIG_CHAMPS) Is Nothing) Then
                columnValuesArray(0) = parentCONFIG_ARTIOSRowByFK_CONFIG_ARTIOS_CONFIG_CHAMPS(0)
            End If
            rowCONFIG_CHAMPSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCONFIG_CHAMPSRow)
            Return rowCONFIG_CHAMPSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByNUM_CONFIGNUM_ORDER(ByVal NUM_CONFIG As Short, ByVal NUM_ORDER As Short) As CONFIG_CHAMPSRow
            Return CType(Me.Rows.Find(New Object() {NUM_CONFIG, NUM_ORDER}),CONFIG_CHAMPSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CONFIG_CHAMPSDataTable = CType(MyBase.Clone,CONFIG_CHAMPSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CONFIG_CHAMPSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNUM_CONFIG = MyBase.Columns("NUM_CONFIG")
            Me.columnNUM_ORDER = MyBase.Columns("NUM_ORDER")
            Me.columnNOM_CHAMP = MyBase.Columns("NOM_CHAMP")
            Me.columnFOR_LAYOUT = MyBase.Columns("FOR_LAYOUT")
            Me.columnFOR_DESIGN = MyBase.Columns("FOR_DESIGN")
            Me.columnID_ARTIOS = MyBase.Columns("ID_ARTIOS")
            Me.columnCODE_ARTIOS = MyBase.Columns("CODE_ARTIOS")
            Me.columnZONE_VOLUME = MyBase.Columns("ZONE_VOLUME")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNUM_CONFIG = New Global.System.Data.DataColumn("NUM_CONFIG", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CONFIG)
            Me.columnNUM_ORDER = New Global.System.Data.DataColumn("NUM_ORDER", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_ORDER)
            Me.columnNOM_CHAMP = New Global.System.Data.DataColumn("NOM_CHAMP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_CHAMP)
            Me.columnFOR_LAYOUT = New Global.System.Data.DataColumn("FOR_LAYOUT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOR_LAYOUT)
            Me.columnFOR_DESIGN = New Global.System.Data.DataColumn("FOR_DESIGN", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOR_DESIGN)
            Me.columnID_ARTIOS = New Global.System.Data.DataColumn("ID_ARTIOS", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_ARTIOS)
            Me.columnCODE_ARTIOS = New Global.System.Data.DataColumn("CODE_ARTIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODE_ARTIOS)
            Me.columnZONE_VOLUME = New Global.System.Data.DataColumn("ZONE_VOLUME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZONE_VOLUME)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNUM_CONFIG, Me.columnNUM_ORDER}, true))
            Me.columnNUM_CONFIG.AllowDBNull = false
            Me.columnNUM_ORDER.AllowDBNull = false
            Me.columnNOM_CHAMP.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewCONFIG_CHAMPSRow() As CONFIG_CHAMPSRow
            Return CType(Me.NewRow,CONFIG_CHAMPSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CONFIG_CHAMPSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CONFIG_CHAMPSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CONFIG_CHAMPSRowChangedEvent) Is Nothing) Then
                RaiseEvent CONFIG_CHAMPSRowChanged(Me, New CONFIG_CHAMPSRowChangeEvent(CType(e.Row,CONFIG_CHAMPSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CONFIG_CHAMPSRowChangingEvent) Is Nothing) Then
                RaiseEvent CONFIG_CHAMPSRowChanging(Me, New CONFIG_CHAMPSRowChangeEvent(CType(e.Row,CONFIG_CHAMPSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CONFIG_CHAMPSRowDeletedEvent) Is Nothing) Then
                RaiseEvent CONFIG_CHAMPSRowDeleted(Me, New CONFIG_CHAMPSRowChangeEvent(CType(e.Row,CONFIG_CHAMPSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CONFIG_CHAMPSRowDeletingEvent) Is Nothing) Then
                RaiseEvent CONFIG_CHAMPSRowDeleting(Me, New CONFIG_CHAMPSRowChangeEvent(CType(e.Row,CONFIG_CHAMPSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveCONFIG_CHAMPSRow(ByVal row As CONFIG_CHAMPSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsConfigArtios0 = New dsConfigArtios0()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CONFIG_CHAMPSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CONFIG_ARTIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of CONFIG_ARTIOSRow)
        
        Private columnNUM_CONFIG As Global.System.Data.DataColumn
        
        Private columnID_STRING_CONFIG As Global.System.Data.DataColumn
        
        Private columnVOLUME_HOSTNAME As Global.System.Data.DataColumn
        
        Private columnVOLUME_DATABASE_TYPE As Global.System.Data.DataColumn
        
        Private columnVOLUME_ID_BASE As Global.System.Data.DataColumn
        
        Private columnVOLUME_ID_SOCIETE As Global.System.Data.DataColumn
        
        Private columnVOLUME_ID_SITE As Global.System.Data.DataColumn
        
        Private columnNOM_ENV As Global.System.Data.DataColumn
        
        Private columnARTIOS_HOSTNAME As Global.System.Data.DataColumn
        
        Private columnARTIOS_PORT As Global.System.Data.DataColumn
        
        Private columnSTD_ROOT_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnMFG_SEARCH As Global.System.Data.DataColumn
        
        Private columnMFG_ROOT_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnARD_SEARCH As Global.System.Data.DataColumn
        
        Private columnARD_ROOT_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnREVISION_SEARCH As Global.System.Data.DataColumn
        
        Private columnXMLDATA_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnIMAGE_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnVRML_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnVOLUEDIT_IMAGE As Global.System.Data.DataColumn
        
        Private columnVOLUEDIT_DIRECTORY As Global.System.Data.DataColumn
        
        Private columnVOLUEDIT_WIDTH As Global.System.Data.DataColumn
        
        Private columnOVERLAYS As Global.System.Data.DataColumn
        
        Private columnCUSTOM_FIELDS As Global.System.Data.DataColumn
        
        Private columnIMAGE_WITHOUT_DIM As Global.System.Data.DataColumn
        
        Public Function InitNewRow() As CONFIG_ARTIOSRow
            Dim Num_Config As Integer = Me.GetNewNumConfig
            Return Me.InitNewRow(Num_Config)
        End Function
        
        Public Function InitNewRow(ByVal p_Num_Config As Integer) As CONFIG_ARTIOSRow
            Dim lRes As CONFIG_ARTIOSRow = CType(Me.NewRow,CONFIG_ARTIOSRow)
            With lRes
                .NUM_CONFIG = CShort(p_Num_Config)
                .ID_STRING_CONFIG = ""
                .VOLUME_HOSTNAME = ""
                .VOLUME_DATABASE_TYPE = ""
                .VOLUME_ID_BASE = ""
                .VOLUME_ID_SOCIETE = ""
                .VOLUME_ID_SITE = ""
                .NOM_ENV = ""
                .ARTIOS_HOSTNAME = ""
                .ARTIOS_PORT = 0
                .MFG_SEARCH = false
                .MFG_ROOT_DIRECTORY = ""
                .ARD_SEARCH = false
                .ARD_ROOT_DIRECTORY = ""
                .XMLDATA_DIRECTORY = ""
                .IMAGE_DIRECTORY = ""
                .IMAGE_WITHOUT_DIM = false
                .VRML_DIRECTORY = ""
                .VOLUEDIT_IMAGE = false
                .VOLUEDIT_DIRECTORY = ""
                .VOLUEDIT_WIDTH = 0
                .CUSTOM_FIELDS = 0
            End With
            Return lRes
        End Function
        
        Public Function GetNewNumConfig() As Integer
            Dim i As Integer = 0
            'iterate while exists a row with Num_config = i
            Do 
                i = (i + 1)
            Loop While (Not (Me.FindByNUM_CONFIG(CShort(i))) Is Nothing)
            Return i
        End Function
        
        Public Function FindByID_STRING_CONFIG(ByVal p_Id_String_Config As String, Optional ByVal p_Num_Config_Exclu As Integer = 0) As CONFIG_ARTIOSRow
            Dim lFilter As String = (Me.ID_STRING_CONFIGColumn.ColumnName + (" = " + (SqlTools.PrepareString(p_Id_String_Config) + (" AND " + (Me.NUM_CONFIGColumn.ColumnName + (" <> " + CType(p_Num_Config_Exclu,String)))))))
            Dim lRows() As Global.System.Data.DataRow = Me.Select(lFilter)
            If (lRows.Length > 0) Then
                Return CType(lRows(0),CONFIG_ARTIOSRow)
            Else
                Return Nothing
            End If
        End Function
        
        Public Function ExistsLibelle(ByVal p_Nom_Env As String, Optional ByVal p_Num_Config_Exclu As Integer = 0) As Boolean
            Dim lFilter As String = (Me.NOM_ENVColumn.ColumnName + (" = " + (SqlTools.PrepareString(p_Nom_Env) + (" AND " + (Me.NUM_CONFIGColumn.ColumnName + (" <> " + CType(p_Num_Config_Exclu,String)))))))
            Dim lRows() As Global.System.Data.DataRow = Me.Select(lFilter)
            Return (lRows.Length > 0)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CONFIG_ARTIOS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NUM_CONFIGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_CONFIG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ID_STRING_CONFIGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_STRING_CONFIG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUME_HOSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUME_HOSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUME_DATABASE_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUME_DATABASE_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUME_ID_BASEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUME_ID_BASE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUME_ID_SOCIETEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUME_ID_SOCIETE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUME_ID_SITEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUME_ID_SITE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOM_ENVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOM_ENV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ARTIOS_HOSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARTIOS_HOSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ARTIOS_PORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARTIOS_PORT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property STD_ROOT_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTD_ROOT_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MFG_SEARCHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFG_SEARCH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MFG_ROOT_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFG_ROOT_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ARD_SEARCHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARD_SEARCH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ARD_ROOT_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARD_ROOT_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property REVISION_SEARCHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREVISION_SEARCH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property XMLDATA_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXMLDATA_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IMAGE_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMAGE_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VRML_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVRML_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUEDIT_IMAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUEDIT_IMAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUEDIT_DIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUEDIT_DIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VOLUEDIT_WIDTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVOLUEDIT_WIDTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OVERLAYSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOVERLAYS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CUSTOM_FIELDSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUSTOM_FIELDS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IMAGE_WITHOUT_DIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMAGE_WITHOUT_DIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CONFIG_ARTIOSRow
            Get
                Return CType(Me.Rows(index),CONFIG_ARTIOSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_ARTIOSRowChanging As CONFIG_ARTIOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_ARTIOSRowChanged As CONFIG_ARTIOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_ARTIOSRowDeleting As CONFIG_ARTIOSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CONFIG_ARTIOSRowDeleted As CONFIG_ARTIOSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddCONFIG_ARTIOSRow(ByVal row As CONFIG_ARTIOSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddCONFIG_ARTIOSRow(ByVal NUM_CONFIG As Short, ByVal ID_STRING_CONFIG As String, ByVal VOLUME_HOSTNAME As String, ByVal VOLUME_DATABASE_TYPE As String, ByVal VOLUME_ID_BASE As String, ByVal VOLUME_ID_SOCIETE As String, ByVal VOLUME_ID_SITE As String, ByVal NOM_ENV As String, ByVal ARTIOS_HOSTNAME As String, ByVal ARTIOS_PORT As Short, ByVal STD_ROOT_DIRECTORY As String, ByVal MFG_SEARCH As Boolean, ByVal MFG_ROOT_DIRECTORY As String, ByVal ARD_SEARCH As Boolean, ByVal ARD_ROOT_DIRECTORY As String, ByVal REVISION_SEARCH As String, ByVal XMLDATA_DIRECTORY As String, ByVal IMAGE_DIRECTORY As String, ByVal VRML_DIRECTORY As String, ByVal VOLUEDIT_IMAGE As Boolean, ByVal VOLUEDIT_DIRECTORY As String, ByVal VOLUEDIT_WIDTH As Short, ByVal OVERLAYS As Short, ByVal CUSTOM_FIELDS As Short, ByVal IMAGE_WITHOUT_DIM As Boolean) As CONFIG_ARTIOSRow
            Dim rowCONFIG_ARTIOSRow As CONFIG_ARTIOSRow = CType(Me.NewRow,CONFIG_ARTIOSRow)
            Dim columnValuesArray() As Object = New Object() {NUM_CONFIG, ID_STRING_CONFIG, VOLUME_HOSTNAME, VOLUME_DATABASE_TYPE, VOLUME_ID_BASE, VOLUME_ID_SOCIETE, VOLUME_ID_SITE, NOM_ENV, ARTIOS_HOSTNAME, ARTIOS_PORT, STD_ROOT_DIRECTORY, MFG_SEARCH, MFG_ROOT_DIRECTORY, ARD_SEARCH, ARD_ROOT_DIRECTORY, REVISION_SEARCH, XMLDATA_DIRECTORY, IMAGE_DIRECTORY, VRML_DIRECTORY, VOLUEDIT_IMAGE, VOLUEDIT_DIRECTORY, VOLUEDIT_WIDTH, OVERLAYS, CUSTOM_FIELDS, IMAGE_WITHOUT_DIM}
            rowCONFIG_ARTIOSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCONFIG_ARTIOSRow)
            Return rowCONFIG_ARTIOSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByNUM_CONFIG(ByVal NUM_CONFIG As Short) As CONFIG_ARTIOSRow
            Return CType(Me.Rows.Find(New Object() {NUM_CONFIG}),CONFIG_ARTIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CONFIG_ARTIOSDataTable = CType(MyBase.Clone,CONFIG_ARTIOSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CONFIG_ARTIOSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNUM_CONFIG = MyBase.Columns("NUM_CONFIG")
            Me.columnID_STRING_CONFIG = MyBase.Columns("ID_STRING_CONFIG")
            Me.columnVOLUME_HOSTNAME = MyBase.Columns("VOLUME_HOSTNAME")
            Me.columnVOLUME_DATABASE_TYPE = MyBase.Columns("VOLUME_DATABASE_TYPE")
            Me.columnVOLUME_ID_BASE = MyBase.Columns("VOLUME_ID_BASE")
            Me.columnVOLUME_ID_SOCIETE = MyBase.Columns("VOLUME_ID_SOCIETE")
            Me.columnVOLUME_ID_SITE = MyBase.Columns("VOLUME_ID_SITE")
            Me.columnNOM_ENV = MyBase.Columns("NOM_ENV")
            Me.columnARTIOS_HOSTNAME = MyBase.Columns("ARTIOS_HOSTNAME")
            Me.columnARTIOS_PORT = MyBase.Columns("ARTIOS_PORT")
            Me.columnSTD_ROOT_DIRECTORY = MyBase.Columns("STD_ROOT_DIRECTORY")
            Me.columnMFG_SEARCH = MyBase.Columns("MFG_SEARCH")
            Me.columnMFG_ROOT_DIRECTORY = MyBase.Columns("MFG_ROOT_DIRECTORY")
            Me.columnARD_SEARCH = MyBase.Columns("ARD_SEARCH")
            Me.columnARD_ROOT_DIRECTORY = MyBase.Columns("ARD_ROOT_DIRECTORY")
            Me.columnREVISION_SEARCH = MyBase.Columns("REVISION_SEARCH")
            Me.columnXMLDATA_DIRECTORY = MyBase.Columns("XMLDATA_DIRECTORY")
            Me.columnIMAGE_DIRECTORY = MyBase.Columns("IMAGE_DIRECTORY")
            Me.columnVRML_DIRECTORY = MyBase.Columns("VRML_DIRECTORY")
            Me.columnVOLUEDIT_IMAGE = MyBase.Columns("VOLUEDIT_IMAGE")
            Me.columnVOLUEDIT_DIRECTORY = MyBase.Columns("VOLUEDIT_DIRECTORY")
            Me.columnVOLUEDIT_WIDTH = MyBase.Columns("VOLUEDIT_WIDTH")
            Me.columnOVERLAYS = MyBase.Columns("OVERLAYS")
            Me.columnCUSTOM_FIELDS = MyBase.Columns("CUSTOM_FIELDS")
            Me.columnIMAGE_WITHOUT_DIM = MyBase.Columns("IMAGE_WITHOUT_DIM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNUM_CONFIG = New Global.System.Data.DataColumn("NUM_CONFIG", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CONFIG)
            Me.columnID_STRING_CONFIG = New Global.System.Data.DataColumn("ID_STRING_CONFIG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_STRING_CONFIG)
            Me.columnVOLUME_HOSTNAME = New Global.System.Data.DataColumn("VOLUME_HOSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUME_HOSTNAME)
            Me.columnVOLUME_DATABASE_TYPE = New Global.System.Data.DataColumn("VOLUME_DATABASE_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUME_DATABASE_TYPE)
            Me.columnVOLUME_ID_BASE = New Global.System.Data.DataColumn("VOLUME_ID_BASE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUME_ID_BASE)
            Me.columnVOLUME_ID_SOCIETE = New Global.System.Data.DataColumn("VOLUME_ID_SOCIETE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUME_ID_SOCIETE)
            Me.columnVOLUME_ID_SITE = New Global.System.Data.DataColumn("VOLUME_ID_SITE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUME_ID_SITE)
            Me.columnNOM_ENV = New Global.System.Data.DataColumn("NOM_ENV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_ENV)
            Me.columnARTIOS_HOSTNAME = New Global.System.Data.DataColumn("ARTIOS_HOSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARTIOS_HOSTNAME)
            Me.columnARTIOS_PORT = New Global.System.Data.DataColumn("ARTIOS_PORT", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARTIOS_PORT)
            Me.columnSTD_ROOT_DIRECTORY = New Global.System.Data.DataColumn("STD_ROOT_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTD_ROOT_DIRECTORY)
            Me.columnMFG_SEARCH = New Global.System.Data.DataColumn("MFG_SEARCH", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFG_SEARCH)
            Me.columnMFG_ROOT_DIRECTORY = New Global.System.Data.DataColumn("MFG_ROOT_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFG_ROOT_DIRECTORY)
            Me.columnARD_SEARCH = New Global.System.Data.DataColumn("ARD_SEARCH", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARD_SEARCH)
            Me.columnARD_ROOT_DIRECTORY = New Global.System.Data.DataColumn("ARD_ROOT_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARD_ROOT_DIRECTORY)
            Me.columnREVISION_SEARCH = New Global.System.Data.DataColumn("REVISION_SEARCH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREVISION_SEARCH)
            Me.columnXMLDATA_DIRECTORY = New Global.System.Data.DataColumn("XMLDATA_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXMLDATA_DIRECTORY)
            Me.columnIMAGE_DIRECTORY = New Global.System.Data.DataColumn("IMAGE_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMAGE_DIRECTORY)
            Me.columnVRML_DIRECTORY = New Global.System.Data.DataColumn("VRML_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVRML_DIRECTORY)
            Me.columnVOLUEDIT_IMAGE = New Global.System.Data.DataColumn("VOLUEDIT_IMAGE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUEDIT_IMAGE)
            Me.columnVOLUEDIT_DIRECTORY = New Global.System.Data.DataColumn("VOLUEDIT_DIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUEDIT_DIRECTORY)
            Me.columnVOLUEDIT_WIDTH = New Global.System.Data.DataColumn("VOLUEDIT_WIDTH", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVOLUEDIT_WIDTH)
            Me.columnOVERLAYS = New Global.System.Data.DataColumn("OVERLAYS", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOVERLAYS)
            Me.columnCUSTOM_FIELDS = New Global.System.Data.DataColumn("CUSTOM_FIELDS", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUSTOM_FIELDS)
            Me.columnIMAGE_WITHOUT_DIM = New Global.System.Data.DataColumn("IMAGE_WITHOUT_DIM", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMAGE_WITHOUT_DIM)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNUM_CONFIG}, true))
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("CONFIG_ARTIOSKey_ID_STRING", New Global.System.Data.DataColumn() {Me.columnID_STRING_CONFIG}, false))
            Me.columnNUM_CONFIG.AllowDBNull = false
            Me.columnNUM_CONFIG.Unique = true
            Me.columnID_STRING_CONFIG.AllowDBNull = false
            Me.columnID_STRING_CONFIG.Unique = true
            Me.columnVOLUME_HOSTNAME.AllowDBNull = false
            Me.columnVOLUME_DATABASE_TYPE.AllowDBNull = false
            Me.columnVOLUME_ID_BASE.AllowDBNull = false
            Me.columnVOLUME_ID_SOCIETE.AllowDBNull = false
            Me.columnVOLUME_ID_SITE.AllowDBNull = false
            Me.columnNOM_ENV.AllowDBNull = false
            Me.columnARTIOS_HOSTNAME.AllowDBNull = false
            Me.columnARTIOS_PORT.AllowDBNull = false
            Me.columnMFG_SEARCH.AllowDBNull = false
            Me.columnMFG_ROOT_DIRECTORY.AllowDBNull = false
            Me.columnARD_SEARCH.AllowDBNull = false
            Me.columnARD_ROOT_DIRECTORY.AllowDBNull = false
            Me.columnREVISION_SEARCH.AllowDBNull = false
            Me.columnXMLDATA_DIRECTORY.AllowDBNull = false
            Me.columnIMAGE_DIRECTORY.AllowDBNull = false
            Me.columnVRML_DIRECTORY.AllowDBNull = false
            Me.columnVOLUEDIT_IMAGE.AllowDBNull = false
            Me.columnVOLUEDIT_DIRECTORY.AllowDBNull = false
            Me.columnVOLUEDIT_WIDTH.AllowDBNull = false
            Me.columnOVERLAYS.AllowDBNull = false
            Me.columnCUSTOM_FIELDS.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewCONFIG_ARTIOSRow() As CONFIG_ARTIOSRow
            Return CType(Me.NewRow,CONFIG_ARTIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CONFIG_ARTIOSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CONFIG_ARTIOSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CONFIG_ARTIOSRowChangedEvent) Is Nothing) Then
                RaiseEvent CONFIG_ARTIOSRowChanged(Me, New CONFIG_ARTIOSRowChangeEvent(CType(e.Row,CONFIG_ARTIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CONFIG_ARTIOSRowChangingEvent) Is Nothing) Then
                RaiseEvent CONFIG_ARTIOSRowChanging(Me, New CONFIG_ARTIOSRowChangeEvent(CType(e.Row,CONFIG_ARTIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CONFIG_ARTIOSRowDeletedEvent) Is Nothing) Then
                RaiseEvent CONFIG_ARTIOSRowDeleted(Me, New CONFIG_ARTIOSRowChangeEvent(CType(e.Row,CONFIG_ARTIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CONFIG_ARTIOSRowDeletingEvent) Is Nothing) Then
                RaiseEvent CONFIG_ARTIOSRowDeleting(Me, New CONFIG_ARTIOSRowChangeEvent(CType(e.Row,CONFIG_ARTIOSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveCONFIG_ARTIOSRow(ByVal row As CONFIG_ARTIOSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsConfigArtios0 = New dsConfigArtios0()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CONFIG_ARTIOSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class CONFIG_ARTIOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableCONFIG_ARTIOS As CONFIG_ARTIOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCONFIG_ARTIOS = CType(Me.Table,CONFIG_ARTIOSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_CONFIG() As Short
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.NUM_CONFIGColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.NUM_CONFIGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID_STRING_CONFIG() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.ID_STRING_CONFIGColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.ID_STRING_CONFIGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUME_HOSTNAME() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUME_HOSTNAMEColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUME_HOSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUME_DATABASE_TYPE() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUME_DATABASE_TYPEColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUME_DATABASE_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUME_ID_BASE() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUME_ID_BASEColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUME_ID_BASEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUME_ID_SOCIETE() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUME_ID_SOCIETEColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUME_ID_SOCIETEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUME_ID_SITE() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUME_ID_SITEColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUME_ID_SITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOM_ENV() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.NOM_ENVColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.NOM_ENVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ARTIOS_HOSTNAME() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.ARTIOS_HOSTNAMEColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.ARTIOS_HOSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ARTIOS_PORT() As Short
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.ARTIOS_PORTColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.ARTIOS_PORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property STD_ROOT_DIRECTORY() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_ARTIOS.STD_ROOT_DIRECTORYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'STD_ROOT_DIRECTORY' dans la table 'CONFIG_ARTIOS' est " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.STD_ROOT_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFG_SEARCH() As Boolean
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.MFG_SEARCHColumn),Boolean)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.MFG_SEARCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFG_ROOT_DIRECTORY() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.MFG_ROOT_DIRECTORYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.MFG_ROOT_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ARD_SEARCH() As Boolean
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.ARD_SEARCHColumn),Boolean)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.ARD_SEARCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ARD_ROOT_DIRECTORY() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.ARD_ROOT_DIRECTORYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.ARD_ROOT_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property REVISION_SEARCH() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.REVISION_SEARCHColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.REVISION_SEARCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property XMLDATA_DIRECTORY() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.XMLDATA_DIRECTORYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.XMLDATA_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IMAGE_DIRECTORY() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.IMAGE_DIRECTORYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.IMAGE_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VRML_DIRECTORY() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VRML_DIRECTORYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VRML_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUEDIT_IMAGE() As Boolean
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUEDIT_IMAGEColumn),Boolean)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUEDIT_IMAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUEDIT_DIRECTORY() As String
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUEDIT_DIRECTORYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUEDIT_DIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VOLUEDIT_WIDTH() As Short
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.VOLUEDIT_WIDTHColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.VOLUEDIT_WIDTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OVERLAYS() As Short
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.OVERLAYSColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.OVERLAYSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CUSTOM_FIELDS() As Short
            Get
                Return CType(Me(Me.tableCONFIG_ARTIOS.CUSTOM_FIELDSColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.CUSTOM_FIELDSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IMAGE_WITHOUT_DIM() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_ARTIOS.IMAGE_WITHOUT_DIMColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'IMAGE_WITHOUT_DIM' dans la table 'CONFIG_ARTIOS' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_ARTIOS.IMAGE_WITHOUT_DIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSTD_ROOT_DIRECTORYNull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_ARTIOS.STD_ROOT_DIRECTORYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSTD_ROOT_DIRECTORYNull()
            Me(Me.tableCONFIG_ARTIOS.STD_ROOT_DIRECTORYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIMAGE_WITHOUT_DIMNull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_ARTIOS.IMAGE_WITHOUT_DIMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIMAGE_WITHOUT_DIMNull()
            Me(Me.tableCONFIG_ARTIOS.IMAGE_WITHOUT_DIMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetCONFIG_OVERLAYSRows() As CONFIG_OVERLAYSRow()
            If (Me.Table.ChildRelations("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU") Is Nothing) Then
                Return New CONFIG_OVERLAYSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU")),CONFIG_OVERLAYSRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetCONFIG_CHAMPSRows() As CONFIG_CHAMPSRow()
            If (Me.Table.ChildRelations("FK_CONFIG_ARTIOS_CONFIG_CHAMPS") Is Nothing) Then
                Return New CONFIG_CHAMPSRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_CONFIG_ARTIOS_CONFIG_CHAMPS")),CONFIG_CHAMPSRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class CONFIG_CHAMPSRow
        Inherits Global.System.Data.DataRow
        
        Private tableCONFIG_CHAMPS As CONFIG_CHAMPSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCONFIG_CHAMPS = CType(Me.Table,CONFIG_CHAMPSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_CONFIG() As Short
            Get
                Return CType(Me(Me.tableCONFIG_CHAMPS.NUM_CONFIGColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.NUM_CONFIGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_ORDER() As Short
            Get
                Return CType(Me(Me.tableCONFIG_CHAMPS.NUM_ORDERColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.NUM_ORDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOM_CHAMP() As String
            Get
                Return CType(Me(Me.tableCONFIG_CHAMPS.NOM_CHAMPColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.NOM_CHAMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FOR_LAYOUT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_CHAMPS.FOR_LAYOUTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'FOR_LAYOUT' dans la table 'CONFIG_CHAMPS' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.FOR_LAYOUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FOR_DESIGN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_CHAMPS.FOR_DESIGNColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'FOR_DESIGN' dans la table 'CONFIG_CHAMPS' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.FOR_DESIGNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID_ARTIOS() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_CHAMPS.ID_ARTIOSColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ID_ARTIOS' dans la table 'CONFIG_CHAMPS' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.ID_ARTIOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CODE_ARTIOS() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_CHAMPS.CODE_ARTIOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'CODE_ARTIOS' dans la table 'CONFIG_CHAMPS' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.CODE_ARTIOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZONE_VOLUME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONFIG_CHAMPS.ZONE_VOLUMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ZONE_VOLUME' dans la table 'CONFIG_CHAMPS' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONFIG_CHAMPS.ZONE_VOLUMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CONFIG_ARTIOSRow() As CONFIG_ARTIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_CONFIG_ARTIOS_CONFIG_CHAMPS")),CONFIG_ARTIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_CONFIG_ARTIOS_CONFIG_CHAMPS"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFOR_LAYOUTNull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_CHAMPS.FOR_LAYOUTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFOR_LAYOUTNull()
            Me(Me.tableCONFIG_CHAMPS.FOR_LAYOUTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFOR_DESIGNNull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_CHAMPS.FOR_DESIGNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFOR_DESIGNNull()
            Me(Me.tableCONFIG_CHAMPS.FOR_DESIGNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsID_ARTIOSNull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_CHAMPS.ID_ARTIOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetID_ARTIOSNull()
            Me(Me.tableCONFIG_CHAMPS.ID_ARTIOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCODE_ARTIOSNull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_CHAMPS.CODE_ARTIOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCODE_ARTIOSNull()
            Me(Me.tableCONFIG_CHAMPS.CODE_ARTIOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZONE_VOLUMENull() As Boolean
            Return Me.IsNull(Me.tableCONFIG_CHAMPS.ZONE_VOLUMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZONE_VOLUMENull()
            Me(Me.tableCONFIG_CHAMPS.ZONE_VOLUMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class CONFIG_OVERLAYSRow
        Inherits Global.System.Data.DataRow
        
        Private tableCONFIG_OVERLAYS As CONFIG_OVERLAYSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCONFIG_OVERLAYS = CType(Me.Table,CONFIG_OVERLAYSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_CONFIG() As Short
            Get
                Return CType(Me(Me.tableCONFIG_OVERLAYS.NUM_CONFIGColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_OVERLAYS.NUM_CONFIGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TYPE_OVERLAY() As String
            Get
                Return CType(Me(Me.tableCONFIG_OVERLAYS.TYPE_OVERLAYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_OVERLAYS.TYPE_OVERLAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CLASSE_OVERLAY() As Short
            Get
                Return CType(Me(Me.tableCONFIG_OVERLAYS.CLASSE_OVERLAYColumn),Short)
            End Get
            Set
                Me(Me.tableCONFIG_OVERLAYS.CLASSE_OVERLAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NAME_OVERLAY() As String
            Get
                Return CType(Me(Me.tableCONFIG_OVERLAYS.NAME_OVERLAYColumn),String)
            End Get
            Set
                Me(Me.tableCONFIG_OVERLAYS.NAME_OVERLAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CONFIG_ARTIOSRow() As CONFIG_ARTIOSRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU")),CONFIG_ARTIOSRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_CONFIG_ARTIOS_CONFIG_OVERLAYS_ETU"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class CONFIG_ARTIOSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CONFIG_ARTIOSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As CONFIG_ARTIOSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As CONFIG_ARTIOSRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class CONFIG_CHAMPSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CONFIG_CHAMPSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As CONFIG_CHAMPSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As CONFIG_CHAMPSRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class CONFIG_OVERLAYSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CONFIG_OVERLAYSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As CONFIG_OVERLAYSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As CONFIG_OVERLAYSRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

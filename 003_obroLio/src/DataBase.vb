' Holds eight typed tables on top of System.Data.DataSet: protocol, database version, bookings,
' currencies, settings, used impersonal accounts, creditors and impersonal accounts. Each table
' also has a private field that points at the matching entry in the base Tables collection. The
' public constructor builds the tables through InitClass. The serialization constructor and
' ReadXmlSerializable rebuild them from an XML schema or document and then call InitVars, which
' rebinds the fields by table name. SchemaChanged reruns InitVars after any table or relation is
' removed, and GetTypedDataSetSchema registers this set's schema once in a schema set for XML
' serialization.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataBase"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' The eight table fields cache typed references to entries of MyBase.Tables. InitClass assigns
    ''' them, and InitVars re-reads them by name. A field is Nothing whenever no table of its name
    ''' is in the collection at the last InitVars call.
    ''' </summary>
    Private tabletabProtocol As tabProtocolDataTable
    
    Private tabletabDataBaseVersion As tabDataBaseVersionDataTable
    
    Private tabletabBookings As tabBookingsDataTable
    
    Private tabletabCurrencies As tabCurrenciesDataTable
    
    Private tabletabSettings As tabSettingsDataTable
    
    Private tabletabUsedImpersonalAccounts As tabUsedImpersonalAccountsDataTable
    
    Private tabletabCreditors As tabCreditorsDataTable
    
    Private tabletabImpersonalAccounts As tabImpersonalAccountsDataTable
    
    ''' <summary>
    ''' The mode is kept in this class, not in the base class. Its default, IncludeSchema, makes the
    ''' serialization constructor and ReadXmlSerializable rebuild typed tables from the embedded
    ''' schema.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty set. InitClass creates and adds all eight tables inside BeginInit and
    ''' EndInit. The collection handlers are attached only after that, once the tables exist.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler instance serves both the Tables and the Relations collection, because
        ' SchemaChanged reacts the same way to a removal from either one.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Restores a set from SerializationInfo. Passing False as the third base argument leaves
    ''' schema construction to this constructor, so the typed tables are created here and not by the
    ''' base class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' The binary path binds the fields with InitVars(False), so each table's own InitVars is
        ' not called. It reattaches the handlers and returns without reading the XmlSchema entry
        ' or calling GetSerializationData.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In the non-binary path the schema arrives as a string under the key XmlSchema, and it is
        ' read back through a StringReader.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is loaded into a scratch DataSet. Each of the eight known
        ' names found there is wrapped in its typed table class before anything else is copied. A
        ' name missing from the schema produces no table, and its field stays Nothing after
        ' InitVars.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed copy constructor takes only table-level settings such as name, locale and
            ' prefix, not columns. The columns reach these tables through the Merge call further
            ' down.
            If (Not (ds.Tables("tabProtocol")) Is Nothing) Then
                MyBase.Tables.Add(New tabProtocolDataTable(ds.Tables("tabProtocol")))
            End If
            If (Not (ds.Tables("tabDataBaseVersion")) Is Nothing) Then
                MyBase.Tables.Add(New tabDataBaseVersionDataTable(ds.Tables("tabDataBaseVersion")))
            End If
            If (Not (ds.Tables("tabBookings")) Is Nothing) Then
                MyBase.Tables.Add(New tabBookingsDataTable(ds.Tables("tabBookings")))
            End If
            If (Not (ds.Tables("tabCurrencies")) Is Nothing) Then
                MyBase.Tables.Add(New tabCurrenciesDataTable(ds.Tables("tabCurrencies")))
            End If
            If (Not (ds.Tables("tabSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettingsDataTable(ds.Tables("tabSettings")))
            End If
            If (Not (ds.Tables("tabUsedImpersonalAccounts")) Is Nothing) Then
                MyBase.Tables.Add(New tabUsedImpersonalAccountsDataTable(ds.Tables("tabUsedImpersonalAccounts")))
            End If
            If (Not (ds.Tables("tabCreditors")) Is Nothing) Then
                MyBase.Tables.Add(New tabCreditorsDataTable(ds.Tables("tabCreditors")))
            End If
            If (Not (ds.Tables("tabImpersonalAccounts")) Is Nothing) Then
                MyBase.Tables.Add(New tabImpersonalAccountsDataTable(ds.Tables("tabImpersonalAccounts")))
            End If
            ' Set-level properties are copied from the scratch set before merging, so the merge
            ' runs under the incoming case sensitivity, locale and EnforceConstraints.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add fills in the columns, constraints and relations
            ' the typed tables still lack. Any table in the schema beyond the eight known names is
            ' added as a plain DataTable.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The parameterless InitVars passes True. It rebinds the set's fields and also makes
            ' each typed table bind its column fields to the columns the merge just created.
            Me.InitVars
        Else
            ' Any mode other than IncludeSchema reads the schema directly into this set, without
            ' the scratch copy or the typed wrapping.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' GetSerializationData then loads the serialized row data into whatever tables now exist.
        Me.GetSerializationData(info, context)
        ' The handlers are attached last, after all table additions and the merge are done.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' The table properties return the cached fields, not a lookup in Tables. Each value is only as
    ''' current as the last InitClass or InitVars call, and it is Nothing if that table was absent
    ''' at that time.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabProtocol() As tabProtocolDataTable
        Get
            Return Me.tabletabProtocol
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabDataBaseVersion() As tabDataBaseVersionDataTable
        Get
            Return Me.tabletabDataBaseVersion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabBookings() As tabBookingsDataTable
        Get
            Return Me.tabletabBookings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabCurrencies() As tabCurrenciesDataTable
        Get
            Return Me.tabletabCurrencies
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabSettings() As tabSettingsDataTable
        Get
            Return Me.tabletabSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabUsedImpersonalAccounts() As tabUsedImpersonalAccountsDataTable
        Get
            Return Me.tabletabUsedImpersonalAccounts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabCreditors() As tabCreditorsDataTable
        Get
            Return Me.tabletabCreditors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabImpersonalAccounts() As tabImpersonalAccountsDataTable
        Get
            Return Me.tabletabImpersonalAccounts
        End Get
    End Property
    
    ''' <summary>
    ''' The getter and setter use the private field only. Clone copies it across explicitly, and
    ''' InitClass sets it to IncludeSchema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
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
    
    ''' <summary>
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' collection as MyBase.Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Like Tables, this returns the base Relations collection unchanged and only alters designer
    ''' visibility.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Rebuilds the eight tables the same way the public constructor does, inside BeginInit and
    ''' EndInit. Unlike that constructor, it attaches no SchemaChanged handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' After the base Clone, InitVars rebinds the clone's table fields and column fields to the
    ''' tables in the clone's own collection. Without that step, the clone's typed properties would
    ''' not reflect its tables. The serialization mode lives in a field of this class, so it is
    ''' copied by hand.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataBase = CType(MyBase.Clone,DataBase)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False tells designer serialization not to persist the Tables collection.
    ''' ShouldSerializeRelations below does the same for Relations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Runs when the set is read through IXmlSerializable. In IncludeSchema mode, Reset first
    ''' empties the set, including the tables made by InitClass. The whole document is then read
    ''' into a scratch DataSet and rebuilt as typed tables, following the same steps as the
    ''' serialization constructor. Here Merge brings in the rows along with the columns, because the
    ''' scratch set holds data too.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tabProtocol")) Is Nothing) Then
                MyBase.Tables.Add(New tabProtocolDataTable(ds.Tables("tabProtocol")))
            End If
            If (Not (ds.Tables("tabDataBaseVersion")) Is Nothing) Then
                MyBase.Tables.Add(New tabDataBaseVersionDataTable(ds.Tables("tabDataBaseVersion")))
            End If
            If (Not (ds.Tables("tabBookings")) Is Nothing) Then
                MyBase.Tables.Add(New tabBookingsDataTable(ds.Tables("tabBookings")))
            End If
            If (Not (ds.Tables("tabCurrencies")) Is Nothing) Then
                MyBase.Tables.Add(New tabCurrenciesDataTable(ds.Tables("tabCurrencies")))
            End If
            If (Not (ds.Tables("tabSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettingsDataTable(ds.Tables("tabSettings")))
            End If
            If (Not (ds.Tables("tabUsedImpersonalAccounts")) Is Nothing) Then
                MyBase.Tables.Add(New tabUsedImpersonalAccountsDataTable(ds.Tables("tabUsedImpersonalAccounts")))
            End If
            If (Not (ds.Tables("tabCreditors")) Is Nothing) Then
                MyBase.Tables.Add(New tabCreditorsDataTable(ds.Tables("tabCreditors")))
            End If
            If (Not (ds.Tables("tabImpersonalAccounts")) Is Nothing) Then
                MyBase.Tables.Add(New tabImpersonalAccountsDataTable(ds.Tables("tabImpersonalAccounts")))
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
            ' Otherwise the XML is read into the existing tables. InitVars then rebinds the fields
            ' to whatever tables ReadXml left in the collection, and makes each typed table rebind
            ' its columns.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Writes this set's schema into a memory stream and parses it back as an XmlSchema object. The
    ''' stream is rewound to position 0 before reading; otherwise XmlSchema.Read would start at the
    ''' end of the written bytes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' The default overload passes True, so both the set's table fields and every typed table's
    ''' column fields are refreshed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks up each of the eight tables by name and casts it to its typed class. A missing name
    ''' yields Nothing and that table is skipped. A table with a matching name that is not of the
    ''' typed class makes the cast throw. With initTable False, the tables' own column fields are
    ''' left as they are; the binary deserialization path passes False.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletabProtocol = CType(MyBase.Tables("tabProtocol"),tabProtocolDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabProtocol) Is Nothing) Then
                Me.tabletabProtocol.InitVars
            End If
        End If
        Me.tabletabDataBaseVersion = CType(MyBase.Tables("tabDataBaseVersion"),tabDataBaseVersionDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabDataBaseVersion) Is Nothing) Then
                Me.tabletabDataBaseVersion.InitVars
            End If
        End If
        Me.tabletabBookings = CType(MyBase.Tables("tabBookings"),tabBookingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabBookings) Is Nothing) Then
                Me.tabletabBookings.InitVars
            End If
        End If
        Me.tabletabCurrencies = CType(MyBase.Tables("tabCurrencies"),tabCurrenciesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabCurrencies) Is Nothing) Then
                Me.tabletabCurrencies.InitVars
            End If
        End If
        Me.tabletabSettings = CType(MyBase.Tables("tabSettings"),tabSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabSettings) Is Nothing) Then
                Me.tabletabSettings.InitVars
            End If
        End If
        Me.tabletabUsedImpersonalAccounts = CType(MyBase.Tables("tabUsedImpersonalAccounts"),tabUsedImpersonalAccountsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabUsedImpersonalAccounts) Is Nothing) Then
                Me.tabletabUsedImpersonalAccounts.InitVars
            End If
        End If
        Me.tabletabCreditors = CType(MyBase.Tables("tabCreditors"),tabCreditorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabCreditors) Is Nothing) Then
                Me.tabletabCreditors.InitVars
            End If
        End If
        Me.tabletabImpersonalAccounts = CType(MyBase.Tables("tabImpersonalAccounts"),tabImpersonalAccountsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabImpersonalAccounts) Is Nothing) Then
                Me.tabletabImpersonalAccounts.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the set's name, prefix, namespace, constraint enforcement and serialization mode. It
    ''' then creates the eight typed tables in a fixed order, each through its public constructor,
    ''' which runs the table's own InitClass. Each table is added to MyBase.Tables right after its
    ''' field is assigned, so field and collection entry are the same object.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataBase"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataBase.xsd"
        ' With EnforceConstraints on, an edit that breaks a unique or foreign key constraint
        ' raises an error at once and is not accepted silently.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletabProtocol = New tabProtocolDataTable()
        MyBase.Tables.Add(Me.tabletabProtocol)
        Me.tabletabDataBaseVersion = New tabDataBaseVersionDataTable()
        MyBase.Tables.Add(Me.tabletabDataBaseVersion)
        Me.tabletabBookings = New tabBookingsDataTable()
        MyBase.Tables.Add(Me.tabletabBookings)
        Me.tabletabCurrencies = New tabCurrenciesDataTable()
        MyBase.Tables.Add(Me.tabletabCurrencies)
        Me.tabletabSettings = New tabSettingsDataTable()
        MyBase.Tables.Add(Me.tabletabSettings)
        Me.tabletabUsedImpersonalAccounts = New tabUsedImpersonalAccountsDataTable()
        MyBase.Tables.Add(Me.tabletabUsedImpersonalAccounts)
        Me.tabletabCreditors = New tabCreditorsDataTable()
        MyBase.Tables.Add(Me.tabletabCreditors)
        Me.tabletabImpersonalAccounts = New tabImpersonalAccountsDataTable()
        MyBase.Tables.Add(Me.tabletabImpersonalAccounts)
    End Sub
    
    ''' <summary>
    ''' Each of the eight private ShouldSerialize functions, one per table property, returns False.
    ''' Designer serialization therefore skips every typed table property, even though those
    ''' properties are marked for content serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabProtocol() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabDataBaseVersion() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabBookings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabCurrencies() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabSettings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabUsedImpersonalAccounts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabCreditors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializetabImpersonalAccounts() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals trigger a rebind. After a table or relation is removed, InitVars runs over all
    ''' eight names, so a field whose table is gone becomes Nothing. Additions are ignored, so a
    ''' table added later under one of the eight names is not reflected in its field until InitVars
    ''' runs again, for example through Clone or ReadXmlSerializable.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the XmlSchemaProvider attribute on the class. It returns a complex
    ''' type made of a sequence with one xs:any element in this set's namespace, and it makes sure
    ''' the set's full schema is present in xs. A throwaway DataBase instance is built only to
    ''' produce that schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataBase = New DataBase()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' If xs already holds schemas for the target namespace, each one is written to bytes and
        ' compared with this set's schema. An exact byte match means the schema is already
        ' registered, and the type is returned without adding it again.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) clears the bytes of the previous candidate, so each comparison
                    ' starts from an empty buffer.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' A length mismatch rules a candidate out without reading any bytes. For
                    ' example, if both streams hold 500 bytes, the loop below advances both
                    ' together. The schema counts as present only if s1 reaches position 500 with
                    ' every byte equal. A difference at byte 37 stops the loop at position 38, and
                    ' the next candidate is tried.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop body is intentionally empty. Each evaluation of the condition
                        ' reads one byte from each stream, and the loop ends at the end of s1 or
                        ' at the first unequal pair.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means no byte differed, so the existing schema is
                        ' treated as identical.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Either no schema existed for the namespace or none matched byte for byte, so this set's
        ' schema is added to xs before the type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tabProtocolDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabProtocolRow)
        
        ''' <summary>
        ''' Creates the empty typed table named tabProtocol. The name is set before BeginInit, and
        ''' the table's InitClass runs inside BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tabProtocol"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds a typed shell from an untyped table read from a schema, copying table-level
        ''' settings only; columns and rows arrive later through the set's Merge. The source table
        ''' must belong to a DataSet, because its DataSet's properties are read. Case sensitivity,
        ''' locale and namespace are copied only when the source differs from its own set. Otherwise
        ''' the new table keeps inheriting them from the set it joins.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, so two culture objects with the same name
            ' count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores the table from the serialized data, and InitVars then
        ''' binds the column fields to the restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns a cached DataColumn field rather than looking the column up
        ''' by name. The value is only as current as the table's last binding of its column fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SQLTabBookingsIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQLTabBookingsID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ELO_GUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnELO_GUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TransferTimestampColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransferTimestamp
            End Get
        End Property
        
        ''' <summary>
        ''' Counts rows in the Rows collection, deleted rows included, and returns 0 for an empty
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the given position to tabProtocolRow. An index outside 0 to Count minus
        ''' 1 makes Rows(index) throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabProtocolRow
            Get
                Return CType(Me.Rows(index),tabProtocolRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabProtocolRowChanging As tabProtocolRowChangeEventHandler
        
    End Class
    
End Class

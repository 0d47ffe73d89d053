' Holds the settings rows of the DataBase data set in a typed table of twenty-eight columns
' covering server, account-range, proxy, timeout and folder values, each column exposed through
' its own accessor. InitClass builds the columns and keeps each one in a field. InitVars refills
' those fields by name when the columns already exist, as after deserialization or Clone, so the
' accessors and row code use the same DataColumn objects the table holds. New rows come from
' NewRowFromBuilder, which is why the casts to tabSettingsRow in this class hold. The positional
' add overload depends on the column order set in InitClass, and each typed row event is raised
' after the matching base DataTable handler has run.
Partial Public Class DataBase
    Inherits Global.System.Data.DataSet

    Partial Public Class tabSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettingsRow)

        ''' <summary>
        ''' Rebuilds the table from serialized data. The base constructor restores the columns but
        ''' not the typed fields, so InitVars has to point each field at its column, or every column
        ''' accessor would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' Must come after MyBase.New, because the lookups in InitVars only find columns once
            ' the base has read them back.
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Column accessors like this one return the DataColumn object itself, which is useful for
        ''' Select filters, DataView sorting or indexing a row by column, and not the stored value,
        ''' which lives in each tabSettingsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DatevBeraterNrColumn() As Global.System.Data.DataColumn
            Get
                ' The field is filled by InitClass or InitVars, and it is Nothing only if neither
                ' has run.
                Return Me.columnDatevBeraterNr
            End Get
        End Property

        ''' <summary>
        ''' Integer column with no default value, so a new row holds DBNull here until it is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property MandantenNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMandantenNr
            End Get
        End Property

        ''' <summary>
        ''' String column. New rows start with DBNull here, and InitClass sets no MaxLength, so the
        ''' length of the text is not limited by the schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property SQLServerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQLServerName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property SQLServerLoginColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQLServerLogin
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property SQLServerPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQLServerPassword
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property SQLServerDataBaseNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQLServerDataBaseName
            End Get
        End Property

        ''' <summary>
        ''' Boolean column with no default, so an unset HoldData reads as DBNull rather than False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property HoldDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoldData
            End Get
        End Property

        ''' <summary>
        ''' The one column with a default value: InitClass sets it to 0, so a row from
        ''' NewtabSettingsRow already holds 0 here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ImpersonalAccountsLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImpersonalAccountsLength
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ExportPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExportPath
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DatevProgFolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatevProgFolder
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DataCategoryCreditorsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataCategoryCreditors
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property FormatVersionCreditorsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormatVersionCreditors
            End Get
        End Property

        ''' <summary>
        ''' The table keeps CreditorsFrom and CreditorsTo as two independent Integer columns, and
        ''' any relation between them is left to the code that fills the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property CreditorsFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditorsFrom
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property CreditorsToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditorsTo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DataCategoryImpersonalAccountsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataCategoryImpersonalAccounts
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property FormatVersionImpersonalAccountsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormatVersionImpersonalAccounts
            End Get
        End Property

        ''' <summary>
        ''' As with the creditors range, ImpersonalAccountsFrom and ImpersonalAccountsTo are
        ''' separate Integer columns that the table does not relate to each other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ImpersonalAccountsFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImpersonalAccountsFrom
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ImpersonalAccountsToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImpersonalAccountsTo
            End Get
        End Property

        ''' <summary>
        ''' Integer column that stores whatever number it is given, with no list of allowed values
        ''' in the schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property SortModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortMode
            End Get
        End Property

        ''' <summary>
        ''' The returned column sits at zero-based position 19 in InitClass, so in the positional
        ''' AddtabSettingsRow overload its value is the twentieth argument.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ixnoviaWebServicesTimeoutColumn() As Global.System.Data.DataColumn
            Get
                ' The property follows the column name "ixnoviaWebServicesTimeout", while the
                ' backing field keeps the name columndekodiWebServicesTimeout.
                Return Me.columndekodiWebServicesTimeout
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ProxyServerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProxyServer
            End Get
        End Property

        ''' <summary>
        ''' Integer column, so a port is stored as a number such as 8080, unlike ProxyServer, which
        ''' is text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ProxyPortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProxyPort
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ProxyUserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProxyUserName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ProxyPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProxyPassword
            End Get
        End Property

        ''' <summary>
        ''' Second Boolean column after HoldData, and it also has no default, so it starts as
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property LogDatevCallsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogDatevCalls
            End Get
        End Property

        ''' <summary>
        ''' Integer timeout kept apart from the web-services timeout. Both are plain numbers, and
        ''' the schema records no unit for either.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DatevKrStapVTimeoutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatevKrStapVTimeout
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ArchiveFolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArchiveFolder
            End Get
        End Property

        ''' <summary>
        ''' Last column, at zero-based index 27, matching the final argument of the positional add
        ''' overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DMSAppShortCutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDMSAppShortCut
            End Get
        End Property

        ''' <summary>
        ''' Gives the same number as Rows.Count. Browsable(False) keeps it out of property grids, so
        ''' it is not shown next to the settings columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by zero-based position, and an index outside 0 to Count - 1 throws from the
        ''' Rows collection. The cast holds because NewRowFromBuilder creates each row of this table
        ''' as a tabSettingsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabSettingsRow
            Get
                Return CType(Me.Rows(index), tabSettingsRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from OnRowChanging before a change to a row is applied. Handlers receive the
        ''' typed row and the DataRowAction.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event tabSettingsRowChanging As tabSettingsRowChangeEventHandler

        ''' <summary>
        ''' Raised from OnRowChanged after the change, including the Add done by both
        ''' AddtabSettingsRow overloads.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event tabSettingsRowChanged As tabSettingsRowChangeEventHandler

        ''' <summary>
        ''' Raised from OnRowDeleting while the row's current values can still be read.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event tabSettingsRowDeleting As tabSettingsRowChangeEventHandler

        ''' <summary>
        ''' Raised from OnRowDeleted after the row has been marked deleted, when its current values
        ''' can no longer be read in a handler.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event tabSettingsRowDeleted As tabSettingsRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made by NewtabSettingsRow. Rows.Add rejects, with an ArgumentException, a row
        ''' that already belongs to this table or to another one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Sub AddtabSettingsRow(ByVal row As tabSettingsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds a full row from twenty-eight positional values. The Integer and Boolean
        ''' parameters cannot be Nothing, so each of those columns gets a real value, for example
        ''' HoldData False rather than DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Function AddtabSettingsRow(ByVal DatevBeraterNr As Integer, ByVal MandantenNr As Integer, ByVal SQLServerName As String, ByVal SQLServerLogin As String, ByVal SQLServerPassword As String, ByVal SQLServerDataBaseName As String, ByVal HoldData As Boolean, ByVal ImpersonalAccountsLength As Integer, ByVal ExportPath As String, ByVal DatevProgFolder As String, ByVal DataCategoryCreditors As Integer, ByVal FormatVersionCreditors As Integer, ByVal CreditorsFrom As Integer, ByVal CreditorsTo As Integer, ByVal DataCategoryImpersonalAccounts As Integer, ByVal FormatVersionImpersonalAccounts As Integer, ByVal ImpersonalAccountsFrom As Integer, ByVal ImpersonalAccountsTo As Integer, ByVal SortMode As Integer, ByVal ixnoviaWebServicesTimeout As Integer, ByVal ProxyServer As String, ByVal ProxyPort As Integer, ByVal ProxyUserName As String, ByVal ProxyPassword As String, ByVal LogDatevCalls As Boolean, ByVal DatevKrStapVTimeout As Integer, ByVal ArchiveFolder As String, ByVal DMSAppShortCut As String) As tabSettingsRow
            ' NewRow applies the column defaults first, and then ItemArray replaces them,
            ' including the 0 default of ImpersonalAccountsLength, which always receives its
            ' argument.
            Dim rowtabSettingsRow As tabSettingsRow = CType(Me.NewRow, tabSettingsRow)
            ' The array order must equal the column order of InitClass: element 0 goes to
            ' DatevBeraterNr, element 7 to ImpersonalAccountsLength, element 19 to the
            ' web-services timeout and element 27 to DMSAppShortCut. Swapping two entries of the
            ' same type stores the values in the wrong columns without any error.
            Dim columnValuesArray() As Object = New Object() {DatevBeraterNr, MandantenNr, SQLServerName, SQLServerLogin, SQLServerPassword, SQLServerDataBaseName, HoldData, ImpersonalAccountsLength, ExportPath, DatevProgFolder, DataCategoryCreditors, FormatVersionCreditors, CreditorsFrom, CreditorsTo, DataCategoryImpersonalAccounts, FormatVersionImpersonalAccounts, ImpersonalAccountsFrom, ImpersonalAccountsTo, SortMode, ixnoviaWebServicesTimeout, ProxyServer, ProxyPort, ProxyUserName, ProxyPassword, LogDatevCalls, DatevKrStapVTimeout, ArchiveFolder, DMSAppShortCut}
            ' Setting ItemArray converts each element to its column's type. A value that cannot be
            ' converted throws here, and the row is then never added.
            rowtabSettingsRow.ItemArray = columnValuesArray
            ' The row is added only after all its values are set, so the Changing and Changed
            ' events fire once, with action Add, on a complete row.
            Me.Rows.Add(rowtabSettingsRow)
            Return rowtabSettingsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema but not the rows into an instance obtained from
            ' CreateInstance, which is why the cast succeeds.
            Dim cln As tabSettingsDataTable = CType(MyBase.Clone, tabSettingsDataTable)
            ' Points the clone's column fields at the clone's own columns, found by name in its
            ' collection, so its accessors do not refer to this table's columns.
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Base Clone and Copy call this to get the new instance, which keeps their result
            ' castable to tabSettingsDataTable.
            Return New tabSettingsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub InitVars()
            Me.columnDatevBeraterNr = MyBase.Columns("DatevBeraterNr")
            Me.columnMandantenNr = MyBase.Columns("MandantenNr")
            Me.columnSQLServerName = MyBase.Columns("SQLServerName")
            Me.columnSQLServerLogin = MyBase.Columns("SQLServerLogin")
            Me.columnSQLServerPassword = MyBase.Columns("SQLServerPassword")
            Me.columnSQLServerDataBaseName = MyBase.Columns("SQLServerDataBaseName")
            Me.columnHoldData = MyBase.Columns("HoldData")
            Me.columnImpersonalAccountsLength = MyBase.Columns("ImpersonalAccountsLength")
            Me.columnExportPath = MyBase.Columns("ExportPath")
            Me.columnDatevProgFolder = MyBase.Columns("DatevProgFolder")
            Me.columnDataCategoryCreditors = MyBase.Columns("DataCategoryCreditors")
            Me.columnFormatVersionCreditors = MyBase.Columns("FormatVersionCreditors")
            Me.columnCreditorsFrom = MyBase.Columns("CreditorsFrom")
            Me.columnCreditorsTo = MyBase.Columns("CreditorsTo")
            Me.columnDataCategoryImpersonalAccounts = MyBase.Columns("DataCategoryImpersonalAccounts")
            Me.columnFormatVersionImpersonalAccounts = MyBase.Columns("FormatVersionImpersonalAccounts")
            Me.columnImpersonalAccountsFrom = MyBase.Columns("ImpersonalAccountsFrom")
            Me.columnImpersonalAccountsTo = MyBase.Columns("ImpersonalAccountsTo")
            Me.columnSortMode = MyBase.Columns("SortMode")
            ' The field name and the column name differ here. The lookup must use
            ' "ixnoviaWebServicesTimeout", the name InitClass gives the column. With any other
            ' string the field stays Nothing and ixnoviaWebServicesTimeoutColumn returns Nothing.
            Me.columndekodiWebServicesTimeout = MyBase.Columns("ixnoviaWebServicesTimeout")
            Me.columnProxyServer = MyBase.Columns("ProxyServer")
            Me.columnProxyPort = MyBase.Columns("ProxyPort")
            Me.columnProxyUserName = MyBase.Columns("ProxyUserName")
            Me.columnProxyPassword = MyBase.Columns("ProxyPassword")
            Me.columnLogDatevCalls = MyBase.Columns("LogDatevCalls")
            Me.columnDatevKrStapVTimeout = MyBase.Columns("DatevKrStapVTimeout")
            Me.columnArchiveFolder = MyBase.Columns("ArchiveFolder")
            ' A column added to InitClass also needs a lookup here, or its field stays Nothing
            ' after deserialization or Clone.
            Me.columnDMSAppShortCut = MyBase.Columns("DMSAppShortCut")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Private Sub InitClass()
            ' Passing Nothing as the expression makes each column a stored column rather than a
            ' computed one.
            Me.columnDatevBeraterNr = New Global.System.Data.DataColumn("DatevBeraterNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevBeraterNr)
            Me.columnMandantenNr = New Global.System.Data.DataColumn("MandantenNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMandantenNr)
            Me.columnSQLServerName = New Global.System.Data.DataColumn("SQLServerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSQLServerName)
            Me.columnSQLServerLogin = New Global.System.Data.DataColumn("SQLServerLogin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSQLServerLogin)
            Me.columnSQLServerPassword = New Global.System.Data.DataColumn("SQLServerPassword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSQLServerPassword)
            Me.columnSQLServerDataBaseName = New Global.System.Data.DataColumn("SQLServerDataBaseName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSQLServerDataBaseName)
            ' Boolean columns, here and for LogDatevCalls, start as DBNull in new rows because no
            ' default is set for them.
            Me.columnHoldData = New Global.System.Data.DataColumn("HoldData", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoldData)
            Me.columnImpersonalAccountsLength = New Global.System.Data.DataColumn("ImpersonalAccountsLength", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpersonalAccountsLength)
            Me.columnExportPath = New Global.System.Data.DataColumn("ExportPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExportPath)
            Me.columnDatevProgFolder = New Global.System.Data.DataColumn("DatevProgFolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevProgFolder)
            Me.columnDataCategoryCreditors = New Global.System.Data.DataColumn("DataCategoryCreditors", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataCategoryCreditors)
            Me.columnFormatVersionCreditors = New Global.System.Data.DataColumn("FormatVersionCreditors", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormatVersionCreditors)
            Me.columnCreditorsFrom = New Global.System.Data.DataColumn("CreditorsFrom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditorsFrom)
            Me.columnCreditorsTo = New Global.System.Data.DataColumn("CreditorsTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditorsTo)
            Me.columnDataCategoryImpersonalAccounts = New Global.System.Data.DataColumn("DataCategoryImpersonalAccounts", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataCategoryImpersonalAccounts)
            Me.columnFormatVersionImpersonalAccounts = New Global.System.Data.DataColumn("FormatVersionImpersonalAccounts", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormatVersionImpersonalAccounts)
            Me.columnImpersonalAccountsFrom = New Global.System.Data.DataColumn("ImpersonalAccountsFrom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpersonalAccountsFrom)
            Me.columnImpersonalAccountsTo = New Global.System.Data.DataColumn("ImpersonalAccountsTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpersonalAccountsTo)
            Me.columnSortMode = New Global.System.Data.DataColumn("SortMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortMode)
            ' This column backs ixnoviaWebServicesTimeoutColumn. Renaming the string here needs
            ' the same change in InitVars, because that lookup goes by this exact name.
            Me.columndekodiWebServicesTimeout = New Global.System.Data.DataColumn("ixnoviaWebServicesTimeout", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndekodiWebServicesTimeout)
            Me.columnProxyServer = New Global.System.Data.DataColumn("ProxyServer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProxyServer)
            ' ProxyPort is typed Integer, while the other proxy values are strings.
            Me.columnProxyPort = New Global.System.Data.DataColumn("ProxyPort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProxyPort)
            Me.columnProxyUserName = New Global.System.Data.DataColumn("ProxyUserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProxyUserName)
            Me.columnProxyPassword = New Global.System.Data.DataColumn("ProxyPassword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProxyPassword)
            Me.columnLogDatevCalls = New Global.System.Data.DataColumn("LogDatevCalls", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogDatevCalls)
            Me.columnDatevKrStapVTimeout = New Global.System.Data.DataColumn("DatevKrStapVTimeout", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevKrStapVTimeout)
            Me.columnArchiveFolder = New Global.System.Data.DataColumn("ArchiveFolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArchiveFolder)
            Me.columnDMSAppShortCut = New Global.System.Data.DataColumn("DMSAppShortCut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDMSAppShortCut)
            ' Set after all columns have been added. It is the only default in the table, so a new
            ' row holds 0 for ImpersonalAccountsLength and DBNull in the other twenty-seven
            ' columns.
            Me.columnImpersonalAccountsLength.DefaultValue = CType(0, Integer)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function NewtabSettingsRow() As tabSettingsRow
            Return CType(Me.NewRow, tabSettingsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabSettingsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tabSettingsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so handlers attached to the plain DataTable RowChanged
            ' event run before the tabSettingsRowChanged handlers.
            MyBase.OnRowChanged(e)
            ' e.Action tells handlers whether the change was an Add, a Change, a Commit or another
            ' action.
            RaiseEvent tabSettingsRowChanged(Me, New tabSettingsRowChangeEvent(CType(e.Row, tabSettingsRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base runs first here as well, so an exception from a base RowChanging handler
            ' stops the change before the typed event is raised.
            MyBase.OnRowChanging(e)
            RaiseEvent tabSettingsRowChanging(Me, New tabSettingsRowChangeEvent(CType(e.Row, tabSettingsRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs after the deletion, and the row passed on is already in the Deleted state.
            MyBase.OnRowDeleted(e)
            RaiseEvent tabSettingsRowDeleted(Me, New tabSettingsRowChangeEvent(CType(e.Row, tabSettingsRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Base first, then the typed event, while the row still has readable current values.
            MyBase.OnRowDeleting(e)
            RaiseEvent tabSettingsRowDeleting(Me, New tabSettingsRowChangeEvent(CType(e.Row, tabSettingsRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub RemovetabSettingsRow(ByVal row As tabSettingsRow)
            ' Rows.Remove deletes the row and accepts the change in one step, so the row leaves
            ' Rows at once and no Deleted row stays behind for a later update. Calling the row's
            ' Delete method instead keeps the deletion pending. Removing a row still raises the
            ' deleting and deleted events.
            Me.Rows.Remove(row)
        End Sub

    End Class

End Class

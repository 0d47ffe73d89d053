' Gives typed read and write access to the cells of one settings row, reaching each cell through
' the DataColumn objects that tabletabSettings holds. Every property getter except DMSAppShortCut
' converts the cell with CType and turns an InvalidCastException, which a DBNull cell raises, into
' a StrongTypingException that names the column. DMSAppShortCut instead returns String.Empty for a
' null cell. The Is...Null functions test a cell for DBNull and the Set...Null subs write DBNull
' into it, so callers can check a cell before calling a getter that would throw. All state lives
' in the DataRow itself, and every write goes through its indexer, so the owning table's
' validation, events and change tracking apply.
Option Strict Off
Option Explicit On

Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabSettingsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' ExportPath gets no default for a missing value: reading a DBNull cell throws, so code
        ''' that may meet an empty cell should call IsExportPathNull first and use SetExportPathNull
        ''' to clear it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ExportPath() As String
            Get
                Try 
                    ' Me(...) is the DataRow indexer keyed by the DataColumn object, so no lookup
                    ' by column name is needed. CType to String returns a stored string as is, and
                    ' throws InvalidCastException when the cell holds DBNull.
                    Return CType(Me(Me.tabletabSettings.ExportPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Rewrapping gives callers the StrongTypingException that typed rows use, and
                    ' keeps the InvalidCastException as InnerException. The message text is fixed,
                    ' so the inner exception is where the actual conversion failure is described.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExportPath' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the indexer lets DataRow check the value against the column's
                ' type and constraints and raise the table's ColumnChanging and ColumnChanged
                ' events. Outside BeginEdit an Unchanged row becomes Modified, so GetChanges will
                ' include it.
                Me(Me.tabletabSettings.ExportPathColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Folder text read and written with the same pattern as ExportPath. Nothing here checks
        ''' that the text is a valid or existing path, so any string the column accepts is stored as
        ''' it is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DatevProgFolder() As String
            Get
                Try 
                    ' A string cell comes back unchanged, and a DBNull cell throws and is
                    ' rewrapped below.
                    Return CType(Me(Me.tabletabSettings.DatevProgFolderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatevProgFolder' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.DatevProgFolderColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer settings use CType to Integer. Under Option Strict Off this conversion from
        ''' Object goes through the Visual Basic runtime, so a boxed Int32 such as 5 is returned as
        ''' 5, while DBNull raises InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DataCategoryCreditors() As Integer
            Get
                Try 
                    ' No default is applied, so a null cell never reads as 0 here; the only
                    ' outcome for null is the exception below.
                    Return CType(Me(Me.tabletabSettings.DataCategoryCreditorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Callers that treat a missing category as optional must test
                    ' IsDataCategoryCreditorsNull before reading, because this throw is the only
                    ' result for a null cell.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataCategoryCreditors' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Integer is boxed into the row. Nothing in this setter compares it with any
                ' other cell of the row.
                Me(Me.tabletabSettings.DataCategoryCreditorsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer read and written like DataCategoryCreditors. Its null state is tested with
        ''' IsFormatVersionCreditorsNull and cleared with SetFormatVersionCreditorsNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FormatVersionCreditors() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.FormatVersionCreditorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormatVersionCreditors' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.FormatVersionCreditorsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CreditorsFrom and CreditorsTo are separate cells with no check between them here. For
        ''' example, 90000 and 70000 are both stored exactly as given, so any order between the two
        ''' values is for the caller to keep.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CreditorsFrom() As Integer
            Get
                Try 
                    ' A stored 70000 reads back as 70000. For a null cell, IsCreditorsFromNull is
                    ' the check that does not throw.
                    Return CType(Me(Me.tabletabSettings.CreditorsFromColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditorsFrom' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.CreditorsFromColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same throw-on-null getter as CreditorsFrom. Clearing either cell of the pair
        ''' with its Set...Null sub leaves the other cell untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CreditorsTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.CreditorsToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditorsTo' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.CreditorsToColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mirrors DataCategoryCreditors for the impersonal-accounts group. Each group holds its
        ''' own category, format version, From and To cells.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DataCategoryImpersonalAccounts() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.DataCategoryImpersonalAccountsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' The message literal is split with & and a line continuation only for layout;
                    ' the joined text matches the form of the other properties' messages.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataCategoryImpersonalAccounts' in table 'tabSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.DataCategoryImpersonalAccountsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer read through the same throwing getter. Its null test is
        ''' IsFormatVersionImpersonalAccountsNull and its clear is
        ''' SetFormatVersionImpersonalAccountsNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FormatVersionImpersonalAccounts() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.FormatVersionImpersonalAccountsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormatVersionImpersonalAccounts' in table 'tabSettings' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.FormatVersionImpersonalAccountsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Together with ImpersonalAccountsTo this forms a second From/To pair. Like the creditors
        ''' pair, it is stored without any check between the two cells.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ImpersonalAccountsFrom() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ImpersonalAccountsFromColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImpersonalAccountsFrom' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ImpersonalAccountsFromColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Writing this while ImpersonalAccountsFrom holds DBNull is accepted; only reading the
        ''' null From cell throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ImpersonalAccountsTo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ImpersonalAccountsToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImpersonalAccountsTo' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ImpersonalAccountsToColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SortMode is kept as a plain Integer with no range limit in this row, so the meaning of
        ''' any particular number has to be agreed by the code that reads it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SortMode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.SortModeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortMode' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.SortModeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The null test and clear for this cell are the members named
        ''' IsdekodiWebServicesTimeoutNull and SetdekodiWebServicesTimeoutNull. Both operate on
        ''' ixnoviaWebServicesTimeoutColumn, so a search for the property name will not find them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ixnoviaWebServicesTimeout() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ixnoviaWebServicesTimeoutColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' As with the other Integer settings, a null timeout is never turned into zero
                    ' or a default here; it surfaces as this exception.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ixnoviaWebServicesTimeout' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ixnoviaWebServicesTimeoutColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Proxy host text. IsProxyServerNull, the last member of this class, lets a caller handle
        ''' an empty cell without catching the exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyServer() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ProxyServerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProxyServer' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ProxyServerColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as an Integer with no range check here, so a value outside 0 to 65535, the TCP
        ''' port range, is stored as given and is not rejected by this row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyPort() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ProxyPortColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProxyPort' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ProxyPortColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read with the same throwing getter. The proxy properties do not depend on one another,
        ''' so setting a user name without a server is accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyUserName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ProxyUserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProxyUserName' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ProxyUserNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The password is held as an ordinary String cell. The getter returns exactly what was
        ''' stored, and neither accessor transforms the text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyPassword() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ProxyPasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProxyPassword' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ProxyPasswordColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean flag. A null cell throws rather than reading as False, so code that wants
        ''' off-by-default behaviour must check for null itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LogDatevCalls() As Boolean
            Get
                Try 
                    ' CType to Boolean returns a boxed Boolean unchanged. With Option Strict Off,
                    ' the runtime conversion would also accept a numeric cell, turning 0 into
                    ' False and any other number into True.
                    Return CType(Me(Me.tabletabSettings.LogDatevCallsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogDatevCalls' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.LogDatevCallsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Timeout cell separate from ixnoviaWebServicesTimeout; this class neither relates nor
        ''' converts the two values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DatevKrStapVTimeout() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.DatevKrStapVTimeoutColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatevKrStapVTimeout' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.DatevKrStapVTimeoutColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Folder text alongside ExportPath and DatevProgFolder. Each is its own cell, so setting
        ''' one never fills in another.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ArchiveFolder() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ArchiveFolderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArchiveFolder' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.ArchiveFolderColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike every other property in this class, this getter does not throw on a null cell. It
        ''' returns String.Empty, so a null cell and a stored empty string read the same.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DMSAppShortCut() As String
            Get
                ' Testing for null before converting avoids the InvalidCastException that CType
                ' would raise on DBNull, which the other getters catch.
                If Me.IsDMSAppShortCutNull Then
                    Return String.Empty
                Else
                    ' Reached only for a cell that is not null, so this conversion does not meet
                    ' DBNull.
                    Return CType(Me(Me.tabletabSettings.DMSAppShortCutColumn),String)
                End If
            End Get
            Set
                ' Setting String.Empty stores an empty string, not DBNull. Afterwards
                ' IsDMSAppShortCutNull reports False, even though the getter shows the same empty
                ' result as before.
                Me(Me.tabletabSettings.DMSAppShortCutColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull returns True only for DBNull, so an empty string or a zero stored in this
        ''' cell counts as not null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDatevBeraterNrNull() As Boolean
            ' Passing the DataColumn object rather than a name avoids a lookup by name.
            Return Me.IsNull(Me.tabletabSettings.DatevBeraterNrColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull through the indexer, so the same events and change tracking apply as for
        ''' any setter. If the column does not allow nulls, DataRow throws NoNullAllowedException
        ''' and the cell keeps its old value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDatevBeraterNrNull()
            Me(Me.tabletabSettings.DatevBeraterNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs with SetMandantenNrNull: after that call this returns True until another value is
        ''' written to the cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMandantenNrNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.MandantenNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMandantenNrNull()
            Me(Me.tabletabSettings.MandantenNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Each of the SQL Server null pairs that follow touches exactly one cell. For example,
        ''' clearing the server name leaves the login, password and database name as they were.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSQLServerNameNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.SQLServerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSQLServerNameNull()
            Me(Me.tabletabSettings.SQLServerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only when the login cell holds DBNull; an empty login string returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSQLServerLoginNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.SQLServerLoginColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSQLServerLoginNull()
            Me(Me.tabletabSettings.SQLServerLoginColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only for DBNull in the password cell, so an empty stored password is reported as
        ''' present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSQLServerPasswordNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.SQLServerPasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSQLServerPasswordNull()
            Me(Me.tabletabSettings.SQLServerPasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Lets a caller tell whether a database name was ever stored before building anything from
        ''' the four server cells.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSQLServerDataBaseNameNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.SQLServerDataBaseNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSQLServerDataBaseNameNull()
            Me(Me.tabletabSettings.SQLServerDataBaseNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True only when the cell holds DBNull, whatever the column's data type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsHoldDataNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.HoldDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetHoldDataNull()
            Me(Me.tabletabSettings.HoldDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only for DBNull, so a stored length of 0 returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImpersonalAccountsLengthNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ImpersonalAccountsLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImpersonalAccountsLengthNull()
            Me(Me.tabletabSettings.ImpersonalAccountsLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Call this before reading ExportPath: when it returns True, the getter would throw
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsExportPathNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ExportPathColumn)
        End Function
        
        ''' <summary>
        ''' After this call ExportPath throws on read until a new path is set, and IsExportPathNull
        ''' returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetExportPathNull()
            Me(Me.tabletabSettings.ExportPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pre-check for DatevProgFolder, which otherwise throws on a DBNull cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDatevProgFolderNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.DatevProgFolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDatevProgFolderNull()
            Me(Me.tabletabSettings.DatevProgFolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Lets callers choose their own fallback for a missing category, because the
        ''' DataCategoryCreditors getter provides none.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDataCategoryCreditorsNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.DataCategoryCreditorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDataCategoryCreditorsNull()
            Me(Me.tabletabSettings.DataCategoryCreditorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True means FormatVersionCreditors would throw on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFormatVersionCreditorsNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.FormatVersionCreditorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFormatVersionCreditorsNull()
            Me(Me.tabletabSettings.FormatVersionCreditorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checking both IsCreditorsFromNull and IsCreditorsToNull before reading the pair avoids a
        ''' throw from either getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreditorsFromNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.CreditorsFromColumn)
        End Function
        
        ''' <summary>
        ''' Clears only the From cell. CreditorsTo keeps its value, so the pair can end up with one
        ''' cell null and the other set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreditorsFromNull()
            Me(Me.tabletabSettings.CreditorsFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreditorsToNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.CreditorsToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreditorsToNull()
            Me(Me.tabletabSettings.CreditorsToColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pre-check for DataCategoryImpersonalAccounts, which otherwise throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDataCategoryImpersonalAccountsNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.DataCategoryImpersonalAccountsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDataCategoryImpersonalAccountsNull()
            Me(Me.tabletabSettings.DataCategoryImpersonalAccountsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFormatVersionImpersonalAccountsNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.FormatVersionImpersonalAccountsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFormatVersionImpersonalAccountsNull()
            Me(Me.tabletabSettings.FormatVersionImpersonalAccountsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Has the same half-null rule as the creditors pair: this tests only the From cell, not
        ''' ImpersonalAccountsTo.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImpersonalAccountsFromNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ImpersonalAccountsFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImpersonalAccountsFromNull()
            Me(Me.tabletabSettings.ImpersonalAccountsFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks the To cell independently of ImpersonalAccountsFrom.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImpersonalAccountsToNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ImpersonalAccountsToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetImpersonalAccountsToNull()
            Me(Me.tabletabSettings.ImpersonalAccountsToColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True means SortMode would throw on read; this class supplies no default sort mode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSortModeNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.SortModeColumn)
        End Function
        
        ''' <summary>
        ''' After this call SortMode throws on read until a new Integer is written.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSortModeNull()
            Me(Me.tabletabSettings.SortModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests ixnoviaWebServicesTimeoutColumn, the cell behind the ixnoviaWebServicesTimeout
        ''' property, even though the method name differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsdekodiWebServicesTimeoutNull() As Boolean
            ' A True result here means the ixnoviaWebServicesTimeout getter would throw.
            Return Me.IsNull(Me.tabletabSettings.ixnoviaWebServicesTimeoutColumn)
        End Function
        
        ''' <summary>
        ''' Clears the same cell that ixnoviaWebServicesTimeout writes, so after this call that
        ''' property throws on read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetdekodiWebServicesTimeoutNull()
            Me(Me.tabletabSettings.ixnoviaWebServicesTimeoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pre-check for ProxyServer, whose getter otherwise throws StrongTypingException on a
        ''' DBNull cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyServerNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ProxyServerColumn)
        End Function
        
    End Class
    
End Class

' Supplies the strongly typed row and row-change pieces of the DataBase data set: handler
' delegates, event argument classes that pair a typed row with the DataRowAction applied to it,
' and DataRow subclasses whose properties read and write columns through their owning typed table.
' Each row class casts its owning table to the typed table class once in its constructor, and
' every property and null helper afterwards reaches its column object through that cached field.
' Getters convert the stored object with CType. For some columns a failed conversion, which is
' what a DBNull cell causes, is rethrown as StrongTypingException, and only those columns come
' with IsXNull and SetXNull helpers so callers can test before reading. Setters go through the
' DataRow indexer, so the column's type checks, constraints and change events apply to every
' write.
Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Handler signature for typed row change notifications on the bookings table; the second
    ''' argument already carries a tabBookingsRow, so handlers read columns through typed properties
    ''' instead of casting a plain DataRow.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub tabBookingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabBookingsRowChangeEvent)
    
    ''' <summary>
    ''' Same handler shape for the creditors table; the event argument exposes a tabCreditorsRow
    ''' together with the action that touched it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub tabCreditorsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabCreditorsRowChangeEvent)
    
    ''' <summary>
    ''' Handler shape for the currencies table, receiving a tabCurrenciesRowChangeEvent that holds
    ''' the affected row and its DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub tabCurrenciesRowChangeEventHandler(ByVal sender As Object, ByVal e As tabCurrenciesRowChangeEvent)
    
    ''' <summary>
    ''' Handler shape for the database version table, receiving a tabDataBaseVersionRowChangeEvent
    ''' with the affected row and action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub tabDataBaseVersionRowChangeEventHandler(ByVal sender As Object, ByVal e As tabDataBaseVersionRowChangeEvent)
    
    ''' <summary>
    ''' Handler shape for the impersonal accounts table; its argument class,
    ''' tabImpersonalAccountsRowChangeEvent, is declared further down in this class.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub tabImpersonalAccountsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabImpersonalAccountsRowChangeEvent)
    
    ''' <summary>
    ''' Event arguments that pair a tabProtocolRow with the DataRowAction applied to it; both values
    ''' are set once in the constructor and exposed only through read-only properties, so every
    ''' handler of one raised event sees the same pair.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabProtocolRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds a reference to the affected row, not a copy, so a handler that reads it later sees
        ''' the row's values at that moment rather than those at the time the event was raised.
        ''' </summary>
        Private eventRow As tabProtocolRow
        
        ''' <summary>
        ''' Kind of change, for example Add, Change, Delete, Commit or Rollback; handlers branch on
        ''' it because which versions of the row can still be read differs from case to case.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores both arguments without any check; a Nothing row is accepted here and only fails
        ''' once a handler dereferences Row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabProtocolRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Returns the stored row as passed in; when the row has been deleted, reading a column
        ''' through the default version throws DeletedRowInaccessibleException, so test Action or
        ''' RowState before reading values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabProtocolRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the action given to the constructor; it cannot change afterwards because the
        ''' backing field is private and has no setter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabDataBaseVersionRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row carried by this argument object; as in the other argument classes here, it is fixed
        ''' at construction and never replaced.
        ''' </summary>
        Private eventRow As tabDataBaseVersionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Takes the row and the action together, so a handler never receives one without the
        ''' other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabDataBaseVersionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Typed access to the database version row, avoiding a cast from DataRow in each handler.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabDataBaseVersionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabBookingsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected bookings row; handlers attached through tabBookingsRowChangeEventHandler
        ''' receive it already typed.
        ''' </summary>
        Private eventRow As tabBookingsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the bookings row and the action in one step; neither value is validated, so
        ''' whatever the raiser passes is what handlers get.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabBookingsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabBookingsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Action for the bookings row; after a Delete the row's current values are no longer
        ''' readable, so handlers usually check this before touching Row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabCurrenciesRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected currencies row, held by reference like the rows in the sibling argument
        ''' classes.
        ''' </summary>
        Private eventRow As tabCurrenciesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the currencies row and the action; the argument object is immutable after this
        ''' constructor returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabCurrenciesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabCurrenciesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabSettingsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Settings row the event refers to; its DBNull checks are available through the null
        ''' helpers of tabSettingsRow further down.
        ''' </summary>
        Private eventRow As tabSettingsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the settings row and action without checks; a handler must be ready for Row being
        ''' Nothing if a raiser passes it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabSettingsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabSettingsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabUsedImpersonalAccountsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected row of the used impersonal accounts table, typed so handlers can read ID and
        ''' AccountNo directly.
        ''' </summary>
        Private eventRow As tabUsedImpersonalAccountsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Pairs the used impersonal accounts row with its action; nothing here copies or locks the
        ''' row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabUsedImpersonalAccountsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabUsedImpersonalAccountsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabCreditorsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected creditors row; handlers should read its nullable columns only after the
        ''' matching IsXNull test, since those getters throw on DBNull.
        ''' </summary>
        Private eventRow As tabCreditorsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the creditors row and action unchanged for later reading through Row and Action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabCreditorsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabCreditorsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class tabImpersonalAccountsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected impersonal accounts row, exposed typed so handlers reach its columns without a
        ''' cast.
        ''' </summary>
        Private eventRow As tabImpersonalAccountsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the impersonal accounts row and action; like every argument class here, it adds
        ''' nothing beyond these two values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As tabImpersonalAccountsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As tabImpersonalAccountsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Action for the impersonal accounts row; compare it with DataRowAction members rather
        ''' than reading the row to tell what happened.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed row for the used impersonal accounts table: ID reads its column with a direct cast,
    ''' while AccountNo wraps a failed cast in StrongTypingException and has a matching pair of null
    ''' helpers.
    ''' </summary>
    Public Class tabUsedImpersonalAccountsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table cast to its typed class once, so each property reaches its column object
        ''' through this field instead of a lookup by name on every access.
        ''' </summary>
        Private tabletabUsedImpersonalAccounts As tabUsedImpersonalAccountsDataTable
        
        ''' <summary>
        ''' Reachable only inside the assembly and only with a DataRowBuilder, which DataTable
        ''' supplies when it creates rows, so instances come from the table rather than from direct
        ''' construction by callers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor attaches the row to the table named by the builder; Me.Table is
            ' only valid after this call, so the cast below must follow it.
            MyBase.New(rb)
            ' Throws InvalidCastException if the builder belongs to a table that is not a
            ' tabUsedImpersonalAccountsDataTable, so a row of this class never exists with an
            ' untyped owner.
            Me.tabletabUsedImpersonalAccounts = CType(Me.Table,tabUsedImpersonalAccountsDataTable)
        End Sub
        
        ''' <summary>
        ''' ID has no Try around its cast and no null helper in this class, so a DBNull cell
        ''' surfaces as a plain InvalidCastException rather than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletabUsedImpersonalAccounts.IDColumn),Integer)
            End Get
            Set
                ' Writes through the DataRow indexer, which checks the value against the column's
                ' type and constraints and raises the column change events before storing; on an
                ' unchanged attached row this also moves RowState to Modified.
                Me(Me.tabletabUsedImpersonalAccounts.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AccountNo may hold DBNull; call IsAccountNoNull before reading, because the getter
        ''' throws on an empty cell instead of returning a default such as zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AccountNo() As Integer
            Get
                Try 
                    ' Example: a cell holding 1200 returns 1200; a cell holding DBNull fails this
                    ' cast with InvalidCastException, which the Catch below intercepts.
                    Return CType(Me(Me.tabletabUsedImpersonalAccounts.AccountNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rethrows as StrongTypingException with the original cast error as inner
                    ' exception, so the message names both the column and the table while the root
                    ' cause stays available.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNo' in table 'tabUsedImpersonalAccounts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' An Integer is boxed into the cell through the indexer; assigning here is the way
                ' to leave the DBNull state after SetAccountNoNull.
                Me(Me.tabletabUsedImpersonalAccounts.AccountNoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tests the stored value for DBNull without converting it, so unlike the getter it never
        ''' throws for an empty cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAccountNoNull() As Boolean
            Return Me.IsNull(Me.tabletabUsedImpersonalAccounts.AccountNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAccountNoNull()
            ' Convert.DBNull is the same object as DBNull.Value; the write goes through the
            ' indexer, so it is rejected if the column disallows nulls and raises the same change
            ' events as any other assignment.
            Me(Me.tabletabUsedImpersonalAccounts.AccountNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabCreditorsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owner of this creditors row, cached by the constructor for every column access
        ''' below.
        ''' </summary>
        Private tabletabCreditors As tabCreditorsDataTable
        
        ''' <summary>
        ''' Same construction rule as the other typed rows: the base constructor must run first so
        ''' Me.Table exists for the cast in the following statement.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabCreditors = CType(Me.Table,tabCreditorsDataTable)
        End Sub
        
        ''' <summary>
        ''' CreditorNr is read with a direct cast and has no null helper, so an empty cell throws
        ''' InvalidCastException, not StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CreditorNr() As Integer
            Get
                Return CType(Me(Me.tabletabCreditors.CreditorNrColumn),Integer)
            End Get
            Set
                Me(Me.tabletabCreditors.CreditorNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Name, PostalCode, City, Country and UStIDNr below all follow one pattern: a direct CType
        ''' to String, no Try and no IsXNull pair, so reading any of them on a DBNull cell throws
        ''' from the getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tabletabCreditors.NameColumn),String)
            End Get
            Set
                ' Assignment goes through the indexer, so a type mismatch or a violated constraint
                ' on the column surfaces here rather than at save time.
                Me(Me.tabletabCreditors.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PostalCode() As String
            Get
                Return CType(Me(Me.tabletabCreditors.PostalCodeColumn),String)
            End Get
            Set
                Me(Me.tabletabCreditors.PostalCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property City() As String
            Get
                Return CType(Me(Me.tabletabCreditors.CityColumn),String)
            End Get
            Set
                Me(Me.tabletabCreditors.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tabletabCreditors.CountryColumn),String)
            End Get
            Set
                Me(Me.tabletabCreditors.CountryColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' UStIDNr is used as the property name stands; like the address columns, its getter offers
        ''' no null test.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UStIDNr() As String
            Get
                Return CType(Me(Me.tabletabCreditors.UStIDNrColumn),String)
            End Get
            Set
                Me(Me.tabletabCreditors.UStIDNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shortname, PaymentCondition and ID are the nullable columns in this row: each wraps its
        ''' cast in Try and has IsXNull and SetXNull helpers further down.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Shortname() As String
            Get
                Try 
                    ' A DBNull cell fails this cast; the Catch turns that failure into
                    ' StrongTypingException naming Shortname and tabCreditors.
                    Return CType(Me(Me.tabletabCreditors.ShortnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Shortname' in table 'tabCreditors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabCreditors.ShortnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PaymentCondition() As String
            Get
                Try 
                    ' Example: a stored text value is returned as is; DBNull fails the conversion
                    ' and the Catch below rethrows it as StrongTypingException.
                    Return CType(Me(Me.tabletabCreditors.PaymentConditionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentCondition' in table 'tabCreditors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabCreditors.PaymentConditionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID is nullable in this table, unlike CreditorNr; read it only after IsIDNull returns
        ''' False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Try 
                    ' Example: a stored 42 returns 42; a DBNull cell, such as in a row whose ID
                    ' was cleared with SetIDNull, ends in the StrongTypingException below.
                    Return CType(Me(Me.tabletabCreditors.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tabCreditors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabCreditors.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for the Shortname getter: test here first, because reading Shortname on an empty
        ''' cell throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsShortnameNull() As Boolean
            Return Me.IsNull(Me.tabletabCreditors.ShortnameColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, after which IsShortnameNull returns True and the Shortname getter throws
        ''' until a new value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetShortnameNull()
            Me(Me.tabletabCreditors.ShortnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for PaymentCondition; checks the current value only, so a pending edit that
        ''' cleared the cell already counts as null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPaymentConditionNull() As Boolean
            Return Me.IsNull(Me.tabletabCreditors.PaymentConditionColumn)
        End Function
        
        ''' <summary>
        ''' Clears PaymentCondition to DBNull through the indexer, marking an unchanged attached row
        ''' as Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPaymentConditionNull()
            Me(Me.tabletabCreditors.PaymentConditionColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for ID; returns True both for a freshly created row that never got an ID and for
        ''' one cleared with SetIDNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletabCreditors.IDColumn)
        End Function
        
        ''' <summary>
        ''' Puts DBNull into ID; any uniqueness or non-null rule on that column is enforced by the
        ''' indexer at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tabletabCreditors.IDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabImpersonalAccountsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owner of this impersonal accounts row, set once in the constructor and used by
        ''' every accessor below.
        ''' </summary>
        Private tabletabImpersonalAccounts As tabImpersonalAccountsDataTable
        
        ''' <summary>
        ''' Built only by the owning table through a DataRowBuilder; the cast after the base call
        ''' fails if that table has a different class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabImpersonalAccounts = CType(Me.Table,tabImpersonalAccountsDataTable)
        End Sub
        
        ''' <summary>
        ''' KontoNr and Beschreibung use direct casts with no null helpers; only the Boolean flag
        ''' and ID below carry Try blocks and IsXNull pairs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property KontoNr() As Integer
            Get
                Return CType(Me(Me.tabletabImpersonalAccounts.KontoNrColumn),Integer)
            End Get
            Set
                Me(Me.tabletabImpersonalAccounts.KontoNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Beschreibung() As String
            Get
                Return CType(Me(Me.tabletabImpersonalAccounts.BeschreibungColumn),String)
            End Get
            Set
                Me(Me.tabletabImpersonalAccounts.BeschreibungColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean flag column; a DBNull cell is neither True nor False here, the getter throws
        ''' instead, so test with the matching IsXNull helper first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TransferToDatev() As Boolean
            Get
                Try 
                    ' Example: a stored True returns True; a DBNull cell fails the cast and is
                    ' rethrown below as StrongTypingException.
                    Return CType(Me(Me.tabletabImpersonalAccounts.TransferToDatevColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransferToDatev' in table 'tabImpersonalAccounts' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabImpersonalAccounts.TransferToDatevColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID is nullable in this table; read it only after IsIDNull returns False, or the getter
        ''' throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Try 
                    ' Example: a stored 7 returns 7; DBNull is turned into StrongTypingException
                    ' by the Catch that follows.
                    Return CType(Me(Me.tabletabImpersonalAccounts.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tabImpersonalAccounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabImpersonalAccounts.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lets callers tell an unset flag from False, a distinction the Boolean getter cannot
        ''' express.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTransferToDatevNull() As Boolean
            Return Me.IsNull(Me.tabletabImpersonalAccounts.TransferToDatevColumn)
        End Function
        
        ''' <summary>
        ''' Resets the flag to DBNull, so the getter throws until True or False is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTransferToDatevNull()
            Me(Me.tabletabImpersonalAccounts.TransferToDatevColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the ID getter; reading IsNull never converts the value and so never throws on
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletabImpersonalAccounts.IDColumn)
        End Function
        
        ''' <summary>
        ''' Clears ID to DBNull through the indexer, raising column change events and marking an
        ''' unchanged attached row as Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tabletabImpersonalAccounts.IDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    Partial Public Class tabSettingsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Stores DBNull in the proxy server column through the typed table field every settings
        ''' accessor uses; afterwards IsNull for that column returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyServerNull()
            Me(Me.tabletabSettings.ProxyServerColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the port cell for DBNull without converting it, so run it before turning the port
        ''' into a number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyPortNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ProxyPortColumn)
        End Function
        
        ''' <summary>
        ''' Clears the port to DBNull; like the other setters here, it is rejected if the column
        ''' does not allow nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyPortNull()
            Me(Me.tabletabSettings.ProxyPortColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the proxy user name is unset; checks the current value of the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyUserNameNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ProxyUserNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears the proxy user name; the change is recorded in RowState like any other edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyUserNameNull()
            Me(Me.tabletabSettings.ProxyUserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the proxy password cell holds DBNull, without reading the value itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyPasswordNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ProxyPasswordColumn)
        End Function
        
        ''' <summary>
        ''' Clears the stored proxy password to DBNull through the indexer, raising the usual column
        ''' change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyPasswordNull()
            Me(Me.tabletabSettings.ProxyPasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the logging flag is unset, which a Boolean read could not show.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLogDatevCallsNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.LogDatevCallsColumn)
        End Function
        
        ''' <summary>
        ''' Resets the logging flag to DBNull, leaving it neither on nor off in the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLogDatevCallsNull()
            Me(Me.tabletabSettings.LogDatevCallsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the timeout cell is empty; test it before treating the value as a
        ''' number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDatevKrStapVTimeoutNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.DatevKrStapVTimeoutColumn)
        End Function
        
        ''' <summary>
        ''' Clears the timeout to DBNull; a reader of this row then needs its own fallback, since no
        ''' value remains in the cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDatevKrStapVTimeoutNull()
            Me(Me.tabletabSettings.DatevKrStapVTimeoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the archive folder is unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsArchiveFolderNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.ArchiveFolderColumn)
        End Function
        
        ''' <summary>
        ''' Clears the archive folder to DBNull through the indexer, marking an unchanged attached
        ''' row as Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetArchiveFolderNull()
            Me(Me.tabletabSettings.ArchiveFolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the shortcut cell holds DBNull, checking the row's current version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDMSAppShortCutNull() As Boolean
            Return Me.IsNull(Me.tabletabSettings.DMSAppShortCutColumn)
        End Function
        
        ''' <summary>
        ''' Clears the shortcut to DBNull; as with every SetXNull helper in this class, the table
        ''' field cached for this row chooses the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDMSAppShortCutNull()
            Me(Me.tabletabSettings.DMSAppShortCutColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class

' Typed row classes for the bookings, currencies and settings tables of the DataBase DataSet. Each
' property reads or writes one column cell through the base DataRow indexer, using the column
' objects of the row's typed table, which the row holds in a field. For value types, and for all
' strings except BelegLink, the getters turn a DBNull cell into a StrongTypingException. Callers
' must therefore test the matching IsXxxNull method before reading, and use SetXxxNull to empty a
' cell. BelegLink instead maps DBNull to String.Empty. Option Strict Off lets callers pass other
' numeric or convertible types to the setters, with VB conversion rules applied at the call site.
Option Strict Off
Option Explicit On

Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabBookingsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Date of the booking. There is no fallback for an empty cell: the getter throws, so call
        ''' IsLeistungsdatumNull first when the column may hold DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Leistungsdatum() As Date
            Get
                Try 
                    ' CType on an Object value uses VB runtime conversion, and a DBNull value
                    ' cannot convert to Date. The resulting InvalidCastException is what the Catch
                    ' below relies on to detect an empty cell.
                    Return CType(Me(Me.tabletabBookings.LeistungsdatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' The InvalidCastException is kept as InnerException. The new message names
                    ' the column and table, so a failed read can be traced to its cell without
                    ' stepping into the DataRow indexer.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Leistungsdatum' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the DataRow indexer checks the value against the column's
                ' DataType and raises the table's ColumnChanging and ColumnChanged events. It also
                ' turns an Unchanged row into a Modified one.
                Me(Me.tabletabBookings.LeistungsdatumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flag stored per booking. A DBNull cell is not read as False; the getter throws instead.
        ''' IsBookingTransferredToDatevNull is therefore the only way to tell an unset flag from a
        ''' False one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BookingTransferredToDatev() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabBookings.BookingTransferredToDatevColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BookingTransferredToDatev' in table 'tabBookings' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                ' Assigning True or False replaces any DBNull in the cell. A Boolean parameter
                ' cannot carry DBNull, so returning to the unset state needs
                ' SetBookingTransferredToDatevNull.
                Me(Me.tabletabBookings.BookingTransferredToDatevColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Amount held as Decimal. A cell holding 108.65 returns 108.65D, but an empty cell throws
        ''' instead of giving 0. A sum over booking rows must skip rows where
        ''' IsExchangedEURAmountNull is True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ExchangedEURAmount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabBookings.ExchangedEURAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExchangedEURAmount' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.ExchangedEURAmountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike BelegLink, this string getter throws on DBNull instead of returning String.Empty.
        ''' An unset code and a stored empty string therefore stay distinguishable to the caller.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ForeignCurrencyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabBookings.ForeignCurrencyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ForeignCurrencyCode' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                ' The string is stored as given. If the column has a MaxLength, the indexer
                ' rejects longer text with an ArgumentException before the cell changes.
                Me(Me.tabletabBookings.ForeignCurrencyCodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored independently of ExchangedEURAmount. Setting the rate does not recompute the
        ''' amount, and the reverse is also true, so code that changes one must update the other
        ''' itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CurrencyExchangeRate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabBookings.CurrencyExchangeRateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrencyExchangeRate' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                ' With Option Strict Off, a Double argument is narrowed to Decimal before this
                ' setter runs. For example, 1.0865 arrives as 1.0865D; a value beyond Decimal's
                ' range fails at that conversion, not in the indexer.
                Me(Me.tabletabBookings.CurrencyExchangeRateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns String.Empty for a DBNull cell instead of throwing, so this getter can be read
        ''' on any row. An empty result may mean either an unset cell or a stored empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BelegLink() As String
            Get
                ' The null test runs before the cast because CType of DBNull to String would raise
                ' InvalidCastException. This is the only getter in the file that avoids that path.
                If Me.IsBelegLinkNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabBookings.BelegLinkColumn),String)
                End If
            End Get
            Set
                ' Assigning String.Empty stores an empty string, not DBNull. Reading it back gives
                ' the same String.Empty as an unset cell, so use SetBelegLinkNull when the cell
                ' must be truly empty.
                Me(Me.tabletabBookings.BelegLinkColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull reads the row's default version of the cell. During BeginEdit that is the
        ''' proposed value, so the answer reflects edits not yet ended or accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.IDColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. If the column's AllowDBNull is False, the indexer throws
        ''' NoNullAllowedException instead of storing it; this holds for every SetXxxNull method in
        ''' the file.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tabletabBookings.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsExportIDNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.ExportIDColumn)
        End Function
        
        ''' <summary>
        ''' Clearing a cell counts as a change like any other write. ColumnChanging and
        ''' ColumnChanged fire, and an Unchanged row becomes Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetExportIDNull()
            Me(Me.tabletabBookings.ExportIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKreditorNRNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.KreditorNRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKreditorNRNull()
            Me(Me.tabletabBookings.KreditorNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True only for DBNull. A stored zero counts as a value, so this test does not
        ''' replace a check for a zero amount.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUmsatzNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.UmsatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUmsatzNull()
            Me(Me.tabletabBookings.UmsatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the bookings row's own WKZ cell. The currencies table has a WKZ column with its
        ''' own IsWKZNull, and nothing in this class links the two values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWKZNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.WKZColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWKZNull()
            Me(Me.tabletabBookings.WKZColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAufwandskontoNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.AufwandskontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAufwandskontoNull()
            Me(Me.tabletabBookings.AufwandskontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBUSchluesselNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.BUSchluesselColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBUSchluesselNull()
            Me(Me.tabletabBookings.BUSchluesselColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Date cells have no neutral fallback. Test this before any typed read of the Belegdatum
        ''' cell, since a DBNull read through a typed getter of this pattern throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBelegdatumNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.BelegdatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBelegdatumNull()
            Me(Me.tabletabBookings.BelegdatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBelegfeld1Null() As Boolean
            Return Me.IsNull(Me.tabletabBookings.Belegfeld1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBelegfeld1Null()
            Me(Me.tabletabBookings.Belegfeld1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBuchungstextNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.BuchungstextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBuchungstextNull()
            Me(Me.tabletabBookings.BuchungstextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUStIDNrNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.UStIDNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUStIDNrNull()
            Me(Me.tabletabBookings.UStIDNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSteuersatzNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.SteuersatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSteuersatzNull()
            Me(Me.tabletabBookings.SteuersatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsbKennzeichenNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.bKennzeichenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetbKennzeichenNull()
            Me(Me.tabletabBookings.bKennzeichenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKostenstelleNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.KostenstelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKostenstelleNull()
            Me(Me.tabletabBookings.KostenstelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs with the Leistungsdatum property above. Call it first, because that getter throws
        ''' StrongTypingException on an empty cell instead of returning a default Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLeistungsdatumNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.LeistungsdatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLeistungsdatumNull()
            Me(Me.tabletabBookings.LeistungsdatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only for DBNull. A stored False returns False here, so an unset flag and a False
        ''' flag are separate states of the same cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBookingTransferredToDatevNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.BookingTransferredToDatevColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBookingTransferredToDatevNull()
            Me(Me.tabletabBookings.BookingTransferredToDatevColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The nullness tests are independent. A row with ExchangedEURAmount empty and
        ''' CurrencyExchangeRate 1.2 returns True here and False from IsCurrencyExchangeRateNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsExchangedEURAmountNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.ExchangedEURAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetExchangedEURAmountNull()
            Me(Me.tabletabBookings.ExchangedEURAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsForeignCurrencyCodeNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.ForeignCurrencyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetForeignCurrencyCodeNull()
            Me(Me.tabletabBookings.ForeignCurrencyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCurrencyExchangeRateNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.CurrencyExchangeRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCurrencyExchangeRateNull()
            Me(Me.tabletabBookings.CurrencyExchangeRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The only way to tell an unset BelegLink from a stored empty string, since the BelegLink
        ''' getter maps both to String.Empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBelegLinkNull() As Boolean
            Return Me.IsNull(Me.tabletabBookings.BelegLinkColumn)
        End Function
        
        ''' <summary>
        ''' Puts the cell back to DBNull. Afterwards BelegLink still reads as String.Empty, but
        ''' IsBelegLinkNull reports True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBelegLinkNull()
            Me(Me.tabletabBookings.BelegLinkColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabCurrenciesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once in the constructor and never reassigned. Every accessor
        ''' reaches its column objects through it instead of recasting Me.Table.
        ''' </summary>
        Private tabletabCurrencies As tabCurrenciesDataTable
        
        ''' <summary>
        ''' Friend, and it takes a DataRowBuilder, which application code cannot construct. Rows are
        ''' obtained from the table's NewRow, which passes a builder here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is the untyped DataTable set by the base constructor. The CType throws
            ' InvalidCastException if the builder belongs to a table of another type.
            Me.tabletabCurrencies = CType(Me.Table,tabCurrenciesDataTable)
        End Sub
        
        ''' <summary>
        ''' A fresh row from NewRow holds the column's DefaultValue, which is DBNull unless one is
        ''' set. Reading WKZ before assigning it then throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property WKZ() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabCurrencies.WKZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WKZ' in table 'tabCurrencies' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabCurrencies.WKZColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same null policy as WKZ: a DBNull cell throws instead of giving String.Empty. Test
        ''' IsWaehrungsbezeichnungNull when the description may be absent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Waehrungsbezeichnung() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabCurrencies.WaehrungsbezeichnungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Waehrungsbezeichnung' in table 'tabCurrencies' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabCurrencies.WaehrungsbezeichnungColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as Integer through VB runtime conversion. A DBNull cell raises
        ''' InvalidCastException, which the Catch reports as StrongTypingException; other exceptions
        ''' from the conversion pass through unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabCurrencies.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tabCurrencies' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabCurrencies.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checks only this row's WKZ cell in the currencies table. Duplicate codes across rows are
        ''' not detected here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWKZNull() As Boolean
            Return Me.IsNull(Me.tabletabCurrencies.WKZColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWKZNull()
            Me(Me.tabletabCurrencies.WKZColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWaehrungsbezeichnungNull() As Boolean
            Return Me.IsNull(Me.tabletabCurrencies.WaehrungsbezeichnungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWaehrungsbezeichnungNull()
            Me(Me.tabletabCurrencies.WaehrungsbezeichnungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletabCurrencies.IDColumn)
        End Function
        
        ''' <summary>
        ''' Subject to the same AllowDBNull rule as the other SetXxxNull methods. The ID property
        ''' getter throws on this row until a new ID is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tabletabCurrencies.IDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tabSettingsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning settings table, cast once in the constructor. All accessors below use it to
        ''' look up their column objects.
        ''' </summary>
        Private tabletabSettings As tabSettingsDataTable
        
        ''' <summary>
        ''' Same construction path as the currencies row: the table's NewRow supplies the builder,
        ''' and the cast below fixes the typed table for the row's lifetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabSettings = CType(Me.Table,tabSettingsDataTable)
        End Sub
        
        ''' <summary>
        ''' Integer settings throw on DBNull instead of yielding 0. A settings row that was never
        ''' filled in fails at the first read of such a property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DatevBeraterNr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.DatevBeraterNrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatevBeraterNr' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.DatevBeraterNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range or relation to DatevBeraterNr is enforced here. Any Integer, including zero or
        ''' a negative number, is stored and returned unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MandantenNr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.MandantenNrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MandantenNr' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.MandantenNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The SQLServer string cells are independent of each other. Nothing in this class joins
        ''' them into a connection string or checks them for blank values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQLServerName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.SQLServerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQLServerName' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.SQLServerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQLServerLogin() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.SQLServerLoginColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQLServerLogin' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.SQLServerLoginColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held in the row as an ordinary string. It is therefore part of whatever writes out the
        ''' DataSet's contents, for example WriteXml.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQLServerPassword() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.SQLServerPasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQLServerPassword' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.SQLServerPasswordColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other SQLServer fields, an empty cell throws StrongTypingException on read
        ''' instead of returning String.Empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQLServerDataBaseName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.SQLServerDataBaseNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQLServerDataBaseName' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.SQLServerDataBaseNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull cell is not read as False but throws. A settings row needs an explicit True or
        ''' False here before this getter can be used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HoldData() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.HoldDataColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoldData' in table 'tabSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettings.HoldDataColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as Integer with no range check. Zero or a negative value is returned as is, so
        ''' code that uses it as a length must guard against such values itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ImpersonalAccountsLength() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabSettings.ImpersonalAccountsLengthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImpersonalAccountsLength' in table 'tabSettings' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                ' Under Option Strict Off, a Long or Double argument is narrowed to Integer before
                ' this setter runs. Doubles are rounded, so 7.5 becomes 8, and a value beyond
                ' Integer's range throws OverflowException.
                Me(Me.tabletabSettings.ImpersonalAccountsLengthColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

' Defines part of the DataBase DataSet: the typed event forwarding, row removal and XML schema
' hook of tabDataBaseVersionDataTable, and the column layout, constructors and row factories of
' tabBookingsDataTable. tabBookings keeps its DataColumn objects in private fields that InitClass
' fills when it builds columns on a fresh table, and InitVars fills by name when columns already
' exist after cloning or deserialization. The column properties, indexer and row factories all
' depend on those fields and on NewRowFromBuilder producing typed rows. Rows enter tabBookings
' through NewtabBookingsRow plus AddtabBookingsRow, or through the positional AddtabBookingsRow
' overload, whose value order must follow the column order InitClass sets. The schema hook adds
' the DataSet schema to a schema set only when no matching one is already there.
Option Strict Off
Option Explicit On

Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabDataBaseVersionDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabDataBaseVersionRow)
        
        ''' <summary>
        ''' Runs the base DataTable handling first, then re-raises the change as
        ''' tabDataBaseVersionRowChanging with the row cast to tabDataBaseVersionRow, so listeners
        ''' get the typed row and the DataRowAction without casting. This is the before-change
        ''' notification, so a handler that throws here stops the change from being committed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Tests the event's backing delegate field so the event-args object is only built when
            ' at least one handler is attached; with no subscribers nothing is allocated.
            If (Not (Me.tabDataBaseVersionRowChangingEvent) Is Nothing) Then
                ' The CType throws InvalidCastException if e.Row is not a tabDataBaseVersionRow.
                RaiseEvent tabDataBaseVersionRowChanging(Me, New tabDataBaseVersionRowChangeEvent(CType(e.Row,tabDataBaseVersionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards the base deleted notification as the typed tabDataBaseVersionRowDeleted event
        ''' after the base work. By now the row is in the Deleted state, so a handler reading its
        ''' fields must ask for DataRowVersion.Original because the current version is no longer
        ''' accessible.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabDataBaseVersionRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabDataBaseVersionRowDeleted(Me, New tabDataBaseVersionRowChangeEvent(CType(e.Row,tabDataBaseVersionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed counterpart of the deleting notification, raised before the row is marked deleted,
        ''' so handlers still see its current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabDataBaseVersionRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabDataBaseVersionRowDeleting(Me, New tabDataBaseVersionRowChangeEvent(CType(e.Row,tabDataBaseVersionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove behaves like Delete followed by AcceptChanges: the row leaves the table
        ''' completely and no pending delete remains for a later update through an adapter, whereas
        ''' row.Delete would only mark it. The deleting and deleted overrides above still run during
        ''' the removal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabDataBaseVersionRow(ByVal row As tabDataBaseVersionRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Shared schema hook that describes the table as a complex type whose content is an open
        ''' sequence: any number of elements from the XML Schema namespace, then one DiffGram
        ''' element, plus fixed namespace and tableTypeName attributes. As a side effect it makes
        ''' sure xs holds the whole DataSet schema, adding it only when no matching one is present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway DataBase instance, used only to read its Namespace and its serializable
            ' schema.
            Dim ds As DataBase = New DataBase()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue allows zero or more schema elements,
            ' Decimal.MaxValue standing for unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' Exactly one element in the DiffGram namespace is required, since MaxOccurs keeps its
            ' default of 1; Lax processing validates it only where a matching declaration is
            ' known.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' FixedValue pins the attribute, so XML read against this type must name the same
            ' DataSet namespace and typed table.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tabDataBaseVersionDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Serialized schema of the whole DataSet, which is what gets compared against and
            ' possibly added to xs.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs already holds schemas under the same target namespace, each is serialized
            ' and compared with the DataSet schema so an equal one is not added a second time.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is truncated before each candidate so bytes of a previous, longer
                        ' candidate cannot linger in the buffer.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Lengths are compared first: a 1200-byte DataSet schema against a
                        ' 1180-byte candidate is dismissed without reading a byte, and only equal
                        ' lengths go on to the byte scan.
                        If (s1.Length = s2.Length) Then
                            ' Both streams are rewound because Write left them positioned at their
                            ' ends.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each test of the condition reads one byte from each stream,
                            ' advancing both in step; the loop stops at the first unequal pair or
                            ' once s1's position reaches its length.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching s1's end counts as a match, so the type is returned without
                            ' adding dsSchema; the Finally block still closes both streams on this
                            ' early return.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Runs whether the method returns from inside the loop or after the scan, so
                    ' both memory streams are closed on every path out of the Try.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs has no schema under this target namespace or none of them matched;
            ' the DataSet schema is added so xs contains it alongside the returned type.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tabBookingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabBookingsRow)
        
        ''' <summary>
        ''' Cached references to the table's twenty columns, one field each; InitClass sets them
        ''' while creating the columns, InitVars sets them from existing columns by name, and the
        ''' column properties below just return them.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnExportID As Global.System.Data.DataColumn
        
        Private columnKreditorNR As Global.System.Data.DataColumn
        
        Private columnUmsatz As Global.System.Data.DataColumn
        
        Private columnWKZ As Global.System.Data.DataColumn
        
        Private columnAufwandskonto As Global.System.Data.DataColumn
        
        Private columnBUSchluessel As Global.System.Data.DataColumn
        
        Private columnBelegdatum As Global.System.Data.DataColumn
        
        Private columnBelegfeld1 As Global.System.Data.DataColumn
        
        Private columnBuchungstext As Global.System.Data.DataColumn
        
        Private columnUStIDNr As Global.System.Data.DataColumn
        
        Private columnSteuersatz As Global.System.Data.DataColumn
        
        Private columnbKennzeichen As Global.System.Data.DataColumn
        
        Private columnKostenstelle As Global.System.Data.DataColumn
        
        Private columnLeistungsdatum As Global.System.Data.DataColumn
        
        Private columnBookingTransferredToDatev As Global.System.Data.DataColumn
        
        Private columnExchangedEURAmount As Global.System.Data.DataColumn
        
        Private columnForeignCurrencyCode As Global.System.Data.DataColumn
        
        Private columnCurrencyExchangeRate As Global.System.Data.DataColumn
        
        Private columnBelegLink As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Default constructor: names the table, then brackets InitClass with BeginInit and
        ''' EndInit, the table's initialization pair, so the column setup is completed as one unit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Set before InitClass so the columns are created on a table already called
            ' tabBookings.
            Me.TableName = "tabBookings"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from an existing DataTable, not its columns or rows,
        ''' and does not itself create columns or set the column fields. CaseSensitive, Locale and
        ''' Namespace are copied only when the source table differs from its DataSet, otherwise they
        ''' are left to follow the DataSet this table joins. table.DataSet must not be Nothing,
        ''' since every comparison reads it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, so two CultureInfo objects for the
            ' same culture count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, unlike the three settings
            ' above.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base restores columns and rows from info, then InitVars
        ''' binds the cached fields to the restored columns by name; without it every column
        ''' property would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns its cached DataColumn, letting callers index rows or bind
        ''' by column object rather than by a name string; it returns Nothing on an instance where
        ''' neither InitClass nor InitVars has set the field.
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
        Public ReadOnly Property ExportIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExportID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property KreditorNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKreditorNR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UmsatzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUmsatz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WKZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWKZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AufwandskontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAufwandskonto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BUSchluesselColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUSchluessel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BelegdatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelegdatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Belegfeld1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelegfeld1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BuchungstextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuchungstext
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UStIDNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUStIDNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SteuersatzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSteuersatz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property bKennzeichenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbKennzeichen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property KostenstelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKostenstelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LeistungsdatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsdatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BookingTransferredToDatevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBookingTransferredToDatev
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ExchangedEURAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExchangedEURAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ForeignCurrencyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnForeignCurrencyCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CurrencyExchangeRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrencyExchangeRate
            End Get
        End Property
        
        ''' <summary>
        ''' BelegLink is the last of the twenty columns, so the positional AddtabBookingsRow
        ''' overload places its BelegLink argument at index 19.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BelegLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelegLink
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides Count from designer property grids; the value is Rows.Count,
        ''' which still includes rows in the Deleted state until their changes are accepted.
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
        ''' Default indexer, so table(i) returns the i-th row already cast to tabBookingsRow; an
        ''' index outside 0 to Count - 1 throws from the Rows collection, and a deleted but not yet
        ''' accepted row is still returned at its position.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabBookingsRow
            Get
                Return CType(Me.Rows(index),tabBookingsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabBookingsRowChanging As tabBookingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabBookingsRowChanged As tabBookingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabBookingsRowDeleting As tabBookingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabBookingsRowDeleted As tabBookingsRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built beforehand, typically with NewtabBookingsRow; Rows.Add rejects a row
        ''' that already belongs to this table or was created by another table, and column and
        ''' constraint checks run at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabBookingsRow(ByVal row As tabBookingsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call: NewRow supplies a typed row, ItemArray assigns the
        ''' values by position and Rows.Add attaches it, returning the added row. Every numeric,
        ''' date and Boolean parameter is a value type, so this overload cannot leave those columns
        ''' DBNull; a caller needing nulls there has to build the row with NewtabBookingsRow and use
        ''' the single-row overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabBookingsRow( _
                    ByVal ID As Integer,  _
                    ByVal ExportID As String,  _
                    ByVal KreditorNR As Integer,  _
                    ByVal Umsatz As Decimal,  _
                    ByVal WKZ As String,  _
                    ByVal Aufwandskonto As Integer,  _
                    ByVal BUSchluessel As String,  _
                    ByVal Belegdatum As Date,  _
                    ByVal Belegfeld1 As String,  _
                    ByVal Buchungstext As String,  _
                    ByVal UStIDNr As String,  _
                    ByVal Steuersatz As Decimal,  _
                    ByVal bKennzeichen As Integer,  _
                    ByVal Kostenstelle As String,  _
                    ByVal Leistungsdatum As Date,  _
                    ByVal BookingTransferredToDatev As Boolean,  _
                    ByVal ExchangedEURAmount As Decimal,  _
                    ByVal ForeignCurrencyCode As String,  _
                    ByVal CurrencyExchangeRate As Decimal,  _
                    ByVal BelegLink As String) As tabBookingsRow
            Dim rowtabBookingsRow As tabBookingsRow = CType(Me.NewRow,tabBookingsRow)
            ' The array order must match the column order created in InitClass, ID first and
            ' BelegLink twentieth; for example Umsatz sits at index 3 and reaches the Umsatz
            ' column only because InitClass adds that column fourth. Reordering either list would
            ' put values into the wrong columns or fail the type conversion.
            Dim columnValuesArray() As Object = New Object() {ID, ExportID, KreditorNR, Umsatz, WKZ, Aufwandskonto, BUSchluessel, Belegdatum, Belegfeld1, Buchungstext, UStIDNr, Steuersatz, bKennzeichen, Kostenstelle, Leistungsdatum, BookingTransferredToDatev, ExchangedEURAmount, ForeignCurrencyCode, CurrencyExchangeRate, BelegLink}
            ' If a value cannot be converted to its column's type, ItemArray throws while the row
            ' is still detached, so the table is left unchanged.
            rowtabBookingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabBookingsRow)
            Return rowtabBookingsRow
        End Function
        
        ''' <summary>
        ''' The base Clone obtains its new instance through CreateInstance, which is why the cast to
        ''' tabBookingsDataTable succeeds; InitVars then rebinds the clone's fields by name to the
        ''' columns the clone actually holds, so its column properties match its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tabBookingsDataTable = CType(MyBase.Clone,tabBookingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Factory the base class calls whenever it needs a fresh table of this type, as in Clone,
        ''' so copies keep the typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabBookingsDataTable()
        End Function
        
        ''' <summary>
        ''' Looks each column up by name in the existing Columns collection; a name missing there
        ''' leaves its field Nothing, so these strings must stay identical to those used in
        ''' InitClass. Used after Clone and deserialization, where the columns exist but the fields
        ''' are not yet set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnExportID = MyBase.Columns("ExportID")
            Me.columnKreditorNR = MyBase.Columns("KreditorNR")
            Me.columnUmsatz = MyBase.Columns("Umsatz")
            Me.columnWKZ = MyBase.Columns("WKZ")
            Me.columnAufwandskonto = MyBase.Columns("Aufwandskonto")
            Me.columnBUSchluessel = MyBase.Columns("BUSchluessel")
            Me.columnBelegdatum = MyBase.Columns("Belegdatum")
            Me.columnBelegfeld1 = MyBase.Columns("Belegfeld1")
            Me.columnBuchungstext = MyBase.Columns("Buchungstext")
            Me.columnUStIDNr = MyBase.Columns("UStIDNr")
            Me.columnSteuersatz = MyBase.Columns("Steuersatz")
            Me.columnbKennzeichen = MyBase.Columns("bKennzeichen")
            Me.columnKostenstelle = MyBase.Columns("Kostenstelle")
            Me.columnLeistungsdatum = MyBase.Columns("Leistungsdatum")
            Me.columnBookingTransferredToDatev = MyBase.Columns("BookingTransferredToDatev")
            Me.columnExchangedEURAmount = MyBase.Columns("ExchangedEURAmount")
            Me.columnForeignCurrencyCode = MyBase.Columns("ForeignCurrencyCode")
            Me.columnCurrencyExchangeRate = MyBase.Columns("CurrencyExchangeRate")
            Me.columnBelegLink = MyBase.Columns("BelegLink")
        End Sub
        
        ''' <summary>
        ''' Creates the twenty columns with their types and adds them in this order, which sets
        ''' ordinals 0 to 19 and therefore the order AddtabBookingsRow expects in its value array.
        ''' Every column maps to an XML element, has no expression and otherwise keeps DataColumn
        ''' defaults, so none is made a key, unique or non-null here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnExportID = New Global.System.Data.DataColumn("ExportID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExportID)
            Me.columnKreditorNR = New Global.System.Data.DataColumn("KreditorNR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKreditorNR)
            Me.columnUmsatz = New Global.System.Data.DataColumn("Umsatz", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUmsatz)
            Me.columnWKZ = New Global.System.Data.DataColumn("WKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWKZ)
            Me.columnAufwandskonto = New Global.System.Data.DataColumn("Aufwandskonto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAufwandskonto)
            Me.columnBUSchluessel = New Global.System.Data.DataColumn("BUSchluessel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUSchluessel)
            Me.columnBelegdatum = New Global.System.Data.DataColumn("Belegdatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelegdatum)
            Me.columnBelegfeld1 = New Global.System.Data.DataColumn("Belegfeld1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelegfeld1)
            Me.columnBuchungstext = New Global.System.Data.DataColumn("Buchungstext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuchungstext)
            Me.columnUStIDNr = New Global.System.Data.DataColumn("UStIDNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUStIDNr)
            Me.columnSteuersatz = New Global.System.Data.DataColumn("Steuersatz", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSteuersatz)
            Me.columnbKennzeichen = New Global.System.Data.DataColumn("bKennzeichen", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbKennzeichen)
            Me.columnKostenstelle = New Global.System.Data.DataColumn("Kostenstelle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKostenstelle)
            Me.columnLeistungsdatum = New Global.System.Data.DataColumn("Leistungsdatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsdatum)
            ' BookingTransferredToDatev is the only Boolean column, while Umsatz, Steuersatz,
            ' ExchangedEURAmount and CurrencyExchangeRate are Decimal, so amounts and rates are
            ' held without binary floating-point rounding.
            Me.columnBookingTransferredToDatev = New Global.System.Data.DataColumn("BookingTransferredToDatev", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBookingTransferredToDatev)
            Me.columnExchangedEURAmount = New Global.System.Data.DataColumn("ExchangedEURAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExchangedEURAmount)
            Me.columnForeignCurrencyCode = New Global.System.Data.DataColumn("ForeignCurrencyCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnForeignCurrencyCode)
            Me.columnCurrencyExchangeRate = New Global.System.Data.DataColumn("CurrencyExchangeRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyExchangeRate)
            Me.columnBelegLink = New Global.System.Data.DataColumn("BelegLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelegLink)
        End Sub
        
        ''' <summary>
        ''' Returns a new detached row shaped by this table's columns; it is not in Rows until
        ''' passed to AddtabBookingsRow, so Count does not change yet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabBookingsRow() As tabBookingsRow
            Return CType(Me.NewRow,tabBookingsRow)
        End Function
        
        ''' <summary>
        ''' Hook the base NewRow calls to construct each row; returning tabBookingsRow here is what
        ''' makes the CType casts in NewtabBookingsRow, the positional AddtabBookingsRow and the
        ''' indexer succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabBookingsRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class this table produces, matching the type built in
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tabBookingsRow)
        End Function
        
    End Class
    
End Class

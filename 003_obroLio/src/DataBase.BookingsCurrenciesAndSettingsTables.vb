' Strongly typed DataTable classes for three tables of the DataBase DataSet: bookings, currencies
' and settings. Each table keeps one private DataColumn field per column. InitClass fills those
' fields when a new table builds its own columns, and InitVars fills them when the columns already
' exist, as after deserialization or Clone; until one of these runs, the typed column properties
' return Nothing. Row events from the DataTable base are raised again as typed events that carry
' the typed row, and only when a handler is attached. GetTypedTableSchema gives the XML serializer
' a schema type for the table and adds the DataSet's full schema to the caller's schema set,
' unless its comparison finds a matching schema there already.
Option Strict Off
Option Explicit On

Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabBookingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabBookingsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so the standard RowChanged subscribers run before the
            ' typed tabBookingsRowChanged handlers.
            MyBase.OnRowChanged(e)
            ' tabBookingsRowChangedEvent is the backing delegate VB creates for the event; it is
            ' Nothing when no handler is attached, and then no event-args object is built.
            If (Not (Me.tabBookingsRowChangedEvent) Is Nothing) Then
                ' CType throws InvalidCastException if e.Row is not a tabBookingsRow; the original
                ' action (Add, Change, Commit and so on) is passed through unchanged.
                RaiseEvent tabBookingsRowChanged(Me, New tabBookingsRowChangeEvent(CType(e.Row,tabBookingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' RowChanging is raised before the change is applied, so an exception thrown by a
            ' typed handler here propagates out of the row operation that triggered it.
            MyBase.OnRowChanging(e)
            If (Not (Me.tabBookingsRowChangingEvent) Is Nothing) Then
                RaiseEvent tabBookingsRowChanging(Me, New tabBookingsRowChangeEvent(CType(e.Row,tabBookingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' Raised after the row is marked Deleted; reading its current column values at this
            ' point throws, so handlers must ask for the Original version.
            If (Not (Me.tabBookingsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabBookingsRowDeleted(Me, New tabBookingsRowChangeEvent(CType(e.Row,tabBookingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised before the row is marked Deleted, which is the last point at which handlers
            ' can still read its current values.
            If (Not (Me.tabBookingsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabBookingsRowDeleting(Me, New tabBookingsRowChangeEvent(CType(e.Row,tabBookingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabBookingsRow(ByVal row As tabBookingsRow)
            ' Rows.Remove takes the row out of the collection at once, unlike DataRow.Delete,
            ' which only marks it Deleted; a removed row is no longer tracked for a later update.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The complex type built here does not list the table's columns; it only sets a
            ' wrapper content model, and the real column definitions come from the DataSet schema
            ' added to xs further down.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A whole new DataBase is created on each call, only to read its Namespace and its
            ' serializable schema.
            Dim ds As DataBase = New DataBase()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts elements from the XML Schema namespace, so that an inline
            ' schema can precede the data.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how the schema object model writes maxOccurs as unbounded; with
            ' MinOccurs 0, any number of schema elements is allowed, including none.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates an element only when a declaration for it is known and
            ' otherwise accepts it, so unknown content does not fail validation.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 means exactly one element from the
            ' DataSet diffgram namespace must follow the optional schema elements.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixed attribute values tell a reader which DataSet namespace and which typed table
            ' class the element belongs to.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tabBookingsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when xs already holds schemas for the same target namespace is a duplicate
            ' check needed; otherwise the schema is simply added.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is serialized to s1 only once, and each candidate in xs
                    ' is written to s2 for comparison against it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for every candidate, so its length is reset to zero first;
                        ' bytes left over from a longer earlier schema would otherwise change its
                        ' length and contents.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different serialized lengths are skipped without a byte
                        ' comparison.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each pass of the condition reads one byte from each stream, moving
                            ' both positions forward together; the loop ends at the end of s1 or
                            ' when a pair of bytes differs.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When s1's position has reached its length, the candidate is taken as
                            ' a match and the type is returned without adding dsSchema a second
                            ' time.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit, including the early
                    ' Return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for the namespace or no candidate matched; adding
            ' dsSchema lets xs resolve what the returned type refers to.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tabCurrenciesDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabCurrenciesRow)
        
        ''' <summary>
        ''' Backing fields for the typed column properties, in the same order as InitClass adds the
        ''' columns: WKZ, Waehrungsbezeichnung, ID.
        ''' </summary>
        Private columnWKZ As Global.System.Data.DataColumn
        
        Private columnWaehrungsbezeichnung As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' ID is the auto-increment integer column; AddtabCurrenciesRow passes Nothing for it so
        ''' the table assigns the value.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            ' BeginInit and EndInit bracket InitClass, so the columns are set up as one
            ' initialization before the table is used.
            MyBase.New
            ' The table name is set before the columns exist; it is the name under which the table
            ' appears in the DataSet and in XML.
            Me.TableName = "tabCurrencies"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are set only where the source table differs from
            ' its DataSet; otherwise they stay unset and follow whichever DataSet this table
            ' joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString, not by object
            ' identity.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied every time, because they are not inherited
            ' from the DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base deserializing constructor restores the columns from the serialized data,
            ' and InitVars then binds the private fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WKZColumn() As Global.System.Data.DataColumn
            Get
                ' Returns Nothing if neither InitClass nor InitVars has run yet.
                Return Me.columnWKZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WaehrungsbezeichnungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaehrungsbezeichnung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count also counts rows that are marked Deleted but not yet removed by
                ' AcceptChanges, so it can be higher than the number of live rows.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabCurrenciesRow
            Get
                ' An index outside 0 to Count minus 1 throws from the Rows collection; the cast
                ' holds because NewRowFromBuilder creates every row of this table.
                Return CType(Me.Rows(index),tabCurrenciesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabCurrenciesRowChanging As tabCurrenciesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabCurrenciesRowChanged As tabCurrenciesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabCurrenciesRowDeleting As tabCurrenciesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabCurrenciesRowDeleted As tabCurrenciesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabCurrenciesRow(ByVal row As tabCurrenciesRow)
            ' Rows.Add throws if the row already belongs to this table or to another table; it
            ' also fires the Changing and Changed events with the Add action.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabCurrenciesRow(ByVal WKZ As String, ByVal Waehrungsbezeichnung As String) As tabCurrenciesRow
            ' NewRow goes through NewRowFromBuilder, so the cast to tabCurrenciesRow holds; the
            ' new row is detached until Rows.Add.
            Dim rowtabCurrenciesRow As tabCurrenciesRow = CType(Me.NewRow,tabCurrenciesRow)
            ' The array order must match the column order set in InitClass. Nothing in the ID slot
            ' leaves that column to auto-increment, so AddtabCurrenciesRow("ABC", "Sample") on an
            ' empty table gets ID 0 under the default seed and step.
            Dim columnValuesArray() As Object = New Object() {WKZ, Waehrungsbezeichnung, Nothing}
            rowtabCurrenciesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabCurrenciesRow)
            Return rowtabCurrenciesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema but no rows; InitVars then reads the column fields
            ' from the clone's own Columns collection by name, so its typed properties return the
            ' clone's columns.
            Dim cln As tabCurrenciesDataTable = CType(MyBase.Clone,tabCurrenciesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base DataTable calls CreateInstance when it cloning or copying, which makes
            ' those operations return this typed class instead of a plain DataTable.
            Return New tabCurrenciesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            ' Columns(name) returns Nothing for a name that is missing, so a renamed or absent
            ' column leaves its field Nothing instead of throwing here.
            Me.columnWKZ = MyBase.Columns("WKZ")
            Me.columnWaehrungsbezeichnung = MyBase.Columns("Waehrungsbezeichnung")
            Me.columnID = MyBase.Columns("ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' MappingType.Element writes each column as a child element in XML, not as an
            ' attribute; Nothing as the expression means the column stores values and computes
            ' none.
            Me.columnWKZ = New Global.System.Data.DataColumn("WKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWKZ)
            Me.columnWaehrungsbezeichnung = New Global.System.Data.DataColumn("Waehrungsbezeichnung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaehrungsbezeichnung)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' AutoIncrement uses the default seed 0 and step 1, so successive added rows get ID 0,
            ' 1, 2 and so on, unless a value is given explicitly.
            Me.columnID.AutoIncrement = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabCurrenciesRow() As tabCurrenciesRow
            ' Creates a detached row with the column defaults and an ID already drawn from the
            ' auto-increment sequence; it must still be added with AddtabCurrenciesRow(row).
            Return CType(Me.NewRow,tabCurrenciesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' This override is how NewRow and row loading produce tabCurrenciesRow objects, and it
            ' is what makes the typed casts elsewhere in the class hold.
            Return New tabCurrenciesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base table which row type it holds, for operations that need the row
            ' class.
            Return GetType(tabCurrenciesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The same pattern as the bookings table: the base event fires first, and the typed
            ' event is raised only when a handler is attached.
            If (Not (Me.tabCurrenciesRowChangedEvent) Is Nothing) Then
                RaiseEvent tabCurrenciesRowChanged(Me, New tabCurrenciesRowChangeEvent(CType(e.Row,tabCurrenciesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' An exception thrown by a typed handler here propagates out of the row operation
            ' before the change takes effect.
            If (Not (Me.tabCurrenciesRowChangingEvent) Is Nothing) Then
                RaiseEvent tabCurrenciesRowChanging(Me, New tabCurrenciesRowChangeEvent(CType(e.Row,tabCurrenciesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' By the time this is raised the row's current values can no longer be read; handlers
            ' must use the Original version.
            If (Not (Me.tabCurrenciesRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabCurrenciesRowDeleted(Me, New tabCurrenciesRowChangeEvent(CType(e.Row,tabCurrenciesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' The last notification before the row is marked Deleted, while its current values are
            ' still readable.
            If (Not (Me.tabCurrenciesRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabCurrenciesRowDeleting(Me, New tabCurrenciesRowChangeEvent(CType(e.Row,tabCurrenciesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabCurrenciesRow(ByVal row As tabCurrenciesRow)
            ' Detaches the row at once, so no deletion is left pending for a later AcceptChanges
            ' or update.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The same schema construction and duplicate check as the bookings table; only the
            ' tableTypeName value differs.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataBase = New DataBase()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The diffgram wildcard is required once, so serialized content for this table must
            ' include a diffgram element after any inline schema.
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
            ' This fixed name is what distinguishes the currencies table's schema type from the
            ' other tables that share the same DataSet schema.
            attribute2.FixedValue = "tabCurrenciesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' As in the bookings table, the DataSet schema is written and compared only when xs
            ' already has schemas for its target namespace.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' The shared s2 buffer is emptied before each candidate is written, so the
                        ' length check compares only that candidate.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, and the existing schema in
                            ' xs is kept in place of dsSchema.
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
            ' Adds the full DataSet schema when no match was found, so every table type refers to
            ' one shared schema for the namespace.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tabSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettingsRow)
        
        ''' <summary>
        ''' Column handles for the settings table, one per column; like the currency fields, they
        ''' stay Nothing until they are set from the table's columns.
        ''' </summary>
        Private columnDatevBeraterNr As Global.System.Data.DataColumn
        
        Private columnMandantenNr As Global.System.Data.DataColumn
        
        Private columnSQLServerName As Global.System.Data.DataColumn
        
        Private columnSQLServerLogin As Global.System.Data.DataColumn
        
        Private columnSQLServerPassword As Global.System.Data.DataColumn
        
        Private columnSQLServerDataBaseName As Global.System.Data.DataColumn
        
        Private columnHoldData As Global.System.Data.DataColumn
        
        Private columnImpersonalAccountsLength As Global.System.Data.DataColumn
        
        Private columnExportPath As Global.System.Data.DataColumn
        
        Private columnDatevProgFolder As Global.System.Data.DataColumn
        
        Private columnDataCategoryCreditors As Global.System.Data.DataColumn
        
        Private columnFormatVersionCreditors As Global.System.Data.DataColumn
        
        Private columnCreditorsFrom As Global.System.Data.DataColumn
        
        Private columnCreditorsTo As Global.System.Data.DataColumn
        
        Private columnDataCategoryImpersonalAccounts As Global.System.Data.DataColumn
        
        Private columnFormatVersionImpersonalAccounts As Global.System.Data.DataColumn
        
        Private columnImpersonalAccountsFrom As Global.System.Data.DataColumn
        
        Private columnImpersonalAccountsTo As Global.System.Data.DataColumn
        
        Private columnSortMode As Global.System.Data.DataColumn
        
        Private columndekodiWebServicesTimeout As Global.System.Data.DataColumn
        
        Private columnProxyServer As Global.System.Data.DataColumn
        
        Private columnProxyPort As Global.System.Data.DataColumn
        
        Private columnProxyUserName As Global.System.Data.DataColumn
        
        Private columnProxyPassword As Global.System.Data.DataColumn
        
        Private columnLogDatevCalls As Global.System.Data.DataColumn
        
        Private columnDatevKrStapVTimeout As Global.System.Data.DataColumn
        
        Private columnArchiveFolder As Global.System.Data.DataColumn
        
        Private columnDMSAppShortCut As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            ' Same setup as the currencies table: the name is set, then InitClass runs between
            ' BeginInit and EndInit.
            MyBase.New
            Me.TableName = "tabSettings"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Copies the same table-level settings as the currencies constructor; the source table
            ' must belong to a DataSet, and no columns are created here.
            MyBase.New
            Me.TableName = table.TableName
            ' Settings that match the DataSet's values are left unset so they keep following the
            ' owning DataSet.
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
        
    End Class
    
End Class

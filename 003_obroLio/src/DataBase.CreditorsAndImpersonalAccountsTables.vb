' Defines two strongly typed tables inside the DataBase DataSet: tabCreditors, with eight
' caller-supplied columns plus an ID, and tabImpersonalAccounts, with three columns plus an ID.
' For tabCreditors, InitClass builds the columns and stores them in fields. InitVars rebinds those
' fields by column name after Clone or deserialization, because those paths copy columns without
' running InitClass. Base DataTable row events are forwarded as typed events only when a handler
' is attached. GetTypedTableSchema supplies the XML schema used for serialization and adds the
' DataSet schema to the caller's set unless its byte comparison finds an existing copy.
Option Strict Off
Option Explicit On

Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabCreditorsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabCreditorsRow)
        
        ''' <summary>
        ''' The indexer casts the row at that position to tabCreditorsRow. An index outside 0 to
        ''' Count-1 fails in Rows before any cast happens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabCreditorsRow
            Get
                Return CType(Me.Rows(index),tabCreditorsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabCreditorsRow(ByVal row As tabCreditorsRow)
            ' The row must be one created by this table, for example through NewtabCreditorsRow;
            ' adding a row that already belongs to a table makes Rows.Add throw.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabCreditorsRow(ByVal CreditorNr As Integer, ByVal Name As String, ByVal PostalCode As String, ByVal City As String, ByVal Country As String, ByVal UStIDNr As String, ByVal Shortname As String, ByVal PaymentCondition As String) As tabCreditorsRow
            Dim rowtabCreditorsRow As tabCreditorsRow = CType(Me.NewRow,tabCreditorsRow)
            ' The array order must match the column order that InitClass creates: CreditorNr,
            ' Name, PostalCode, City, Country, UStIDNr, Shortname, PaymentCondition, ID. The
            ' trailing Nothing leaves ID to its auto-increment. With the default seed on an empty
            ' table, the first call yields ID 0 and the next call yields ID 1. Passing Nothing for
            ' Name, PostalCode, City, Country or UStIDNr makes Rows.Add fail, because those
            ' columns reject DBNull.
            Dim columnValuesArray() As Object = New Object() {CreditorNr, Name, PostalCode, City, Country, UStIDNr, Shortname, PaymentCondition, Nothing}
            rowtabCreditorsRow.ItemArray = columnValuesArray
            ' The row joins the table only here. Until this line it is detached and raises no
            ' RowChanged events.
            Me.Rows.Add(rowtabCreditorsRow)
            Return rowtabCreditorsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone copies the schema into an instance created by CreateInstance, but the
            ' column fields of that new instance are still unset. InitVars rebinds them; without
            ' it, every *Column property of the clone would return Nothing.
            Dim cln As tabCreditorsDataTable = CType(MyBase.Clone,tabCreditorsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Base Clone and Copy create their result through this method, so they return a
            ' tabCreditorsDataTable and the cast in Clone succeeds.
            Return New tabCreditorsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            ' Each field is looked up by column name, so these names must match the ones InitClass
            ' uses. A name with no matching column leaves its field as Nothing instead of raising
            ' an error.
            Me.columnCreditorNr = Me.Columns("CreditorNr")
            Me.columnName = Me.Columns("Name")
            Me.columnPostalCode = Me.Columns("PostalCode")
            Me.columnCity = Me.Columns("City")
            Me.columnCountry = Me.Columns("Country")
            Me.columnUStIDNr = Me.Columns("UStIDNr")
            Me.columnShortname = Me.Columns("Shortname")
            Me.columnPaymentCondition = Me.Columns("PaymentCondition")
            Me.columnID = Me.Columns("ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' The order of the Columns.Add calls sets each column's ordinal, and the ItemArray in
            ' AddtabCreditorsRow relies on that order. Inserting or reordering columns here means
            ' changing that array to match.
            Me.columnCreditorNr = New Global.System.Data.DataColumn("CreditorNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditorNr)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnPostalCode = New Global.System.Data.DataColumn("PostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostalCode)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnUStIDNr = New Global.System.Data.DataColumn("UStIDNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUStIDNr)
            Me.columnShortname = New Global.System.Data.DataColumn("Shortname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShortname)
            Me.columnPaymentCondition = New Global.System.Data.DataColumn("PaymentCondition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentCondition)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' Six columns reject DBNull. Shortname, PaymentCondition and ID accept it, and the row
            ' constructor leaves them empty when they are not supplied.
            Me.columnCreditorNr.AllowDBNull = false
            Me.columnName.AllowDBNull = false
            Me.columnPostalCode.AllowDBNull = false
            Me.columnCity.AllowDBNull = false
            Me.columnCountry.AllowDBNull = false
            Me.columnUStIDNr.AllowDBNull = false
            ' ID keeps the default AutoIncrementSeed of 0 and step of 1. It is not marked unique
            ' or set as a primary key here, so those constraints do not come from this method.
            Me.columnID.AutoIncrement = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabCreditorsRow() As tabCreditorsRow
            ' The new row has the table's schema but stays detached until it is passed to
            ' AddtabCreditorsRow.
            Return CType(Me.NewRow,tabCreditorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' NewRow creates its rows through this override, which is why the casts to
            ' tabCreditorsRow in NewtabCreditorsRow and AddtabCreditorsRow do not fail.
            Return New tabCreditorsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' The base table uses this type when it creates typed row arrays.
            Return GetType(tabCreditorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, then the typed event fires. The backing-field check
            ' skips building a tabCreditorsRowChangeEvent when no one is subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.tabCreditorsRowChangedEvent) Is Nothing) Then
                RaiseEvent tabCreditorsRowChanged(Me, New tabCreditorsRowChangeEvent(CType(e.Row,tabCreditorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' This follows the same forwarding pattern, but it fires before a change is committed,
            ' so handlers see the row in its pending state.
            MyBase.OnRowChanging(e)
            If (Not (Me.tabCreditorsRowChangingEvent) Is Nothing) Then
                RaiseEvent tabCreditorsRowChanging(Me, New tabCreditorsRowChangeEvent(CType(e.Row,tabCreditorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' This is raised after deletion, when the row's current values are no longer readable.
            ' Handlers should rely on e.Action or on original versions only.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabCreditorsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabCreditorsRowDeleted(Me, New tabCreditorsRowChangeEvent(CType(e.Row,tabCreditorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' This is raised before deletion, while the row's values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabCreditorsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabCreditorsRowDeleting(Me, New tabCreditorsRowChangeEvent(CType(e.Row,tabCreditorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabCreditorsRow(ByVal row As tabCreditorsRow)
            ' Rows.Remove takes the row out of the table entirely rather than marking it deleted,
            ' so no pending delete is left for a later update to send.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The complex type built here is a sequence: any number of elements from the XML
            ' Schema namespace, then exactly one element from the DataSet diffgram namespace.
            ' Fixed namespace and tableTypeName attributes identify this table.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataBase = New DataBase()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded occurrence count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs is 1 and MaxOccurs keeps its default of 1, so exactly one diffgram element
            ' is expected.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' A throwaway DataBase instance is created so its namespace and schema can be read
            ' without touching any live data.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tabCreditorsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' If no schema with the DataSet's target namespace is in the set yet, the comparison
            ' is skipped and the schema is added at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) clears the bytes of the previous candidate, so each
                        ' candidate's serialized schema is compared starting from an empty stream.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths is a cheap first filter. Bytes are compared only when
                        ' both serializations have the same length.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams advance together, one byte per pass, and the loop stops
                            ' at the end of s1 or when the two bytes read differ.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When the loop has consumed all of s1, the candidate counts as a
                            ' match, and the method returns the type without adding a second copy
                            ' of the schema.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit path, including the
                    ' early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' This is reached when the namespace was absent or no candidate matched, so the
            ' DataSet schema is registered before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tabImpersonalAccountsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabImpersonalAccountsRow)
        
        ''' <summary>
        ''' These column references are filled by InitClass or InitVars, which the constructors
        ''' call. The typed column properties below return them directly.
        ''' </summary>
        Private columnKontoNr As Global.System.Data.DataColumn
        
        Private columnBeschreibung As Global.System.Data.DataColumn
        
        Private columnTransferToDatev As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' TableName is set before InitClass runs. BeginInit and EndInit bracket the column
            ' setup so the table finishes initializing only after all columns exist.
            Me.TableName = "tabImpersonalAccounts"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' This constructor copies table-level settings from an existing table, not its columns
            ' or rows. table.DataSet must not be Nothing, because every comparison below reads
            ' from it.
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the
            ' containing DataSet's values. Otherwise this table keeps inheriting them from its own
            ' DataSet.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, not by reference.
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the serialized columns and rows, and InitVars then
            ' binds the column fields to those restored columns by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property KontoNrColumn() As Global.System.Data.DataColumn
            Get
                ' This returns the cached field, which is Nothing if neither InitClass nor
                ' InitVars has bound it yet.
                Return Me.columnKontoNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BeschreibungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TransferToDatevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransferToDatev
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
                ' This is the same value as Rows.Count. Browsable(false) hides it from designer
                ' property grids.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabImpersonalAccountsRow
            Get
                ' The indexer casts the row at that position to tabImpersonalAccountsRow. An index
                ' outside the row range fails in Rows.
                Return CType(Me.Rows(index),tabImpersonalAccountsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Handlers attached to these typed events receive the row already cast to
        ''' tabImpersonalAccountsRow, together with the change action.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabImpersonalAccountsRowChanging As tabImpersonalAccountsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabImpersonalAccountsRowChanged As tabImpersonalAccountsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabImpersonalAccountsRowDeleting As tabImpersonalAccountsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabImpersonalAccountsRowDeleted As tabImpersonalAccountsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabImpersonalAccountsRow(ByVal row As tabImpersonalAccountsRow)
            ' The row must come from this table's NewRow and must not already belong to a table.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabImpersonalAccountsRow(ByVal KontoNr As Integer, ByVal Beschreibung As String, ByVal TransferToDatev As Boolean) As tabImpersonalAccountsRow
            Dim rowtabImpersonalAccountsRow As tabImpersonalAccountsRow = CType(Me.NewRow,tabImpersonalAccountsRow)
            ' The values follow the table's column order: KontoNr, Beschreibung, TransferToDatev,
            ' ID. The trailing Nothing leaves ID at its default. TransferToDatev is a Boolean
            ' parameter, so it is always stored as True or False and never as DBNull.
            Dim columnValuesArray() As Object = New Object() {KontoNr, Beschreibung, TransferToDatev, Nothing}
            rowtabImpersonalAccountsRow.ItemArray = columnValuesArray
            ' Adding the row here is what fires the table's row change events and makes the row
            ' count toward Count.
            Me.Rows.Add(rowtabImpersonalAccountsRow)
            Return rowtabImpersonalAccountsRow
        End Function
        
    End Class
    
End Class

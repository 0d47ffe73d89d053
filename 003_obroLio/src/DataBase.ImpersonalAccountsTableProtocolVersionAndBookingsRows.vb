' Holds part of a typed DataSet: the rest of the impersonal-accounts table, plus typed row classes
' for the protocol, database-version and bookings tables. The table builds its four columns in
' InitClass or rebinds existing ones by name in InitVars, and every row accessor depends on those
' column fields being set. Rows are created through NewRowFromBuilder, so every row in the table
' is a tabImpersonalAccountsRow; the change and delete overrides rely on that to raise typed
' events. Each row class stores its owning typed table when it is constructed and reads and writes
' fields through that table's column objects. GetTypedTableSchema describes the table for XML
' schema export and adds the DataSet schema to the caller's set.
Option Strict Off
Option Explicit On

Partial Public Class DataBase
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabImpersonalAccountsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabImpersonalAccountsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone copies the schema into a new typed instance obtained from
            ' CreateInstance, but that copy's column fields are still empty at this point.
            Dim cln As tabImpersonalAccountsDataTable = CType(MyBase.Clone,tabImpersonalAccountsDataTable)
            ' Rebinds the clone's column fields to its own copied columns; without this, typed
            ' accessors on rows of the clone would use Nothing column references.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base DataTable calls this when it needs an empty table of the same kind, for
            ' example inside Clone, so copies stay typed rather than becoming plain DataTables.
            Return New tabImpersonalAccountsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            ' A failed name lookup gives Nothing here rather than an exception, so a misspelt name
            ' only shows up later, when a row accessor uses this column.
            Me.columnKontoNr = MyBase.Columns("KontoNr")
            Me.columnBeschreibung = MyBase.Columns("Beschreibung")
            Me.columnTransferToDatev = MyBase.Columns("TransferToDatev")
            Me.columnID = MyBase.Columns("ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' Columns are added in the order KontoNr, Beschreibung, TransferToDatev, ID, which
            ' fixes their ordinal positions in the table.
            Me.columnKontoNr = New Global.System.Data.DataColumn("KontoNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKontoNr)
            Me.columnBeschreibung = New Global.System.Data.DataColumn("Beschreibung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung)
            Me.columnTransferToDatev = New Global.System.Data.DataColumn("TransferToDatev", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransferToDatev)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' KontoNr and Beschreibung reject DBNull, so adding a row with either left unset
            ' fails. TransferToDatev and ID keep the default and may hold DBNull.
            Me.columnKontoNr.AllowDBNull = false
            Me.columnBeschreibung.AllowDBNull = false
            ' With the default seed of 0 and step of 1, the first three rows added get ID 0, 1 and
            ' 2 unless a value is assigned explicitly.
            Me.columnID.AutoIncrement = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabImpersonalAccountsRow() As tabImpersonalAccountsRow
            ' NewRow goes through NewRowFromBuilder, so the cast always succeeds. The row is
            ' detached until it is added to Rows, and the AllowDBNull rules are checked only at
            ' that point.
            Return CType(Me.NewRow,tabImpersonalAccountsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row the table creates passes through here, which guarantees that the casts of
            ' e.Row in the event overrides below hold.
            Return New tabImpersonalAccountsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base table which row type it holds.
            Return GetType(tabImpersonalAccountsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so the plain RowChanged handlers fire before the typed
            ' event does.
            MyBase.OnRowChanged(e)
            ' The typed event is raised only when at least one handler is attached, which avoids
            ' building an event-args object nobody reads.
            If (Not (Me.tabImpersonalAccountsRowChangedEvent) Is Nothing) Then
                RaiseEvent tabImpersonalAccountsRowChanged(Me, New tabImpersonalAccountsRowChangeEvent(CType(e.Row,tabImpersonalAccountsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is committed to the row. As with OnRowChanged, the plain
            ' handlers fire first and the typed one only if subscribed.
            MyBase.OnRowChanging(e)
            If (Not (Me.tabImpersonalAccountsRowChangingEvent) Is Nothing) Then
                RaiseEvent tabImpersonalAccountsRowChanging(Me, New tabImpersonalAccountsRowChangeEvent(CType(e.Row,tabImpersonalAccountsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires after the row's state has become Deleted.
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabImpersonalAccountsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabImpersonalAccountsRowDeleted(Me, New tabImpersonalAccountsRowChangeEvent(CType(e.Row,tabImpersonalAccountsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before the deletion takes effect. The typed handler receives the row while its
            ' values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabImpersonalAccountsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabImpersonalAccountsRowDeleting(Me, New tabImpersonalAccountsRowChangeEvent(CType(e.Row,tabImpersonalAccountsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabImpersonalAccountsRow(ByVal row As tabImpersonalAccountsRow)
            ' Unlike row.Delete, Rows.Remove takes the row out of the table at once, so no pending
            ' deletion remains for a data adapter to send later.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataBase = New DataBase()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts any number of elements from the XML Schema namespace,
            ' from zero up to Decimal.MaxValue, which stands for unbounded, so an inline schema
            ' may appear.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The second wildcard must occur exactly once, since MaxOccurs keeps its default of 1,
            ' and it carries the diffgram payload.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Both attributes carry fixed values: the DataSet's namespace and the table type name,
            ' which a reader can use to find the matching typed table.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tabImpersonalAccountsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The DataSet schema is serialized once into s1 below and compared against every
            ' candidate already in xs.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas already registered under the same target namespace are compared;
            ' otherwise the method goes straight to Add.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for each candidate, so it is truncated before every write
                        ' to avoid mixing bytes from the previous schema.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths are skipped without reading, which is a
                        ' cheap first filter before the byte scan.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads both streams in lockstep. The loop stops when s1 reaches its
                            ' end or at the first pair of unequal bytes.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so the method returns
                            ' without adding dsSchema a second time. The Finally block still
                            ' closes both streams.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Runs on every exit from the Try, including the early Return, so both memory
                    ' streams are always closed.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate passed the comparison, so the
            ' DataSet schema is registered exactly here.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabProtocolRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owner table, set once in the constructor; every accessor below reads its column
        ''' objects through this field.
        ''' </summary>
        Private tabletabProtocol As tabProtocolDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The base constructor has already attached the row to its table through the builder;
            ' the cast assumes the row was created by a tabProtocolDataTable.
            Me.tabletabProtocol = CType(Me.Table,tabProtocolDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                ' This getter has no StrongTypingException wrapper and no null helpers, so a
                ' DBNull ID surfaces as the raw InvalidCastException from CType.
                Return CType(Me(Me.tabletabProtocol.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabProtocol.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Status() As Integer
            Get
                Try 
                    ' DBNull cannot be cast to Integer, so a null Status is rethrown as
                    ' StrongTypingException with the original exception as its inner. Call
                    ' IsStatusNull first when the column may be empty.
                    Return CType(Me(Me.tabletabProtocol.StatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'tabProtocol' is DBNull.", e)
                End Try
            End Get
            Set
                ' An Integer cannot hold Nothing; in VB, assigning Nothing to this property stores
                ' 0, so SetStatusNull is the only way to clear the column.
                Me(Me.tabletabProtocol.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Text() As String
            Get
                Try 
                    ' A DBNull Text fails the String cast and is reported as
                    ' StrongTypingException; IsTextNull tells the two cases apart beforehand.
                    Return CType(Me(Me.tabletabProtocol.TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Text' in table 'tabProtocol' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabProtocol.TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SQLTabBookingsID() As Integer
            Get
                Try 
                    ' Same pattern as Status: reading a DBNull value throws, and clearing the
                    ' column needs SetSQLTabBookingsIDNull, because Nothing becomes 0.
                    Return CType(Me(Me.tabletabProtocol.SQLTabBookingsIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQLTabBookingsID' in table 'tabProtocol' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabProtocol.SQLTabBookingsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ELO_GUID() As String
            Get
                ' Unlike the other getters, this one does not throw on DBNull; it returns an empty
                ' string. Callers therefore cannot tell a null value from a stored empty string
                ' without IsELO_GUIDNull.
                If Me.IsELO_GUIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabProtocol.ELO_GUIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabProtocol.ELO_GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TransferTimestamp() As String
            Get
                ' The value is kept as a String, not a Date. With no null check or wrapper, a
                ' DBNull value makes CType throw InvalidCastException directly.
                Return CType(Me(Me.tabletabProtocol.TransferTimestampColumn),String)
            End Get
            Set
                Me(Me.tabletabProtocol.TransferTimestampColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsStatusNull() As Boolean
            ' Tests the row's current value; returns True whether the column was never set or was
            ' cleared with SetStatusNull.
            Return Me.IsNull(Me.tabletabProtocol.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetStatusNull()
            ' Convert.DBNull is DBNull.Value, which marks the column as null in the row rather
            ' than storing a default.
            Me(Me.tabletabProtocol.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTextNull() As Boolean
            ' Pairs with the Text getter: check this first to avoid its StrongTypingException.
            Return Me.IsNull(Me.tabletabProtocol.TextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTextNull()
            Me(Me.tabletabProtocol.TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSQLTabBookingsIDNull() As Boolean
            ' Check this before reading SQLTabBookingsID, whose getter throws on DBNull.
            Return Me.IsNull(Me.tabletabProtocol.SQLTabBookingsIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSQLTabBookingsIDNull()
            Me(Me.tabletabProtocol.SQLTabBookingsIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsELO_GUIDNull() As Boolean
            ' The only way to distinguish a null ELO_GUID, because its getter maps DBNull to an
            ' empty string.
            Return Me.IsNull(Me.tabletabProtocol.ELO_GUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetELO_GUIDNull()
            Me(Me.tabletabProtocol.ELO_GUIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabDataBaseVersionRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owner table, set once in the constructor and used by every accessor in this row
        ''' class.
        ''' </summary>
        Private tabletabDataBaseVersion As tabDataBaseVersionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast assumes the row was created by a tabDataBaseVersionDataTable, the only
            ' table whose builder passes here.
            Me.tabletabDataBaseVersion = CType(Me.Table,tabDataBaseVersionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Version() As String
            Get
                Try 
                    ' Version is held as a String, so any comparison of versions is textual unless
                    ' the caller parses it. A DBNull value raises StrongTypingException.
                    Return CType(Me(Me.tabletabDataBaseVersion.VersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Version' in table 'tabDataBaseVersion' is DBNull.", e)
                End Try
            End Get
            Set
                ' Clearing the value should go through SetVersionNull, which stores DBNull.Value
                ' explicitly.
                Me(Me.tabletabDataBaseVersion.VersionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVersionNull() As Boolean
            ' Returns True when no version has been stored; check it before reading Version to
            ' avoid the exception.
            Return Me.IsNull(Me.tabletabDataBaseVersion.VersionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVersionNull()
            Me(Me.tabletabDataBaseVersion.VersionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tabBookingsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owner table for the bookings row, set once in the constructor and shared by every
        ''' column accessor below.
        ''' </summary>
        Private tabletabBookings As tabBookingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast assumes the row came from a tabBookingsDataTable.
            Me.tabletabBookings = CType(Me.Table,tabBookingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Try 
                    ' Unlike tabProtocolRow.ID, this getter wraps the cast, so a DBNull ID raises
                    ' StrongTypingException rather than InvalidCastException.
                    Return CType(Me(Me.tabletabBookings.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ExportID() As String
            Get
                Try 
                    ' ExportID is a String column; every getter in this class follows the same
                    ' pattern, failing on DBNull with StrongTypingException. Code that may meet
                    ' partly filled rows should test the column with DataRow.IsNull first.
                    Return CType(Me(Me.tabletabBookings.ExportIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExportID' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.ExportIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property KreditorNR() As Integer
            Get
                Try 
                    ' Read as Integer; DBNull throws, and assigning Nothing through the setter
                    ' stores 0 rather than null.
                    Return CType(Me(Me.tabletabBookings.KreditorNRColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KreditorNR' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.KreditorNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Umsatz() As Decimal
            Get
                Try 
                    ' Umsatz is a Decimal, so amounts keep exact decimal digits with no binary
                    ' floating-point rounding.
                    Return CType(Me(Me.tabletabBookings.UmsatzColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Umsatz' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.UmsatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property WKZ() As String
            Get
                Try 
                    ' WKZ is a free String here; the getter applies no length or format check.
                    Return CType(Me(Me.tabletabBookings.WKZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WKZ' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.WKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Aufwandskonto() As Integer
            Get
                Try 
                    ' Like KreditorNR, this is an Integer, and Nothing written through the setter
                    ' becomes 0.
                    Return CType(Me(Me.tabletabBookings.AufwandskontoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aufwandskonto' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.AufwandskontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BUSchluessel() As String
            Get
                Try 
                    ' BUSchluessel is stored as a String, so any leading zeros in a stored value
                    ' are kept.
                    Return CType(Me(Me.tabletabBookings.BUSchluesselColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUSchluessel' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.BUSchluesselColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Belegdatum() As Date
            Get
                Try 
                    ' Belegdatum is a Date, unlike TransferTimestamp in the protocol row, which is
                    ' held as text; a DBNull value raises StrongTypingException.
                    Return CType(Me(Me.tabletabBookings.BelegdatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Belegdatum' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.BelegdatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Belegfeld1() As String
            Get
                Try 
                    ' Same DBNull rule as the other bookings getters: test the column before
                    ' reading it when it may be empty.
                    Return CType(Me(Me.tabletabBookings.Belegfeld1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Belegfeld1' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.Belegfeld1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Buchungstext() As String
            Get
                Try 
                    ' Buchungstext is read as a String; the getter does not trim or shorten it.
                    Return CType(Me(Me.tabletabBookings.BuchungstextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buchungstext' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.BuchungstextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UStIDNr() As String
            Get
                Try 
                    ' UStIDNr is read as a String; a DBNull value raises StrongTypingException.
                    Return CType(Me(Me.tabletabBookings.UStIDNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UStIDNr' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.UStIDNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Steuersatz() As Decimal
            Get
                Try 
                    ' Steuersatz is a Decimal, so a rate such as 19.00 is read back exactly as
                    ' stored.
                    Return CType(Me(Me.tabletabBookings.SteuersatzColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Steuersatz' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.SteuersatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property bKennzeichen() As Integer
            Get
                Try 
                    ' bKennzeichen is an Integer column; as with the other Integer fields, Nothing
                    ' assigned through the setter stores 0.
                    Return CType(Me(Me.tabletabBookings.bKennzeichenColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bKennzeichen' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.bKennzeichenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Kostenstelle() As String
            Get
                Try 
                    ' Kostenstelle is a String; it follows the same DBNull rule as every other
                    ' getter in this class.
                    Return CType(Me(Me.tabletabBookings.KostenstelleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kostenstelle' in table 'tabBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabBookings.KostenstelleColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

' Defines strongly typed DataTable classes nested in the dsFieldCampain DataSet. Each class wraps
' its rows in a typed row class, re-raises the base row events as typed events, and publishes an
' XML schema through GetTypedTableSchema. dtHYDFUNC builds seven columns in InitClass when created
' through its public constructor. Its copy and deserialization constructors, and Clone, instead
' rely on InitVars to rebind the column fields by name. A ColumnChanging handler sets a Shared
' Changed flag that is common to every instance of the class, which callers read and clear to
' track unsaved edits.
Option Strict Off
Option Explicit On

Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtEVAKDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Calls the base handler first so the untyped RowChanging event fires, then raises the
        ''' typed dtEVAKRowChanging event. The argument casts e.Row to dtEVAKRow, so this assumes
        ''' every row passed in belongs to this typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' In VB an event's delegate is reachable as the field named after the event plus
            ' "Event". Testing it for Nothing skips building the argument object when no handler
            ' is attached.
            If (Not (Me.dtEVAKRowChangingEvent) Is Nothing) Then
                RaiseEvent dtEVAKRowChanging(Me, New dtEVAKRowChangeEvent(CType(e.Row,dtEVAKRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after the base row has been deleted and forwards the same row and action to
        ''' listeners of the typed Deleted event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtEVAKRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtEVAKRowDeleted(Me, New dtEVAKRowChangeEvent(CType(e.Row,dtEVAKRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before the deletion takes effect, so a typed handler can still read the row's
        ''' current values or throw to stop the delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtEVAKRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtEVAKRowDeleting(Me, New dtEVAKRowChangeEvent(CType(e.Row,dtEVAKRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection instead of marking it Deleted. A later
        ''' data-adapter update therefore sends no delete for it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtEVAKRow(ByVal row As dtEVAKRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Returns a complex type whose body is open content, and makes sure the whole DataSet
        ''' schema is present in xs. The XmlSchemaProvider attribute on the table classes names this
        ''' method, so XML serialization calls it whenever it needs the table's schema type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway DataSet instance supplies the namespace and the full schema that the
            ' returned type refers to.
            Dim ds As dsFieldCampain = New dsFieldCampain()
            ' The first wildcard accepts zero or more elements from the XML Schema namespace, so
            ' an inline schema may precede the data. Lax processing validates those elements only
            ' where a matching declaration is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires exactly one element from the diffgram namespace. This
            ' is where the rows and their change state are carried.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed namespace and tableTypeName attributes record which DataSet namespace and
            ' table class the content belongs to.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtEVAKDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' If xs already holds schemas for this target namespace, each one is compared byte by
            ' byte with the DataSet schema so the same schema is not added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is serialized once. Every candidate is then written into
                    ' the second stream and compared against it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write clears the previous candidate's bytes,
                        ' so the lengths compared next belong only to the current schema.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap first filter. For example, serialized sizes of
                        ' 1840 and 1836 bytes rule a candidate out without reading a byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each pass reads one byte from each stream. The loop stops when s1 is
                            ' exhausted or two bytes differ, and the empty body is intentional.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' s1 being read to its end is taken as a match. The type is returned
                            ' at once and xs is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both memory streams are closed on every exit path, including the early
                    ' Return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is absent or no candidate matched, so the DataSet schema
            ' is added to the set before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
        
        ''' <summary>
        ''' Shared property: one flag serves every instance of this class, so an edit in any table
        ''' of this type marks all of them as changed.
        ''' </summary>
        Public Shared Property Changed() As Boolean
            Get
                Return m_blnChanged
            End Get
            Set(ByVal Value As Boolean)
                m_blnChanged = Value
            End Set
        End Property

        ' Add an event for dirty page management.
        Private Sub DataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Any column value being set raises ColumnChanging and marks the data dirty. Nothing
            ' in this class clears the flag, so callers reset Changed to False themselves, for
            ' example after saving.
            Changed = True
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtHYDFUNCDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references. InitClass creates them, or InitVars looks them up by name, and
        ''' the typed row and the Column properties read them instead of searching Columns each
        ''' time.
        ''' </summary>
        Private columnBusAdress As Global.System.Data.DataColumn
        
        Private columnSubAdress As Global.System.Data.DataColumn
        
        Private columnNo As Global.System.Data.DataColumn
        
        Private columnpf As Global.System.Data.DataColumn
        
        Private columntheta As Global.System.Data.DataColumn
        
        Private columnK As Global.System.Data.DataColumn
        
        Private columnModel As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Backing store for the Shared Changed property. As a Shared field it holds one value per
        ''' process, not one per table.
        ''' </summary>
        Private Shared m_blnChanged As Boolean
        
        ''' <summary>
        ''' BeginInit and EndInit bracket InitClass so the column setup is applied as one batch. The
        ''' table name set first is the name used in the DataSet and in XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtHYDFUNC"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing untyped table. CaseSensitive, Locale and
        ''' Namespace are set only when they differ from the owning DataSet's values, so matching
        ''' values stay inherited. table.DataSet is dereferenced, so a table not in a DataSet throws
        ''' NullReferenceException. No columns are created here, and the column fields stay Nothing
        ''' until InitVars runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture-name strings. Two equivalent CultureInfo
            ' objects therefore count as equal.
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
        ''' The base constructor restores the columns and rows from the serialized data. InitVars
        ''' then points the cached column fields at those restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Exposes the cached column objects for callers that need the DataColumn itself, for
        ''' example to build a DataView filter or a Select expression.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BusAdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusAdress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SubAdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubAdress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property thetaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntheta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(False) keeps Count out of designer property grids. The value is simply
        ''' Rows.Count, which includes rows marked Deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Default property, so table(i) returns a typed row. An index outside 0 to Count-1 raises
        ''' the row collection's out-of-range exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtHYDFUNCRow
            Get
                Return CType(Me.Rows(index),dtHYDFUNCRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed row events, raised by the OnRow overrides below after the base handlers have run.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtHYDFUNCRowChanging As dtHYDFUNCRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtHYDFUNCRowChanged As dtHYDFUNCRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtHYDFUNCRowDeleting As dtHYDFUNCRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtHYDFUNCRowDeleted As dtHYDFUNCRowChangeEventHandler
        
        ''' <summary>
        ''' Rows.Add requires a row created by this table that is not already attached. Adding it
        ''' twice or adding a row from another table throws ArgumentException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtHYDFUNCRow(ByVal row As dtHYDFUNCRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call. The array order must match the column order in
        ''' InitClass: AdddtHYDFUNCRow(3, 1, 7, 0.35, 0.42, 1.2, 2) sets BusAdress 3, SubAdress 1,
        ''' No 7, pf 0.35, theta 0.42, K 1.2 and Model 2. Address arguments are Byte, so callers
        ''' must supply values from 0 to 255.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtHYDFUNCRow(ByVal BusAdress As Byte, ByVal SubAdress As Byte, ByVal No As Integer, ByVal pf As Double, ByVal theta As Double, ByVal K As Double, ByVal Model As Integer) As dtHYDFUNCRow
            Dim rowdtHYDFUNCRow As dtHYDFUNCRow = CType(Me.NewRow,dtHYDFUNCRow)
            Dim columnValuesArray() As Object = New Object() {BusAdress, SubAdress, No, pf, theta, K, Model}
            ' Assigning ItemArray converts each value to its column's type. Any constraint
            ' violation, such as a null address, surfaces as an exception here or when the row is
            ' added.
            rowdtHYDFUNCRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtHYDFUNCRow)
            Return rowdtHYDFUNCRow
        End Function
        
        ''' <summary>
        ''' Enumerates the underlying row collection. Items come back as Object, and a For Each
        ''' whose loop variable is dtHYDFUNCRow casts each one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the table's structure but not its rows. InitVars is needed so the
        ''' clone's cached column fields refer to the clone's own columns, looked up by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtHYDFUNCDataTable = CType(MyBase.Clone,dtHYDFUNCDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base class create a new table of this typed class when it clones or copies the
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtHYDFUNCDataTable()
        End Function
        
        ''' <summary>
        ''' Binds each cached field by column name. A name absent from Columns leaves its field
        ''' Nothing, so renaming a column in InitClass requires the same change here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBusAdress = MyBase.Columns("BusAdress")
            Me.columnSubAdress = MyBase.Columns("SubAdress")
            Me.columnNo = MyBase.Columns("No")
            Me.columnpf = MyBase.Columns("pf")
            Me.columntheta = MyBase.Columns("theta")
            Me.columnK = MyBase.Columns("K")
            Me.columnModel = MyBase.Columns("Model")
        End Sub
        
        ''' <summary>
        ''' Creates the seven columns in the order the value array of AdddtHYDFUNCRow expects.
        ''' MappingType.Element makes each column a child element when the table is written as XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBusAdress = New Global.System.Data.DataColumn("BusAdress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusAdress)
            Me.columnSubAdress = New Global.System.Data.DataColumn("SubAdress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubAdress)
            Me.columnNo = New Global.System.Data.DataColumn("No", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNo)
            Me.columnpf = New Global.System.Data.DataColumn("pf", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf)
            Me.columntheta = New Global.System.Data.DataColumn("theta", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntheta)
            Me.columnK = New Global.System.Data.DataColumn("K", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnK)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            ' Only the two address columns reject DBNull. Every other column may stay empty, so
            ' typed readers of those values must expect nulls.
            Me.columnBusAdress.AllowDBNull = false
            Me.columnSubAdress.AllowDBNull = false
            ' Captions differ from the column names. Grids that show the Caption label pf as PMEAN
            ' and theta as WCMEAN, while code and XML keep the column names.
            Me.columnpf.Caption = "PMEAN"
            Me.columntheta.Caption = "WCMEAN"
            Me.columnK.Caption = "K"
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's schema. It is not part of the table until
        ''' AdddtHYDFUNCRow or Rows.Add is called.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtHYDFUNCRow() As dtHYDFUNCRow
            Return CType(Me.NewRow,dtHYDFUNCRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this factory, which is why NewRow and NewdtHYDFUNCRow yield
        ''' dtHYDFUNCRow instances that the casts elsewhere rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtHYDFUNCRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type this table creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtHYDFUNCRow)
        End Function
        
        ''' <summary>
        ''' Raised after a row change has been committed; e.Action tells whether the row was added,
        ''' changed, committed or rolled back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtHYDFUNCRowChangedEvent) Is Nothing) Then
                RaiseEvent dtHYDFUNCRowChanged(Me, New dtHYDFUNCRowChangeEvent(CType(e.Row,dtHYDFUNCRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the change is applied. A handler that throws cancels the pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtHYDFUNCRowChangingEvent) Is Nothing) Then
                RaiseEvent dtHYDFUNCRowChanging(Me, New dtHYDFUNCRowChangeEvent(CType(e.Row,dtHYDFUNCRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards the post-deletion notice for the same row with the typed argument class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtHYDFUNCRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtHYDFUNCRowDeleted(Me, New dtHYDFUNCRowChangeEvent(CType(e.Row,dtHYDFUNCRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards the pre-deletion notice. The row's values are still readable at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtHYDFUNCRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtHYDFUNCRowDeleting(Me, New dtHYDFUNCRowChangeEvent(CType(e.Row,dtHYDFUNCRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright. Use the row's Delete instead when the deletion must reach a
        ''' data source.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtHYDFUNCRow(ByVal row As dtHYDFUNCRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema logic as the dtEVAK version. Only the fixed tableTypeName value differs, so
        ''' the two must be kept in step if either changes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFieldCampain = New dsFieldCampain()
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
            attribute2.FixedValue = "dtHYDFUNCDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Skips the add when an identical DataSet schema is already registered under this
            ' namespace.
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
                            
                            ' Byte-by-byte scan of the two serialized schemas. It ends at the
                            ' first differing byte or at the end of s1.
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
            ' Registers the DataSet schema so the returned type's fixed namespace attribute
            ' resolves within xs.
            xs.Add(dsSchema)
            Return type
        End Function
        
        ''' <summary>
        ''' One flag per class, shared by all dtHYDFUNC tables. It is separate from the dtEVAK
        ''' table's flag.
        ''' </summary>
        Public Shared Property Changed() As Boolean
            Get
                Return m_blnChanged
            End Get
            Set(ByVal Value As Boolean)
                m_blnChanged = Value
            End Set
        End Property

        ' Add an event for dirty page management.
        Private Sub DataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Marks the shared flag on any column edit in any instance of this table class.
            ' Callers must clear it themselves once the data has been persisted.
            Changed = True
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtSTATVECDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Sets the table name before InitClass so the columns are created under "dtSTATVEC".
        ''' BeginInit and EndInit batch the setup.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtSTATVEC"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies the source table's settings the same way as the dtHYDFUNC copy constructor. Only
        ''' values that differ from the DataSet's are set, and the source table must belong to a
        ''' DataSet.
        ''' </summary>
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
        
        ''' <summary>
        ''' Restores the table from serialized data, then InitVars rebinds the cached column fields
        ''' to the restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached address column. It is Nothing until InitClass or InitVars has
        ''' assigned it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BusAdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusAdress
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached sub-address column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SubAdressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubAdress
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached WSSQTH column that the typed row uses for that value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WSSQTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWSSQTH
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached WSSQK column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WSSQKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWSSQK
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached RMSETH column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RMSETHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRMSETH
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached RMSELOGK column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RMSELOGKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRMSELOGK
            End Get
        End Property
    End Class
    
End Class

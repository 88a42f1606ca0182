' Defines a typed DataSet with two strongly typed DataTables. One holds per-address parameter
' rows: a Byte bus and sub address, a name, a set of Double coefficients and an Integer Model. The
' other exposes typed DataColumn accessors and position-indexed rows. In the first table, columns
' are created once in InitClass, and InitVars re-binds their fields by name so the typed accessors
' point at the table's actual columns. Rows come from NewRow, which the base class routes through
' NewRowFromBuilder, and base row events are re-raised as typed events after the base call.
' GetTypedTableSchema supplies the XML schema type and adds the dataset schema to a schema set
' unless a matching one is there, while any column edit sets a Shared Changed flag.
Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFUKTIONSTYPParameterDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Appends a row built from the fourteen arguments and returns it. ItemArray assigns by
        ''' position, so the array order must match the column order InitClass creates: the first
        ''' element goes to BusAdress and the fourteenth to Model. Rows.Add raises RowChanging and
        ''' RowChanged, which the overrides below forward as typed events, and it throws if the row
        ''' breaks a table constraint.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtFUKTIONSTYPParameterRow(ByVal BusAdress As Byte, ByVal SubAdress As Byte, ByVal ParameterName As String, ByVal alpha As Double, ByVal n As Double, ByVal lambda As Double, ByVal th_r As Double, ByVal th_s As Double, ByVal tau As Double, ByVal Ks As Double, ByVal alpha2 As Double, ByVal n2 As Double, ByVal w2 As Double, ByVal Model As Integer) As dtFUKTIONSTYPParameterRow
            ' NewRow creates a detached row through NewRowFromBuilder, which is why this cast to
            ' the typed row holds.
            Dim rowdtFUKTIONSTYPParameterRow As dtFUKTIONSTYPParameterRow = CType(Me.NewRow,dtFUKTIONSTYPParameterRow)
            ' Byte arguments can never be null, so the two address columns that reject DBNull
            ' always get a value here; the Doubles and the Integer are boxed into the object
            ' array.
            Dim columnValuesArray() As Object = New Object() {BusAdress, SubAdress, ParameterName, alpha, n, lambda, th_r, th_s, tau, Ks, alpha2, n2, w2, Model}
            ' Assigning ItemArray converts each element to its column's type; an element that
            ' cannot be converted makes this throw while the row is still detached, so nothing is
            ' added.
            rowdtFUKTIONSTYPParameterRow.ItemArray = columnValuesArray
            ' Only at this step does the row join Rows and become visible to enumeration and the
            ' table's row events.
            Me.Rows.Add(rowdtFUKTIONSTYPParameterRow)
            Return rowdtFUKTIONSTYPParameterRow
        End Function
        
        ''' <summary>
        ''' Lets For Each iterate the table directly. It yields the entries of Rows as Object, and
        ''' that includes rows in the Deleted state until their changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into an empty instance obtained from CreateInstance, so
        ''' the result is of this typed class. InitVars then re-reads every column field from the
        ''' clone's own Columns by name, so the typed fields refer to the columns the clone actually
        ''' holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The cast holds because CreateInstance returns this class.
            Dim cln As dtFUKTIONSTYPParameterDataTable = CType(MyBase.Clone,dtFUKTIONSTYPParameterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this whenever it needs a fresh instance, as Clone above does,
        ''' so those paths yield this typed class rather than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtFUKTIONSTYPParameterDataTable()
        End Function
        
        ''' <summary>
        ''' Binds each column field by looking its name up in Columns. A name that is absent yields
        ''' Nothing, so a column renamed in InitClass without the matching string here leaves its
        ''' field unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBusAdress = MyBase.Columns("BusAdress")
            Me.columnSubAdress = MyBase.Columns("SubAdress")
            Me.columnParameterName = MyBase.Columns("ParameterName")
            Me.columnalpha = MyBase.Columns("alpha")
            Me.columnn = MyBase.Columns("n")
            Me.columnlambda = MyBase.Columns("lambda")
            Me.columnth_r = MyBase.Columns("th_r")
            Me.columnth_s = MyBase.Columns("th_s")
            Me.columntau = MyBase.Columns("tau")
            Me.columnKs = MyBase.Columns("Ks")
            Me.columnalpha2 = MyBase.Columns("alpha2")
            Me.columnn2 = MyBase.Columns("n2")
            Me.columnw2 = MyBase.Columns("w2")
            Me.columnModel = MyBase.Columns("Model")
        End Sub
        
        ''' <summary>
        ''' Creates the fourteen columns in a fixed order, and that order is the positional layout
        ''' the object array in AdddtFUKTIONSTYPParameterRow relies on. Each column has no
        ''' expression (the Nothing argument) and MappingType.Element, so it is written to XML as a
        ''' child element.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBusAdress = New Global.System.Data.DataColumn("BusAdress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusAdress)
            Me.columnSubAdress = New Global.System.Data.DataColumn("SubAdress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubAdress)
            Me.columnParameterName = New Global.System.Data.DataColumn("ParameterName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParameterName)
            Me.columnalpha = New Global.System.Data.DataColumn("alpha", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalpha)
            Me.columnn = New Global.System.Data.DataColumn("n", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn)
            Me.columnlambda = New Global.System.Data.DataColumn("lambda", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlambda)
            Me.columnth_r = New Global.System.Data.DataColumn("th_r", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_r)
            Me.columnth_s = New Global.System.Data.DataColumn("th_s", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_s)
            Me.columntau = New Global.System.Data.DataColumn("tau", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntau)
            Me.columnKs = New Global.System.Data.DataColumn("Ks", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKs)
            Me.columnalpha2 = New Global.System.Data.DataColumn("alpha2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalpha2)
            Me.columnn2 = New Global.System.Data.DataColumn("n2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn2)
            Me.columnw2 = New Global.System.Data.DataColumn("w2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnw2)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            ' Only the two address columns reject DBNull. A row from NewdtFUKTIONSTYPParameterRow
            ' whose BusAdress or SubAdress is still unset throws when added, while every other
            ' column may stay DBNull.
            Me.columnBusAdress.AllowDBNull = false
            Me.columnSubAdress.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a new detached typed row carrying the table's schema. The caller fills it and
        ''' must still add it to Rows before it belongs to the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtFUKTIONSTYPParameterRow() As dtFUKTIONSTYPParameterRow
            Return CType(Me.NewRow,dtFUKTIONSTYPParameterRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, which is what makes the rows this table creates instances of
        ''' dtFUKTIONSTYPParameterRow and lets the casts in NewdtFUKTIONSTYPParameterRow and
        ''' AdddtFUKTIONSTYPParameterRow succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtFUKTIONSTYPParameterRow(builder)
        End Function
        
        ''' <summary>
        ''' Gives the base class the row type it uses when it builds row arrays, such as the results
        ''' of Select, so those arrays hold typed rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtFUKTIONSTYPParameterRow)
        End Function
        
        ''' <summary>
        ''' The base call runs first, so handlers of the plain RowChanged event see the change
        ''' before handlers of the typed event. The cast relies on every row having come from
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtFUKTIONSTYPParameterRowChanged(Me, New dtFUKTIONSTYPParameterRowChangeEvent(CType(e.Row,dtFUKTIONSTYPParameterRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Same order for RowChanging: an exception from a base handler propagates before the typed
        ''' event is raised.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtFUKTIONSTYPParameterRowChanging(Me, New dtFUKTIONSTYPParameterRowChangeEvent(CType(e.Row,dtFUKTIONSTYPParameterRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after the base RowDeleted. The row is then in the Deleted state, so a typed
        ''' handler that reads its current values gets a DeletedRowInaccessibleException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtFUKTIONSTYPParameterRowDeleted(Me, New dtFUKTIONSTYPParameterRowChangeEvent(CType(e.Row,dtFUKTIONSTYPParameterRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before the deletion takes effect, so the row's values are still readable here,
        ''' unlike in the RowDeleted handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtFUKTIONSTYPParameterRowDeleting(Me, New dtFUKTIONSTYPParameterRowChangeEvent(CType(e.Row,dtFUKTIONSTYPParameterRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that deletion at once, leaving no Deleted row
        ''' behind as a pending change. Calling the row's Delete method instead keeps the deletion
        ''' pending until changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtFUKTIONSTYPParameterRow(ByVal row As dtFUKTIONSTYPParameterRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the XML schema type that stands for this table. Its sequence is any number of XML
        ''' Schema elements followed by one DiffGram element, and it carries fixed attributes for
        ''' the dataset namespace and this table's type name. It also ensures the dataset's own
        ''' schema is in xs, adding it only when no schema already held for that namespace matches
        ''' it byte for byte.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A separate dataset instance supplies both the namespace for the fixed attribute and
            ' the serializable dataset schema.
            Dim ds As dsFieldCampain = New dsFieldCampain()
            ' This first wildcard accepts zero to unbounded elements from the XML Schema
            ' namespace, with lax validation, so inline schema content may come before the data.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' MinOccurs is 1 and MaxOccurs keeps its default of 1, so exactly one element from the
            ' DiffGram namespace is expected, again validated laxly.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' FixedValue pins the attribute, so the type only matches documents that give this
            ' exact namespace.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            ' Carries the table's class name as a fixed value alongside the namespace.
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtFUKTIONSTYPParameterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The dataset schema is fetched once and either matched against xs or added to it
            ' below.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A duplicate is only possible when xs already holds a schema with the same target
            ' namespace; otherwise control skips straight to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' s1 holds the serialized dataset schema once, while s2 is reused for each
                    ' candidate by being truncated with SetLength(0) before every write.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths cannot match, so the byte loop only runs
                        ' for equal lengths; for example, 400 bytes against 398 moves straight on
                        ' to the next schema.
                        If (s1.Length = s2.Length) Then
                            ' Both streams were just written and sit at their ends, so they are
                            ' rewound before comparing.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads one byte from each stream per step and stops at the first
                            ' differing pair or at the end of s1. For two 400-byte streams
                            ' differing at index 10, the loop exits with s1.Position at 11, which
                            ' is not 400, so the next schema is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match: the schema already in xs
                            ' is kept, and the type is returned without adding the dataset schema
                            ' again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Runs on the early Return as well, so both memory streams are closed on every
                    ' way out of the Try.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema in xs shares the target namespace or none of those matched,
            ' so the dataset schema is registered here.
            xs.Add(dsSchema)
            Return type
        End Function
        
        ''' <summary>
        ''' Shared, so one flag spans all instances of this table class. The ColumnChanging handler
        ''' below only ever sets it to True, so clearing it is up to code that calls the setter.
        ''' </summary>
        Public Shared Property Changed() As Boolean
            Get
                Return m_blnChanged
            End Get
            Set(ByVal value As Boolean)
                m_blnChanged = value
            End Set
        End Property
        
        ''' <summary>
        ''' Handles ColumnChanging, which fires before the proposed value is stored, so the flag is
        ''' already True when ColumnChanged handlers run.
        ''' </summary>
        Private Sub DataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            Changed = true
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtFutherParametersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Creates an empty table named dtFutherParameters. BeginInit and EndInit bracket the
        ''' InitClass call so the column setup completes as a single initialization step.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtFutherParameters"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies an existing table's settings but none of its columns or rows. CaseSensitive,
        ''' Locale and Namespace are copied only when they differ from the source's DataSet, so
        ''' values the source merely inherits from its dataset stay inherited here. table.DataSet
        ''' must not be Nothing, since every comparison reads it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their name strings, so two distinct CultureInfo objects for
            ' the same culture count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, whatever the dataset holds.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base restores schema and rows from info, and InitVars
        ''' then binds the typed column fields, which the base constructor does not set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' BusAdress, SubAdress and Model are column names this table shares with
        ''' dtFUKTIONSTYPParameterDataTable. Like every Column property here, this one returns the
        ''' stored DataColumn field rather than a row value, for use in filters, expressions or
        ''' binding.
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
        Public ReadOnly Property Zcol1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnZcol1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property z1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnz1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property z2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnz2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property h_minColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnh_min
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sigma_hColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsigma_h
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sigma_wColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsigma_w
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IN_PARMAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PARMAX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IN_WEIGHTFLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_WEIGHTFLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IN_MAXOPTITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_MAXOPTIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property W_DEVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnW_DEV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property wthetaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwtheta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property wkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property maxnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaxn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ngsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnngs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmings
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property issedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnissed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LM_maxfunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLM_maxfun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LM_MaxiterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLM_Maxiter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LM_reltolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLM_reltol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LM_abstolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLM_abstol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property INTERPOLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINTERPOL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NDEGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNDEG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nbtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnbt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OPTIMIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTIMI
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the column object itself, not a value; per-row Model values are read through the
        ''' rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted whose changes are not yet
        ''' accepted. Browsable(false) keeps it out of designer property grids.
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
        ''' Typed access by position. An index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException, and the cast relies on the rows having been created by this
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtFutherParametersRow
            Get
                Return CType(Me.Rows(index),dtFutherParametersRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtFutherParametersRowChanging As dtFutherParametersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtFutherParametersRowChanged As dtFutherParametersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtFutherParametersRowDeleting As dtFutherParametersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtFutherParametersRowDeleted As dtFutherParametersRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row the caller built, normally one from this table's NewRow. A row that already
        ''' belongs to a table throws ArgumentException, and a DBNull in a column that rejects it
        ''' throws NoNullAllowedException. Adding raises RowChanging and RowChanged with the Add
        ''' action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtFutherParametersRow(ByVal row As dtFutherParametersRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtHYDFUNC() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtSTATVEC() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtPARVEC() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtEVATH() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtConfig() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtcboModel() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtcboDeterminedWC() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtcboModelParameterDefault() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsFieldCampain = New dsFieldCampain()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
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
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtDevicesDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDevicesRow)
        
        Private columnBusAdress As Global.System.Data.DataColumn
        
        Private columnSubAdress As Global.System.Data.DataColumn
        
        Private columnDeviceName As Global.System.Data.DataColumn
        
        Private columnSerialNumber As Global.System.Data.DataColumn
        
        Private columnSamplelabel As Global.System.Data.DataColumn
        
        Private columnModel As Global.System.Data.DataColumn
        
        Private columnStartMeasurement As Global.System.Data.DataColumn
        
        Private columnStopMeasurement As Global.System.Data.DataColumn
        
        Private columnLastWeightMeasurement As Global.System.Data.DataColumn
        
        Private columnWc_ini As Global.System.Data.DataColumn
        
        Private columnOffsetTension1 As Global.System.Data.DataColumn
        
        Private columnOffsetTension2 As Global.System.Data.DataColumn
        
        Private columnSelectMeasuredValue1 As Global.System.Data.DataColumn
        
        Private columnSelectMeasuredValue2 As Global.System.Data.DataColumn
        
        Private columndeterminedWC As Global.System.Data.DataColumn
        
        Private columnModelParameterDefault As Global.System.Data.DataColumn
        
        Private columnDryWeight As Global.System.Data.DataColumn
        
        Private columnSoilSampleRingWeight As Global.System.Data.DataColumn
        
        Private columnDeviceWeight As Global.System.Data.DataColumn
        
        Private columnOffsetTensionValueNo As Global.System.Data.DataColumn
        
        Private columnStartWeightCalculated As Global.System.Data.DataColumn
        
        Private columnSoilSampleRingVolume As Global.System.Data.DataColumn
        
        Private columnSoilDryWeight As Global.System.Data.DataColumn
        
        Private columnOffsetScalesValueNo As Global.System.Data.DataColumn
        
        Private Shared m_blnChanged As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtDevices"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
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
        Public ReadOnly Property DeviceNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeviceName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SerialNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SamplelabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSamplelabel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StartMeasurementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartMeasurement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StopMeasurementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStopMeasurement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LastWeightMeasurementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastWeightMeasurement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Wc_iniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWc_ini
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OffsetTension1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetTension1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OffsetTension2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetTension2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SelectMeasuredValue1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelectMeasuredValue1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SelectMeasuredValue2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelectMeasuredValue2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property determinedWCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeterminedWC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModelParameterDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelParameterDefault
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DryWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDryWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SoilSampleRingWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSampleRingWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DeviceWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeviceWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OffsetTensionValueNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetTensionValueNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StartWeightCalculatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartWeightCalculated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SoilSampleRingVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSampleRingVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SoilDryWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilDryWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OffsetScalesValueNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOffsetScalesValueNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public Overloads ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtDevicesRow
            Get
                Return CType(Me.Rows(index),dtDevicesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDevicesRowChanging As dtDevicesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDevicesRowChanged As dtDevicesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDevicesRowDeleting As dtDevicesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtDevicesRowDeleted As dtDevicesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtDevicesRow(ByVal row As dtDevicesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtDevicesRow(ByVal BusAdress As Byte, ByVal SubAdress As Byte, ByVal DeviceName As String, ByVal SerialNumber As String, ByVal Samplelabel As String, ByVal Model As Integer, ByVal StartMeasurement As Date, ByVal StopMeasurement As Date, ByVal LastWeightMeasurement As Date, ByVal Wc_ini As Double, ByVal OffsetTension1 As Single, ByVal OffsetTension2 As Single, ByVal SelectMeasuredValue1 As Date, ByVal SelectMeasuredValue2 As Date, ByVal determinedWC As Byte, ByVal ModelParameterDefault As Byte, ByVal DryWeight As Byte, ByVal SoilSampleRingWeight As Single, ByVal DeviceWeight As Single, ByVal OffsetTensionValueNo As Integer, ByVal StartWeightCalculated As Boolean, ByVal SoilSampleRingVolume As Single, ByVal SoilDryWeight As Single, ByVal OffsetScalesValueNo As Integer) As dtDevicesRow
            Dim rowdtDevicesRow As dtDevicesRow = CType(Me.NewRow,dtDevicesRow)
            Dim columnValuesArray() As Object = New Object() {BusAdress, SubAdress, DeviceName, SerialNumber, Samplelabel, Model, StartMeasurement, StopMeasurement, LastWeightMeasurement, Wc_ini, OffsetTension1, OffsetTension2, SelectMeasuredValue1, SelectMeasuredValue2, determinedWC, ModelParameterDefault, DryWeight, SoilSampleRingWeight, DeviceWeight, OffsetTensionValueNo, StartWeightCalculated, SoilSampleRingVolume, SoilDryWeight, OffsetScalesValueNo}
            rowdtDevicesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtDevicesRow)
            Return rowdtDevicesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtDevicesDataTable = CType(MyBase.Clone,dtDevicesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtDevicesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBusAdress = MyBase.Columns("BusAdress")
            Me.columnSubAdress = MyBase.Columns("SubAdress")
            Me.columnDeviceName = MyBase.Columns("DeviceName")
            Me.columnSerialNumber = MyBase.Columns("SerialNumber")
            Me.columnSamplelabel = MyBase.Columns("Samplelabel")
            Me.columnModel = MyBase.Columns("Model")
            Me.columnStartMeasurement = MyBase.Columns("StartMeasurement")
            Me.columnStopMeasurement = MyBase.Columns("StopMeasurement")
            Me.columnLastWeightMeasurement = MyBase.Columns("LastWeightMeasurement")
            Me.columnWc_ini = MyBase.Columns("Wc_ini")
            Me.columnOffsetTension1 = MyBase.Columns("OffsetTension1")
            Me.columnOffsetTension2 = MyBase.Columns("OffsetTension2")
            Me.columnSelectMeasuredValue1 = MyBase.Columns("SelectMeasuredValue1")
            Me.columnSelectMeasuredValue2 = MyBase.Columns("SelectMeasuredValue2")
            Me.columndeterminedWC = MyBase.Columns("determinedWC")
            Me.columnModelParameterDefault = MyBase.Columns("ModelParameterDefault")
            Me.columnDryWeight = MyBase.Columns("DryWeight")
            Me.columnSoilSampleRingWeight = MyBase.Columns("SoilSampleRingWeight")
            Me.columnDeviceWeight = MyBase.Columns("DeviceWeight")
            Me.columnOffsetTensionValueNo = MyBase.Columns("OffsetTensionValueNo")
            Me.columnStartWeightCalculated = MyBase.Columns("StartWeightCalculated")
            Me.columnSoilSampleRingVolume = MyBase.Columns("SoilSampleRingVolume")
            Me.columnSoilDryWeight = MyBase.Columns("SoilDryWeight")
            Me.columnOffsetScalesValueNo = MyBase.Columns("OffsetScalesValueNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBusAdress = New Global.System.Data.DataColumn("BusAdress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusAdress)
            Me.columnSubAdress = New Global.System.Data.DataColumn("SubAdress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubAdress)
            Me.columnDeviceName = New Global.System.Data.DataColumn("DeviceName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeviceName)
            Me.columnSerialNumber = New Global.System.Data.DataColumn("SerialNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNumber)
            Me.columnSamplelabel = New Global.System.Data.DataColumn("Samplelabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSamplelabel)
            Me.columnModel = New Global.System.Data.DataColumn("Model", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel)
            Me.columnStartMeasurement = New Global.System.Data.DataColumn("StartMeasurement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartMeasurement)
            Me.columnStopMeasurement = New Global.System.Data.DataColumn("StopMeasurement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStopMeasurement)
            Me.columnLastWeightMeasurement = New Global.System.Data.DataColumn("LastWeightMeasurement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastWeightMeasurement)
            Me.columnWc_ini = New Global.System.Data.DataColumn("Wc_ini", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWc_ini)
            Me.columnOffsetTension1 = New Global.System.Data.DataColumn("OffsetTension1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffsetTension1)
            Me.columnOffsetTension2 = New Global.System.Data.DataColumn("OffsetTension2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffsetTension2)
            Me.columnSelectMeasuredValue1 = New Global.System.Data.DataColumn("SelectMeasuredValue1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelectMeasuredValue1)
            Me.columnSelectMeasuredValue2 = New Global.System.Data.DataColumn("SelectMeasuredValue2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelectMeasuredValue2)
            Me.columndeterminedWC = New Global.System.Data.DataColumn("determinedWC", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeterminedWC)
            Me.columnModelParameterDefault = New Global.System.Data.DataColumn("ModelParameterDefault", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelParameterDefault)
            Me.columnDryWeight = New Global.System.Data.DataColumn("DryWeight", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDryWeight)
            Me.columnSoilSampleRingWeight = New Global.System.Data.DataColumn("SoilSampleRingWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSampleRingWeight)
            Me.columnDeviceWeight = New Global.System.Data.DataColumn("DeviceWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeviceWeight)
            Me.columnOffsetTensionValueNo = New Global.System.Data.DataColumn("OffsetTensionValueNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffsetTensionValueNo)
            Me.columnStartWeightCalculated = New Global.System.Data.DataColumn("StartWeightCalculated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartWeightCalculated)
            Me.columnSoilSampleRingVolume = New Global.System.Data.DataColumn("SoilSampleRingVolume", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSampleRingVolume)
            Me.columnSoilDryWeight = New Global.System.Data.DataColumn("SoilDryWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilDryWeight)
            Me.columnOffsetScalesValueNo = New Global.System.Data.DataColumn("OffsetScalesValueNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOffsetScalesValueNo)
            Me.columnBusAdress.AllowDBNull = false
            Me.columnSubAdress.AllowDBNull = false
            Me.columnDeviceName.ReadOnly = true
            Me.columnSerialNumber.ReadOnly = true
            Me.columnOffsetTension1.DefaultValue = CType(0,Single)
            Me.columnOffsetTension2.DefaultValue = CType(0,Single)
            Me.columnStartWeightCalculated.AllowDBNull = false
            Me.columnStartWeightCalculated.DefaultValue = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtDevicesRow() As dtDevicesRow
            Return CType(Me.NewRow,dtDevicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtDevicesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtDevicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtDevicesRowChanged(Me, New dtDevicesRowChangeEvent(CType(e.Row,dtDevicesRow), e.Action))
        End Sub
        
    End Class
    
End Class

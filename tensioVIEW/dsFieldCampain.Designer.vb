'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFieldCampain"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    Private tabledtDevices As dtDevicesDataTable
    
    Private tabledtMKValues As dtMKValuesDataTable
    
    Private tabledtScalesValues As dtScalesValuesDataTable
    
    Private tabledtFUKTIONSTYPParameterBoolean As dtFUKTIONSTYPParameterBooleanDataTable
    
    Private tabledtFUKTIONSTYPParameter As dtFUKTIONSTYPParameterDataTable
    
    Private tabledtFutherParameters As dtFutherParametersDataTable
    
    Private tabledtEVAK As dtEVAKDataTable
    
    Private tabledtHYDFUNC As dtHYDFUNCDataTable
    
    Private tabledtSTATVEC As dtSTATVECDataTable
    
    Private tabledtPARVEC As dtPARVECDataTable
    
    Private tabledtEVATH As dtEVATHDataTable
    
    Private tabledtConfig As dtConfigDataTable
    
    Private tabledtcboModel As dtcboModelDataTable
    
    Private tabledtcboDeterminedWC As dtcboDeterminedWCDataTable
    
    Private tabledtcboModelParameterDefault As dtcboModelParameterDefaultDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtDevices")) Is Nothing) Then
                MyBase.Tables.Add(New dtDevicesDataTable(ds.Tables("dtDevices")))
            End If
            If (Not (ds.Tables("dtMKValues")) Is Nothing) Then
                MyBase.Tables.Add(New dtMKValuesDataTable(ds.Tables("dtMKValues")))
            End If
            If (Not (ds.Tables("dtScalesValues")) Is Nothing) Then
                MyBase.Tables.Add(New dtScalesValuesDataTable(ds.Tables("dtScalesValues")))
            End If
            If (Not (ds.Tables("dtFUKTIONSTYPParameterBoolean")) Is Nothing) Then
                MyBase.Tables.Add(New dtFUKTIONSTYPParameterBooleanDataTable(ds.Tables("dtFUKTIONSTYPParameterBoolean")))
            End If
            If (Not (ds.Tables("dtFUKTIONSTYPParameter")) Is Nothing) Then
                MyBase.Tables.Add(New dtFUKTIONSTYPParameterDataTable(ds.Tables("dtFUKTIONSTYPParameter")))
            End If
            If (Not (ds.Tables("dtFutherParameters")) Is Nothing) Then
                MyBase.Tables.Add(New dtFutherParametersDataTable(ds.Tables("dtFutherParameters")))
            End If
            If (Not (ds.Tables("dtEVAK")) Is Nothing) Then
                MyBase.Tables.Add(New dtEVAKDataTable(ds.Tables("dtEVAK")))
            End If
            If (Not (ds.Tables("dtHYDFUNC")) Is Nothing) Then
                MyBase.Tables.Add(New dtHYDFUNCDataTable(ds.Tables("dtHYDFUNC")))
            End If
            If (Not (ds.Tables("dtSTATVEC")) Is Nothing) Then
                MyBase.Tables.Add(New dtSTATVECDataTable(ds.Tables("dtSTATVEC")))
            End If
            If (Not (ds.Tables("dtPARVEC")) Is Nothing) Then
                MyBase.Tables.Add(New dtPARVECDataTable(ds.Tables("dtPARVEC")))
            End If
            If (Not (ds.Tables("dtEVATH")) Is Nothing) Then
                MyBase.Tables.Add(New dtEVATHDataTable(ds.Tables("dtEVATH")))
            End If
            If (Not (ds.Tables("dtConfig")) Is Nothing) Then
                MyBase.Tables.Add(New dtConfigDataTable(ds.Tables("dtConfig")))
            End If
            If (Not (ds.Tables("dtcboModel")) Is Nothing) Then
                MyBase.Tables.Add(New dtcboModelDataTable(ds.Tables("dtcboModel")))
            End If
            If (Not (ds.Tables("dtcboDeterminedWC")) Is Nothing) Then
                MyBase.Tables.Add(New dtcboDeterminedWCDataTable(ds.Tables("dtcboDeterminedWC")))
            End If
            If (Not (ds.Tables("dtcboModelParameterDefault")) Is Nothing) Then
                MyBase.Tables.Add(New dtcboModelParameterDefaultDataTable(ds.Tables("dtcboModelParameterDefault")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtDevices() As dtDevicesDataTable
        Get
            Return Me.tabledtDevices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtMKValues() As dtMKValuesDataTable
        Get
            Return Me.tabledtMKValues
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtScalesValues() As dtScalesValuesDataTable
        Get
            Return Me.tabledtScalesValues
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtFUKTIONSTYPParameterBoolean() As dtFUKTIONSTYPParameterBooleanDataTable
        Get
            Return Me.tabledtFUKTIONSTYPParameterBoolean
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtFUKTIONSTYPParameter() As dtFUKTIONSTYPParameterDataTable
        Get
            Return Me.tabledtFUKTIONSTYPParameter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtFutherParameters() As dtFutherParametersDataTable
        Get
            Return Me.tabledtFutherParameters
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEVAK() As dtEVAKDataTable
        Get
            Return Me.tabledtEVAK
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtHYDFUNC() As dtHYDFUNCDataTable
        Get
            Return Me.tabledtHYDFUNC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtSTATVEC() As dtSTATVECDataTable
        Get
            Return Me.tabledtSTATVEC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtPARVEC() As dtPARVECDataTable
        Get
            Return Me.tabledtPARVEC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtEVATH() As dtEVATHDataTable
        Get
            Return Me.tabledtEVATH
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtConfig() As dtConfigDataTable
        Get
            Return Me.tabledtConfig
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtcboModel() As dtcboModelDataTable
        Get
            Return Me.tabledtcboModel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtcboDeterminedWC() As dtcboDeterminedWCDataTable
        Get
            Return Me.tabledtcboDeterminedWC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtcboModelParameterDefault() As dtcboModelParameterDefaultDataTable
        Get
            Return Me.tabledtcboModelParameterDefault
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsFieldCampain = CType(MyBase.Clone,dsFieldCampain)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtDevices")) Is Nothing) Then
                MyBase.Tables.Add(New dtDevicesDataTable(ds.Tables("dtDevices")))
            End If
            If (Not (ds.Tables("dtMKValues")) Is Nothing) Then
                MyBase.Tables.Add(New dtMKValuesDataTable(ds.Tables("dtMKValues")))
            End If
            If (Not (ds.Tables("dtScalesValues")) Is Nothing) Then
                MyBase.Tables.Add(New dtScalesValuesDataTable(ds.Tables("dtScalesValues")))
            End If
            If (Not (ds.Tables("dtFUKTIONSTYPParameterBoolean")) Is Nothing) Then
                MyBase.Tables.Add(New dtFUKTIONSTYPParameterBooleanDataTable(ds.Tables("dtFUKTIONSTYPParameterBoolean")))
            End If
            If (Not (ds.Tables("dtFUKTIONSTYPParameter")) Is Nothing) Then
                MyBase.Tables.Add(New dtFUKTIONSTYPParameterDataTable(ds.Tables("dtFUKTIONSTYPParameter")))
            End If
            If (Not (ds.Tables("dtFutherParameters")) Is Nothing) Then
                MyBase.Tables.Add(New dtFutherParametersDataTable(ds.Tables("dtFutherParameters")))
            End If
            If (Not (ds.Tables("dtEVAK")) Is Nothing) Then
                MyBase.Tables.Add(New dtEVAKDataTable(ds.Tables("dtEVAK")))
            End If
            If (Not (ds.Tables("dtHYDFUNC")) Is Nothing) Then
                MyBase.Tables.Add(New dtHYDFUNCDataTable(ds.Tables("dtHYDFUNC")))
            End If
            If (Not (ds.Tables("dtSTATVEC")) Is Nothing) Then
                MyBase.Tables.Add(New dtSTATVECDataTable(ds.Tables("dtSTATVEC")))
            End If
            If (Not (ds.Tables("dtPARVEC")) Is Nothing) Then
                MyBase.Tables.Add(New dtPARVECDataTable(ds.Tables("dtPARVEC")))
            End If
            If (Not (ds.Tables("dtEVATH")) Is Nothing) Then
                MyBase.Tables.Add(New dtEVATHDataTable(ds.Tables("dtEVATH")))
            End If
            If (Not (ds.Tables("dtConfig")) Is Nothing) Then
                MyBase.Tables.Add(New dtConfigDataTable(ds.Tables("dtConfig")))
            End If
            If (Not (ds.Tables("dtcboModel")) Is Nothing) Then
                MyBase.Tables.Add(New dtcboModelDataTable(ds.Tables("dtcboModel")))
            End If
            If (Not (ds.Tables("dtcboDeterminedWC")) Is Nothing) Then
                MyBase.Tables.Add(New dtcboDeterminedWCDataTable(ds.Tables("dtcboDeterminedWC")))
            End If
            If (Not (ds.Tables("dtcboModelParameterDefault")) Is Nothing) Then
                MyBase.Tables.Add(New dtcboModelParameterDefaultDataTable(ds.Tables("dtcboModelParameterDefault")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabledtDevices = CType(MyBase.Tables("dtDevices"),dtDevicesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtDevices) Is Nothing) Then
                Me.tabledtDevices.InitVars
            End If
        End If
        Me.tabledtMKValues = CType(MyBase.Tables("dtMKValues"),dtMKValuesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtMKValues) Is Nothing) Then
                Me.tabledtMKValues.InitVars
            End If
        End If
        Me.tabledtScalesValues = CType(MyBase.Tables("dtScalesValues"),dtScalesValuesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtScalesValues) Is Nothing) Then
                Me.tabledtScalesValues.InitVars
            End If
        End If
        Me.tabledtFUKTIONSTYPParameterBoolean = CType(MyBase.Tables("dtFUKTIONSTYPParameterBoolean"),dtFUKTIONSTYPParameterBooleanDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtFUKTIONSTYPParameterBoolean) Is Nothing) Then
                Me.tabledtFUKTIONSTYPParameterBoolean.InitVars
            End If
        End If
        Me.tabledtFUKTIONSTYPParameter = CType(MyBase.Tables("dtFUKTIONSTYPParameter"),dtFUKTIONSTYPParameterDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtFUKTIONSTYPParameter) Is Nothing) Then
                Me.tabledtFUKTIONSTYPParameter.InitVars
            End If
        End If
        Me.tabledtFutherParameters = CType(MyBase.Tables("dtFutherParameters"),dtFutherParametersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtFutherParameters) Is Nothing) Then
                Me.tabledtFutherParameters.InitVars
            End If
        End If
        Me.tabledtEVAK = CType(MyBase.Tables("dtEVAK"),dtEVAKDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEVAK) Is Nothing) Then
                Me.tabledtEVAK.InitVars
            End If
        End If
        Me.tabledtHYDFUNC = CType(MyBase.Tables("dtHYDFUNC"),dtHYDFUNCDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtHYDFUNC) Is Nothing) Then
                Me.tabledtHYDFUNC.InitVars
            End If
        End If
        Me.tabledtSTATVEC = CType(MyBase.Tables("dtSTATVEC"),dtSTATVECDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtSTATVEC) Is Nothing) Then
                Me.tabledtSTATVEC.InitVars
            End If
        End If
        Me.tabledtPARVEC = CType(MyBase.Tables("dtPARVEC"),dtPARVECDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtPARVEC) Is Nothing) Then
                Me.tabledtPARVEC.InitVars
            End If
        End If
        Me.tabledtEVATH = CType(MyBase.Tables("dtEVATH"),dtEVATHDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtEVATH) Is Nothing) Then
                Me.tabledtEVATH.InitVars
            End If
        End If
        Me.tabledtConfig = CType(MyBase.Tables("dtConfig"),dtConfigDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtConfig) Is Nothing) Then
                Me.tabledtConfig.InitVars
            End If
        End If
        Me.tabledtcboModel = CType(MyBase.Tables("dtcboModel"),dtcboModelDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtcboModel) Is Nothing) Then
                Me.tabledtcboModel.InitVars
            End If
        End If
        Me.tabledtcboDeterminedWC = CType(MyBase.Tables("dtcboDeterminedWC"),dtcboDeterminedWCDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtcboDeterminedWC) Is Nothing) Then
                Me.tabledtcboDeterminedWC.InitVars
            End If
        End If
        Me.tabledtcboModelParameterDefault = CType(MyBase.Tables("dtcboModelParameterDefault"),dtcboModelParameterDefaultDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtcboModelParameterDefault) Is Nothing) Then
                Me.tabledtcboModelParameterDefault.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsFieldCampain"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFieldCampain.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtDevices = New dtDevicesDataTable()
        MyBase.Tables.Add(Me.tabledtDevices)
        Me.tabledtMKValues = New dtMKValuesDataTable()
        MyBase.Tables.Add(Me.tabledtMKValues)
        Me.tabledtScalesValues = New dtScalesValuesDataTable()
        MyBase.Tables.Add(Me.tabledtScalesValues)
        Me.tabledtFUKTIONSTYPParameterBoolean = New dtFUKTIONSTYPParameterBooleanDataTable()
        MyBase.Tables.Add(Me.tabledtFUKTIONSTYPParameterBoolean)
        Me.tabledtFUKTIONSTYPParameter = New dtFUKTIONSTYPParameterDataTable()
        MyBase.Tables.Add(Me.tabledtFUKTIONSTYPParameter)
        Me.tabledtFutherParameters = New dtFutherParametersDataTable()
        MyBase.Tables.Add(Me.tabledtFutherParameters)
        Me.tabledtEVAK = New dtEVAKDataTable()
        MyBase.Tables.Add(Me.tabledtEVAK)
        Me.tabledtHYDFUNC = New dtHYDFUNCDataTable()
        MyBase.Tables.Add(Me.tabledtHYDFUNC)
        Me.tabledtSTATVEC = New dtSTATVECDataTable()
        MyBase.Tables.Add(Me.tabledtSTATVEC)
        Me.tabledtPARVEC = New dtPARVECDataTable()
        MyBase.Tables.Add(Me.tabledtPARVEC)
        Me.tabledtEVATH = New dtEVATHDataTable()
        MyBase.Tables.Add(Me.tabledtEVATH)
        Me.tabledtConfig = New dtConfigDataTable()
        MyBase.Tables.Add(Me.tabledtConfig)
        Me.tabledtcboModel = New dtcboModelDataTable()
        MyBase.Tables.Add(Me.tabledtcboModel)
        Me.tabledtcboDeterminedWC = New dtcboDeterminedWCDataTable()
        MyBase.Tables.Add(Me.tabledtcboDeterminedWC)
        Me.tabledtcboModelParameterDefault = New dtcboModelParameterDefaultDataTable()
        MyBase.Tables.Add(Me.tabledtcboModelParameterDefault)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtDevices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtMKValues() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtScalesValues() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtFUKTIONSTYPParameterBoolean() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtFUKTIONSTYPParameter() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtFutherParameters() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedtEVAK() As Boolean
        Return false
    End Function
    
End Class

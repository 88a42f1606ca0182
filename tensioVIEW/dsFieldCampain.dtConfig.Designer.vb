Option Strict Off
Option Explicit On

Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtConfigDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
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
        Public ReadOnly Property VersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Einheit_TensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit_Tension
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Einheit_LeitfähigkeitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit_Leitfähigkeit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Einheit_MatrixpotentialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit_Matrixpotential
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Einheit_SkalierungMatrixpotentialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit_SkalierungMatrixpotential
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Einheit_SkalierungLeitfähigkeitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit_SkalierungLeitfähigkeit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Interval_MessungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterval_Messung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Interval_WägungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterval_Wägung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OneDeviceModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOneDeviceMode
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
        Public ReadOnly Property Export_DateiformatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Dateiformat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Dateinomenklatur_Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Dateinomenklatur_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_VerzeichnisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Verzeichnis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Felder_Daten_MesswerteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Felder_Daten_Messwerte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Felder_Daten_ErgebnisseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Felder_Daten_Ergebnisse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Felder_Diagramm_TensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Felder_Diagramm_Tension
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Felder_Diagramm_GewichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Felder_Diagramm_Gewicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Felder_Diagramm_RetentionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Felder_Diagramm_Retention
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Export_Felder_Diagramm_LeitfähigkeitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExport_Felder_Diagramm_Leitfähigkeit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtConfigRow
            Get
                Return CType(Me.Rows(index),dtConfigRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtConfigRowChanging As dtConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtConfigRowChanged As dtConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtConfigRowDeleting As dtConfigRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dtConfigRowDeleted As dtConfigRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AdddtConfigRow(ByVal row As dtConfigRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AdddtConfigRow(ByVal Version As Byte, ByVal Einheit_Tension As String, ByVal Einheit_Leitfähigkeit As String, ByVal Einheit_Matrixpotential As String, ByVal Einheit_SkalierungMatrixpotential As String, ByVal Einheit_SkalierungLeitfähigkeit As String, ByVal Interval_Messung As Date, ByVal Interval_Wägung As Date, ByVal OneDeviceMode As Boolean, ByVal StartMeasurement As Date, ByVal StopMeasurement As Date, ByVal Export_Dateiformat As String, ByVal Export_Dateinomenklatur_ As String, ByVal Export_Verzeichnis As Boolean, ByVal Export_Felder_Daten_Messwerte As String, ByVal Export_Felder_Daten_Ergebnisse As Boolean, ByVal Export_Felder_Diagramm_Tension As Boolean, ByVal Export_Felder_Diagramm_Gewicht As Boolean, ByVal Export_Felder_Diagramm_Retention As Boolean, ByVal Export_Felder_Diagramm_Leitfähigkeit As Boolean) As dtConfigRow
            Dim rowdtConfigRow As dtConfigRow = CType(Me.NewRow,dtConfigRow)
            Dim columnValuesArray() As Object = New Object() {Version, Einheit_Tension, Einheit_Leitfähigkeit, Einheit_Matrixpotential, Einheit_SkalierungMatrixpotential, Einheit_SkalierungLeitfähigkeit, Interval_Messung, Interval_Wägung, OneDeviceMode, StartMeasurement, StopMeasurement, Export_Dateiformat, Export_Dateinomenklatur_, Export_Verzeichnis, Export_Felder_Daten_Messwerte, Export_Felder_Daten_Ergebnisse, Export_Felder_Diagramm_Tension, Export_Felder_Diagramm_Gewicht, Export_Felder_Diagramm_Retention, Export_Felder_Diagramm_Leitfähigkeit}
            rowdtConfigRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtConfigRow)
            Return rowdtConfigRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtConfigDataTable = CType(MyBase.Clone,dtConfigDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtConfigDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnVersion = MyBase.Columns("Version")
            Me.columnEinheit_Tension = MyBase.Columns("Einheit_Tension")
            Me.columnEinheit_Leitfähigkeit = MyBase.Columns("Einheit_Leitfähigkeit")
            Me.columnEinheit_Matrixpotential = MyBase.Columns("Einheit_Matrixpotential")
            Me.columnEinheit_SkalierungMatrixpotential = MyBase.Columns("Einheit_SkalierungMatrixpotential")
            Me.columnEinheit_SkalierungLeitfähigkeit = MyBase.Columns("Einheit_SkalierungLeitfähigkeit")
            Me.columnInterval_Messung = MyBase.Columns("Interval_Messung")
            Me.columnInterval_Wägung = MyBase.Columns("Interval_Wägung")
            Me.columnOneDeviceMode = MyBase.Columns("OneDeviceMode")
            Me.columnStartMeasurement = MyBase.Columns("StartMeasurement")
            Me.columnStopMeasurement = MyBase.Columns("StopMeasurement")
            Me.columnExport_Dateiformat = MyBase.Columns("Export_Dateiformat")
            Me.columnExport_Dateinomenklatur_ = MyBase.Columns("Export_Dateinomenklatur ")
            Me.columnExport_Verzeichnis = MyBase.Columns("Export_Verzeichnis")
            Me.columnExport_Felder_Daten_Messwerte = MyBase.Columns("Export_Felder_Daten_Messwerte")
            Me.columnExport_Felder_Daten_Ergebnisse = MyBase.Columns("Export_Felder_Daten_Ergebnisse")
            Me.columnExport_Felder_Diagramm_Tension = MyBase.Columns("Export_Felder_Diagramm_Tension")
            Me.columnExport_Felder_Diagramm_Gewicht = MyBase.Columns("Export_Felder_Diagramm_Gewicht")
            Me.columnExport_Felder_Diagramm_Retention = MyBase.Columns("Export_Felder_Diagramm_Retention")
            Me.columnExport_Felder_Diagramm_Leitfähigkeit = MyBase.Columns("Export_Felder_Diagramm_Leitfähigkeit")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnVersion = New Global.System.Data.DataColumn("Version", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersion)
            Me.columnEinheit_Tension = New Global.System.Data.DataColumn("Einheit_Tension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit_Tension)
            Me.columnEinheit_Leitfähigkeit = New Global.System.Data.DataColumn("Einheit_Leitfähigkeit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit_Leitfähigkeit)
            Me.columnEinheit_Matrixpotential = New Global.System.Data.DataColumn("Einheit_Matrixpotential", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit_Matrixpotential)
            Me.columnEinheit_SkalierungMatrixpotential = New Global.System.Data.DataColumn("Einheit_SkalierungMatrixpotential", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit_SkalierungMatrixpotential)
            Me.columnEinheit_SkalierungLeitfähigkeit = New Global.System.Data.DataColumn("Einheit_SkalierungLeitfähigkeit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit_SkalierungLeitfähigkeit)
            Me.columnInterval_Messung = New Global.System.Data.DataColumn("Interval_Messung", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterval_Messung)
            Me.columnInterval_Wägung = New Global.System.Data.DataColumn("Interval_Wägung", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterval_Wägung)
            Me.columnOneDeviceMode = New Global.System.Data.DataColumn("OneDeviceMode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOneDeviceMode)
            Me.columnStartMeasurement = New Global.System.Data.DataColumn("StartMeasurement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartMeasurement)
            Me.columnStopMeasurement = New Global.System.Data.DataColumn("StopMeasurement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStopMeasurement)
            Me.columnExport_Dateiformat = New Global.System.Data.DataColumn("Export_Dateiformat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Dateiformat)
            Me.columnExport_Dateinomenklatur_ = New Global.System.Data.DataColumn("Export_Dateinomenklatur ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Dateinomenklatur_)
            Me.columnExport_Verzeichnis = New Global.System.Data.DataColumn("Export_Verzeichnis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Verzeichnis)
            Me.columnExport_Felder_Daten_Messwerte = New Global.System.Data.DataColumn("Export_Felder_Daten_Messwerte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Felder_Daten_Messwerte)
            Me.columnExport_Felder_Daten_Ergebnisse = New Global.System.Data.DataColumn("Export_Felder_Daten_Ergebnisse", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Felder_Daten_Ergebnisse)
            Me.columnExport_Felder_Diagramm_Tension = New Global.System.Data.DataColumn("Export_Felder_Diagramm_Tension", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Felder_Diagramm_Tension)
            Me.columnExport_Felder_Diagramm_Gewicht = New Global.System.Data.DataColumn("Export_Felder_Diagramm_Gewicht", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Felder_Diagramm_Gewicht)
            Me.columnExport_Felder_Diagramm_Retention = New Global.System.Data.DataColumn("Export_Felder_Diagramm_Retention", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Felder_Diagramm_Retention)
            Me.columnExport_Felder_Diagramm_Leitfähigkeit = New Global.System.Data.DataColumn("Export_Felder_Diagramm_Leitfähigkeit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExport_Felder_Diagramm_Leitfähigkeit)
            Me.columnVersion.DefaultValue = CType(0,Byte)
            Me.columnEinheit_Tension.DefaultValue = CType("0",String)
            Me.columnEinheit_Leitfähigkeit.DefaultValue = CType("0",String)
            Me.columnEinheit_Matrixpotential.DefaultValue = CType("0",String)
            Me.columnEinheit_SkalierungMatrixpotential.DefaultValue = CType("0",String)
            Me.columnExport_Verzeichnis.Caption = "Export_Verzeichnis"
            Me.columnExport_Felder_Daten_Ergebnisse.Caption = "Export_Felder_Daten_Ergebnisse"
            Me.columnExport_Felder_Diagramm_Tension.Caption = "Export_Felder_Diagramm_Tension"
            Me.columnExport_Felder_Diagramm_Gewicht.Caption = "Export_Felder_Diagramm_Gewicht"
            Me.columnExport_Felder_Diagramm_Retention.Caption = "Export_Felder_Diagramm_Retention"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewdtConfigRow() As dtConfigRow
            Return CType(Me.NewRow,dtConfigRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtConfigRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtConfigRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtConfigRowChangedEvent) Is Nothing) Then
                RaiseEvent dtConfigRowChanged(Me, New dtConfigRowChangeEvent(CType(e.Row,dtConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtConfigRowChangingEvent) Is Nothing) Then
                RaiseEvent dtConfigRowChanging(Me, New dtConfigRowChangeEvent(CType(e.Row,dtConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtConfigRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtConfigRowDeleted(Me, New dtConfigRowChangeEvent(CType(e.Row,dtConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtConfigRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtConfigRowDeleting(Me, New dtConfigRowChangeEvent(CType(e.Row,dtConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovedtConfigRow(ByVal row As dtConfigRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "dtConfigDataTable"
            type.Attributes.Add(attribute2)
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
        
        Public Shared Property Changed() As Boolean
            Get
                Return m_blnChanged
            End Get
            Set(ByVal value As Boolean)
                m_blnChanged = value
            End Set
        End Property
        
        Private Sub DataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            Changed = True
        End Sub
        
        Private Sub dtConfigDataTable_dtConfigRowChanging(ByVal sender As Object, ByVal e As dtConfigRowChangeEvent) Handles Me.dtConfigRowChanging
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtcboModelDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnModelID As Global.System.Data.DataColumn
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMfrGaugeData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsMfrGaugeData
    Inherits Global.System.Data.DataSet
    
    Private tableMfrGaugeData As MfrGaugeDataDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            If (Not (ds.Tables("MfrGaugeData")) Is Nothing) Then
                MyBase.Tables.Add(New MfrGaugeDataDataTable(ds.Tables("MfrGaugeData")))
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MfrGaugeData() As MfrGaugeDataDataTable
        Get
            Return Me.tableMfrGaugeData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsMfrGaugeData = CType(MyBase.Clone,dsMfrGaugeData)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("MfrGaugeData")) Is Nothing) Then
                MyBase.Tables.Add(New MfrGaugeDataDataTable(ds.Tables("MfrGaugeData")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableMfrGaugeData = CType(MyBase.Tables("MfrGaugeData"),MfrGaugeDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMfrGaugeData) Is Nothing) Then
                Me.tableMfrGaugeData.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsMfrGaugeData"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsMfrGaugeData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableMfrGaugeData = New MfrGaugeDataDataTable()
        MyBase.Tables.Add(Me.tableMfrGaugeData)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMfrGaugeData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsMfrGaugeData = New dsMfrGaugeData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub MfrGaugeDataRowChangeEventHandler(ByVal sender As Object, ByVal e As MfrGaugeDataRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class MfrGaugeDataDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnAircraftID As Global.System.Data.DataColumn
        
        Private columnColor0 As Global.System.Data.DataColumn
        
        Private columnColor1 As Global.System.Data.DataColumn
        
        Private columnColor2 As Global.System.Data.DataColumn
        
        Private columnColor3 As Global.System.Data.DataColumn
        
        Private columnColor4 As Global.System.Data.DataColumn
        
        Private columnColor5 As Global.System.Data.DataColumn
        
        Private columnDataIdx As Global.System.Data.DataColumn
        
        Private columnDate_Time As Global.System.Data.DataColumn
        
        Private columnDisplayIdx As Global.System.Data.DataColumn
        
        Private columnDpLocation As Global.System.Data.DataColumn
        
        Private columnGuageID As Global.System.Data.DataColumn
        
        Private columnHighAlarm As Global.System.Data.DataColumn
        
        Private columnHighAlarmPrimary As Global.System.Data.DataColumn
        
        Private columnLabel As Global.System.Data.DataColumn
        
        Private columnLast_Edited_By As Global.System.Data.DataColumn
        
        Private columnLimit0 As Global.System.Data.DataColumn
        
        Private columnLimit1 As Global.System.Data.DataColumn
        
        Private columnLimit2 As Global.System.Data.DataColumn
        
        Private columnLimit3 As Global.System.Data.DataColumn
        
        Private columnLimit4 As Global.System.Data.DataColumn
        
        Private columnLimit5 As Global.System.Data.DataColumn
        
        Private columnLimitCnt As Global.System.Data.DataColumn
        
        Private columnLimitIdx As Global.System.Data.DataColumn
        
        Private columnLowAlarm As Global.System.Data.DataColumn
        
        Private columnLowAlarmPrimary As Global.System.Data.DataColumn
        
        Private columnUnits As Global.System.Data.DataColumn
        
        Private columnUseAllBands As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MfrGaugeData"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AircraftIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAircraftID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Color0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Color1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Color2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Color3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Color4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Color5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataIdxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataIdx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Date_TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate_Time
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DisplayIdxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayIdx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DpLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDpLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GuageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGuageID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HighAlarmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHighAlarm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HighAlarmPrimaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHighAlarmPrimary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLabel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Edited_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Edited_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Limit0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimit0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Limit1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimit1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Limit2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimit2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Limit3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimit3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Limit4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimit4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Limit5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimit5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LimitCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimitCnt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LimitIdxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLimitIdx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LowAlarmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLowAlarm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LowAlarmPrimaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLowAlarmPrimary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnits
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UseAllBandsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseAllBands
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As MfrGaugeDataRow
            Get
                Return CType(Me.Rows(index),MfrGaugeDataRow)
            End Get
        End Property
        
        Public Event MfrGaugeDataRowChanging As MfrGaugeDataRowChangeEventHandler
        
        Public Event MfrGaugeDataRowChanged As MfrGaugeDataRowChangeEventHandler
        
        Public Event MfrGaugeDataRowDeleting As MfrGaugeDataRowChangeEventHandler
        
        Public Event MfrGaugeDataRowDeleted As MfrGaugeDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMfrGaugeDataRow(ByVal row As MfrGaugeDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMfrGaugeDataRow( _
                    ByVal AircraftID As Integer,  _
                    ByVal Color0 As Short,  _
                    ByVal Color1 As Short,  _
                    ByVal Color2 As Short,  _
                    ByVal Color3 As Short,  _
                    ByVal Color4 As Short,  _
                    ByVal Color5 As Short,  _
                    ByVal DataIdx As Short,  _
                    ByVal Date_Time As Date,  _
                    ByVal DisplayIdx As Short,  _
                    ByVal DpLocation As Short,  _
                    ByVal HighAlarm As Boolean,  _
                    ByVal HighAlarmPrimary As Boolean,  _
                    ByVal Label As String,  _
                    ByVal Last_Edited_By As String,  _
                    ByVal Limit0 As Double,  _
                    ByVal Limit1 As Double,  _
                    ByVal Limit2 As Double,  _
                    ByVal Limit3 As Double,  _
                    ByVal Limit4 As Double,  _
                    ByVal Limit5 As Double,  _
                    ByVal LimitCnt As Byte,  _
                    ByVal LimitIdx As Short,  _
                    ByVal LowAlarm As Boolean,  _
                    ByVal LowAlarmPrimary As Boolean,  _
                    ByVal Units As String,  _
                    ByVal UseAllBands As Boolean) As MfrGaugeDataRow
            Dim rowMfrGaugeDataRow As MfrGaugeDataRow = CType(Me.NewRow,MfrGaugeDataRow)
            Dim columnValuesArray() As Object = New Object() {AircraftID, Color0, Color1, Color2, Color3, Color4, Color5, DataIdx, Date_Time, DisplayIdx, DpLocation, Nothing, HighAlarm, HighAlarmPrimary, Label, Last_Edited_By, Limit0, Limit1, Limit2, Limit3, Limit4, Limit5, LimitCnt, LimitIdx, LowAlarm, LowAlarmPrimary, Units, UseAllBands}
            rowMfrGaugeDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMfrGaugeDataRow)
            Return rowMfrGaugeDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByGuageID(ByVal GuageID As Integer) As MfrGaugeDataRow
            Return CType(Me.Rows.Find(New Object() {GuageID}),MfrGaugeDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MfrGaugeDataDataTable = CType(MyBase.Clone,MfrGaugeDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MfrGaugeDataDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAircraftID = MyBase.Columns("AircraftID")
            Me.columnColor0 = MyBase.Columns("Color0")
            Me.columnColor1 = MyBase.Columns("Color1")
            Me.columnColor2 = MyBase.Columns("Color2")
            Me.columnColor3 = MyBase.Columns("Color3")
            Me.columnColor4 = MyBase.Columns("Color4")
            Me.columnColor5 = MyBase.Columns("Color5")
            Me.columnDataIdx = MyBase.Columns("DataIdx")
            Me.columnDate_Time = MyBase.Columns("Date_Time")
            Me.columnDisplayIdx = MyBase.Columns("DisplayIdx")
            Me.columnDpLocation = MyBase.Columns("DpLocation")
            Me.columnGuageID = MyBase.Columns("GuageID")
            Me.columnHighAlarm = MyBase.Columns("HighAlarm")
            Me.columnHighAlarmPrimary = MyBase.Columns("HighAlarmPrimary")
            Me.columnLabel = MyBase.Columns("Label")
            Me.columnLast_Edited_By = MyBase.Columns("Last_Edited_By")
            Me.columnLimit0 = MyBase.Columns("Limit0")
            Me.columnLimit1 = MyBase.Columns("Limit1")
            Me.columnLimit2 = MyBase.Columns("Limit2")
            Me.columnLimit3 = MyBase.Columns("Limit3")
            Me.columnLimit4 = MyBase.Columns("Limit4")
            Me.columnLimit5 = MyBase.Columns("Limit5")
            Me.columnLimitCnt = MyBase.Columns("LimitCnt")
            Me.columnLimitIdx = MyBase.Columns("LimitIdx")
            Me.columnLowAlarm = MyBase.Columns("LowAlarm")
            Me.columnLowAlarmPrimary = MyBase.Columns("LowAlarmPrimary")
            Me.columnUnits = MyBase.Columns("Units")
            Me.columnUseAllBands = MyBase.Columns("UseAllBands")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAircraftID = New Global.System.Data.DataColumn("AircraftID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAircraftID)
            Me.columnColor0 = New Global.System.Data.DataColumn("Color0", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor0)
            Me.columnColor1 = New Global.System.Data.DataColumn("Color1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor1)
            Me.columnColor2 = New Global.System.Data.DataColumn("Color2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor2)
            Me.columnColor3 = New Global.System.Data.DataColumn("Color3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor3)
            Me.columnColor4 = New Global.System.Data.DataColumn("Color4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor4)
            Me.columnColor5 = New Global.System.Data.DataColumn("Color5", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor5)
            Me.columnDataIdx = New Global.System.Data.DataColumn("DataIdx", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataIdx)
            Me.columnDate_Time = New Global.System.Data.DataColumn("Date_Time", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate_Time)
            Me.columnDisplayIdx = New Global.System.Data.DataColumn("DisplayIdx", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayIdx)
            Me.columnDpLocation = New Global.System.Data.DataColumn("DpLocation", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDpLocation)
            Me.columnGuageID = New Global.System.Data.DataColumn("GuageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGuageID)
            Me.columnHighAlarm = New Global.System.Data.DataColumn("HighAlarm", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighAlarm)
            Me.columnHighAlarmPrimary = New Global.System.Data.DataColumn("HighAlarmPrimary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighAlarmPrimary)
            Me.columnLabel = New Global.System.Data.DataColumn("Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLabel)
            Me.columnLast_Edited_By = New Global.System.Data.DataColumn("Last_Edited_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Edited_By)
            Me.columnLimit0 = New Global.System.Data.DataColumn("Limit0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimit0)
            Me.columnLimit1 = New Global.System.Data.DataColumn("Limit1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimit1)
            Me.columnLimit2 = New Global.System.Data.DataColumn("Limit2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimit2)
            Me.columnLimit3 = New Global.System.Data.DataColumn("Limit3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimit3)
            Me.columnLimit4 = New Global.System.Data.DataColumn("Limit4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimit4)
            Me.columnLimit5 = New Global.System.Data.DataColumn("Limit5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimit5)
            Me.columnLimitCnt = New Global.System.Data.DataColumn("LimitCnt", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimitCnt)
            Me.columnLimitIdx = New Global.System.Data.DataColumn("LimitIdx", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLimitIdx)
            Me.columnLowAlarm = New Global.System.Data.DataColumn("LowAlarm", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLowAlarm)
            Me.columnLowAlarmPrimary = New Global.System.Data.DataColumn("LowAlarmPrimary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLowAlarmPrimary)
            Me.columnUnits = New Global.System.Data.DataColumn("Units", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnits)
            Me.columnUseAllBands = New Global.System.Data.DataColumn("UseAllBands", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseAllBands)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGuageID}, true))
            Me.columnGuageID.AutoIncrement = true
            Me.columnGuageID.AllowDBNull = false
            Me.columnGuageID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMfrGaugeDataRow() As MfrGaugeDataRow
            Return CType(Me.NewRow,MfrGaugeDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MfrGaugeDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MfrGaugeDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MfrGaugeDataRowChanged(Me, New MfrGaugeDataRowChangeEvent(CType(e.Row,MfrGaugeDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MfrGaugeDataRowChanging(Me, New MfrGaugeDataRowChangeEvent(CType(e.Row,MfrGaugeDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MfrGaugeDataRowDeleted(Me, New MfrGaugeDataRowChangeEvent(CType(e.Row,MfrGaugeDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MfrGaugeDataRowDeleting(Me, New MfrGaugeDataRowChangeEvent(CType(e.Row,MfrGaugeDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMfrGaugeDataRow(ByVal row As MfrGaugeDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsMfrGaugeData = New dsMfrGaugeData()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "MfrGaugeDataDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MfrGaugeDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableMfrGaugeData As MfrGaugeDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMfrGaugeData = CType(Me.Table,MfrGaugeDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AircraftID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.AircraftIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AircraftID' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.AircraftIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color0() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Color0Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color0' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Color0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color1() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Color1Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color1' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Color1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color2() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Color2Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color2' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Color2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color3() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Color3Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color3' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Color3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color4() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Color4Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color4' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Color4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Color5() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Color5Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Color5' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Color5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataIdx() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.DataIdxColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataIdx' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.DataIdxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Date_Time() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Date_TimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date_Time' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Date_TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplayIdx() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.DisplayIdxColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayIdx' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.DisplayIdxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DpLocation() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.DpLocationColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DpLocation' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.DpLocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GuageID() As Integer
            Get
                Return CType(Me(Me.tableMfrGaugeData.GuageIDColumn),Integer)
            End Get
            Set
                Me(Me.tableMfrGaugeData.GuageIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HighAlarm() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.HighAlarmColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HighAlarm' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.HighAlarmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HighAlarmPrimary() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.HighAlarmPrimaryColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HighAlarmPrimary' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.HighAlarmPrimaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Label() As String
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.LabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Label' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Edited_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Last_Edited_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Edited_By' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Last_Edited_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Limit0() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Limit0Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Limit0' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Limit0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Limit1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Limit1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Limit1' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Limit1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Limit2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Limit2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Limit2' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Limit2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Limit3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Limit3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Limit3' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Limit3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Limit4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Limit4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Limit4' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Limit4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Limit5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.Limit5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Limit5' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.Limit5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LimitCnt() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.LimitCntColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LimitCnt' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.LimitCntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LimitIdx() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.LimitIdxColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LimitIdx' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.LimitIdxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LowAlarm() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.LowAlarmColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LowAlarm' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.LowAlarmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LowAlarmPrimary() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.LowAlarmPrimaryColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LowAlarmPrimary' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.LowAlarmPrimaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Units() As String
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.UnitsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Units' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.UnitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UseAllBands() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableMfrGaugeData.UseAllBandsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UseAllBands' in table 'MfrGaugeData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMfrGaugeData.UseAllBandsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAircraftIDNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.AircraftIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAircraftIDNull()
            Me(Me.tableMfrGaugeData.AircraftIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColor0Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Color0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColor0Null()
            Me(Me.tableMfrGaugeData.Color0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColor1Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Color1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColor1Null()
            Me(Me.tableMfrGaugeData.Color1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColor2Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Color2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColor2Null()
            Me(Me.tableMfrGaugeData.Color2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColor3Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Color3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColor3Null()
            Me(Me.tableMfrGaugeData.Color3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColor4Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Color4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColor4Null()
            Me(Me.tableMfrGaugeData.Color4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsColor5Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Color5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetColor5Null()
            Me(Me.tableMfrGaugeData.Color5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataIdxNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.DataIdxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataIdxNull()
            Me(Me.tableMfrGaugeData.DataIdxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDate_TimeNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Date_TimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDate_TimeNull()
            Me(Me.tableMfrGaugeData.Date_TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplayIdxNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.DisplayIdxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplayIdxNull()
            Me(Me.tableMfrGaugeData.DisplayIdxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDpLocationNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.DpLocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDpLocationNull()
            Me(Me.tableMfrGaugeData.DpLocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHighAlarmNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.HighAlarmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHighAlarmNull()
            Me(Me.tableMfrGaugeData.HighAlarmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHighAlarmPrimaryNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.HighAlarmPrimaryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHighAlarmPrimaryNull()
            Me(Me.tableMfrGaugeData.HighAlarmPrimaryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLabelNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.LabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLabelNull()
            Me(Me.tableMfrGaugeData.LabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Edited_ByNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Last_Edited_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Edited_ByNull()
            Me(Me.tableMfrGaugeData.Last_Edited_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimit0Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Limit0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimit0Null()
            Me(Me.tableMfrGaugeData.Limit0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimit1Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Limit1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimit1Null()
            Me(Me.tableMfrGaugeData.Limit1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimit2Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Limit2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimit2Null()
            Me(Me.tableMfrGaugeData.Limit2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimit3Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Limit3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimit3Null()
            Me(Me.tableMfrGaugeData.Limit3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimit4Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Limit4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimit4Null()
            Me(Me.tableMfrGaugeData.Limit4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimit5Null() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.Limit5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimit5Null()
            Me(Me.tableMfrGaugeData.Limit5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimitCntNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.LimitCntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimitCntNull()
            Me(Me.tableMfrGaugeData.LimitCntColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLimitIdxNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.LimitIdxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLimitIdxNull()
            Me(Me.tableMfrGaugeData.LimitIdxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLowAlarmNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.LowAlarmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLowAlarmNull()
            Me(Me.tableMfrGaugeData.LowAlarmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLowAlarmPrimaryNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.LowAlarmPrimaryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLowAlarmPrimaryNull()
            Me(Me.tableMfrGaugeData.LowAlarmPrimaryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitsNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.UnitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitsNull()
            Me(Me.tableMfrGaugeData.UnitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUseAllBandsNull() As Boolean
            Return Me.IsNull(Me.tableMfrGaugeData.UseAllBandsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUseAllBandsNull()
            Me(Me.tableMfrGaugeData.UseAllBandsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MfrGaugeDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MfrGaugeDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As MfrGaugeDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As MfrGaugeDataRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsOptionSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsOptionSet
    Inherits Global.System.Data.DataSet
    
    Private tableOptionSets As OptionSetsDataTable
    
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
            If (Not (ds.Tables("OptionSets")) Is Nothing) Then
                MyBase.Tables.Add(New OptionSetsDataTable(ds.Tables("OptionSets")))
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
    Public ReadOnly Property OptionSets() As OptionSetsDataTable
        Get
            Return Me.tableOptionSets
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
        Dim cln As dsOptionSet = CType(MyBase.Clone,dsOptionSet)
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
            If (Not (ds.Tables("OptionSets")) Is Nothing) Then
                MyBase.Tables.Add(New OptionSetsDataTable(ds.Tables("OptionSets")))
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
    Friend Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tableOptionSets = CType(MyBase.Tables("OptionSets"),OptionSetsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOptionSets) Is Nothing) Then
                Me.tableOptionSets.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsOptionSet"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsOptionSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableOptionSets = New OptionSetsDataTable()
        MyBase.Tables.Add(Me.tableOptionSets)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOptionSets() As Boolean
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
        Dim ds As dsOptionSet = New dsOptionSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub OptionSetsRowChangeEventHandler(ByVal sender As Object, ByVal e As OptionSetsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class OptionSetsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCDT_CRB As Global.System.Data.DataColumn
        
        Private columnCHT As Global.System.Data.DataColumn
        
        Private columnCylinders As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnEGT As Global.System.Data.DataColumn
        
        Private columnFF As Global.System.Data.DataColumn
        
        Private columnFuel_Level As Global.System.Data.DataColumn
        
        Private columnFuel_P As Global.System.Data.DataColumn
        
        Private columnIAT As Global.System.Data.DataColumn
        
        Private columnMAP As Global.System.Data.DataColumn
        
        Private columnOAT As Global.System.Data.DataColumn
        
        Private columnOil_P As Global.System.Data.DataColumn
        
        Private columnOil_T As Global.System.Data.DataColumn
        
        Private columnOptionSetID As Global.System.Data.DataColumn
        
        Private columnRAD As Global.System.Data.DataColumn
        
        Private columnRecord_ID As Global.System.Data.DataColumn
        
        Private columnRPM As Global.System.Data.DataColumn
        
        Private columnTIT As Global.System.Data.DataColumn
        
        Private columnVolts_Amps As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OptionSets"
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
        Public ReadOnly Property CDT_CRBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDT_CRB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CylindersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCylinders
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EGTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEGT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fuel_LevelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuel_Level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fuel_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuel_P
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Oil_PColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOil_P
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Oil_TColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOil_T
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OptionSetIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptionSetID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRAD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Record_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecord_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RPMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Volts_AmpsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVolts_Amps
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OptionSetsRow
            Get
                Return CType(Me.Rows(index),OptionSetsRow)
            End Get
        End Property
        
        Public Event OptionSetsRowChanging As OptionSetsRowChangeEventHandler
        
        Public Event OptionSetsRowChanged As OptionSetsRowChangeEventHandler
        
        Public Event OptionSetsRowDeleting As OptionSetsRowChangeEventHandler
        
        Public Event OptionSetsRowDeleted As OptionSetsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOptionSetsRow(ByVal row As OptionSetsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOptionSetsRow( _
                    ByVal CDT_CRB As Boolean,  _
                    ByVal CHT As Boolean,  _
                    ByVal Cylinders As Byte,  _
                    ByVal Description As String,  _
                    ByVal EGT As Boolean,  _
                    ByVal FF As Boolean,  _
                    ByVal Fuel_Level As Boolean,  _
                    ByVal Fuel_P As Boolean,  _
                    ByVal IAT As Boolean,  _
                    ByVal MAP As Boolean,  _
                    ByVal OAT As Boolean,  _
                    ByVal Oil_P As Boolean,  _
                    ByVal Oil_T As Boolean,  _
                    ByVal OptionSetID As Integer,  _
                    ByVal RAD As Boolean,  _
                    ByVal RPM As Boolean,  _
                    ByVal TIT As Boolean,  _
                    ByVal Volts_Amps As Boolean) As OptionSetsRow
            Dim rowOptionSetsRow As OptionSetsRow = CType(Me.NewRow,OptionSetsRow)
            Dim columnValuesArray() As Object = New Object() {CDT_CRB, CHT, Cylinders, Description, EGT, FF, Fuel_Level, Fuel_P, IAT, MAP, OAT, Oil_P, Oil_T, OptionSetID, RAD, Nothing, RPM, TIT, Volts_Amps}
            rowOptionSetsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOptionSetsRow)
            Return rowOptionSetsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByRecord_ID(ByVal Record_ID As Integer) As OptionSetsRow
            Return CType(Me.Rows.Find(New Object() {Record_ID}),OptionSetsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OptionSetsDataTable = CType(MyBase.Clone,OptionSetsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OptionSetsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCDT_CRB = MyBase.Columns("CDT_CRB")
            Me.columnCHT = MyBase.Columns("CHT")
            Me.columnCylinders = MyBase.Columns("Cylinders")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnEGT = MyBase.Columns("EGT")
            Me.columnFF = MyBase.Columns("FF")
            Me.columnFuel_Level = MyBase.Columns("Fuel_Level")
            Me.columnFuel_P = MyBase.Columns("Fuel_P")
            Me.columnIAT = MyBase.Columns("IAT")
            Me.columnMAP = MyBase.Columns("MAP")
            Me.columnOAT = MyBase.Columns("OAT")
            Me.columnOil_P = MyBase.Columns("Oil_P")
            Me.columnOil_T = MyBase.Columns("Oil_T")
            Me.columnOptionSetID = MyBase.Columns("OptionSetID")
            Me.columnRAD = MyBase.Columns("RAD")
            Me.columnRecord_ID = MyBase.Columns("Record_ID")
            Me.columnRPM = MyBase.Columns("RPM")
            Me.columnTIT = MyBase.Columns("TIT")
            Me.columnVolts_Amps = MyBase.Columns("Volts_Amps")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCDT_CRB = New Global.System.Data.DataColumn("CDT_CRB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDT_CRB)
            Me.columnCHT = New Global.System.Data.DataColumn("CHT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHT)
            Me.columnCylinders = New Global.System.Data.DataColumn("Cylinders", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCylinders)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnEGT = New Global.System.Data.DataColumn("EGT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEGT)
            Me.columnFF = New Global.System.Data.DataColumn("FF", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFF)
            Me.columnFuel_Level = New Global.System.Data.DataColumn("Fuel_Level", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuel_Level)
            Me.columnFuel_P = New Global.System.Data.DataColumn("Fuel_P", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuel_P)
            Me.columnIAT = New Global.System.Data.DataColumn("IAT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIAT)
            Me.columnMAP = New Global.System.Data.DataColumn("MAP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAP)
            Me.columnOAT = New Global.System.Data.DataColumn("OAT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAT)
            Me.columnOil_P = New Global.System.Data.DataColumn("Oil_P", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOil_P)
            Me.columnOil_T = New Global.System.Data.DataColumn("Oil_T", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOil_T)
            Me.columnOptionSetID = New Global.System.Data.DataColumn("OptionSetID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptionSetID)
            Me.columnRAD = New Global.System.Data.DataColumn("RAD", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAD)
            Me.columnRecord_ID = New Global.System.Data.DataColumn("Record_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecord_ID)
            Me.columnRPM = New Global.System.Data.DataColumn("RPM", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPM)
            Me.columnTIT = New Global.System.Data.DataColumn("TIT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIT)
            Me.columnVolts_Amps = New Global.System.Data.DataColumn("Volts_Amps", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVolts_Amps)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRecord_ID}, true))
            Me.columnRecord_ID.AutoIncrement = true
            Me.columnRecord_ID.AllowDBNull = false
            Me.columnRecord_ID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOptionSetsRow() As OptionSetsRow
            Return CType(Me.NewRow,OptionSetsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OptionSetsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OptionSetsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.OptionSetsRowChangedEvent) Is Nothing) Then
                RaiseEvent OptionSetsRowChanged(Me, New OptionSetsRowChangeEvent(CType(e.Row,OptionSetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.OptionSetsRowChangingEvent) Is Nothing) Then
                RaiseEvent OptionSetsRowChanging(Me, New OptionSetsRowChangeEvent(CType(e.Row,OptionSetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.OptionSetsRowDeletedEvent) Is Nothing) Then
                RaiseEvent OptionSetsRowDeleted(Me, New OptionSetsRowChangeEvent(CType(e.Row,OptionSetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OptionSetsRowDeletingEvent) Is Nothing) Then
                RaiseEvent OptionSetsRowDeleting(Me, New OptionSetsRowChangeEvent(CType(e.Row,OptionSetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOptionSetsRow(ByVal row As OptionSetsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsOptionSet = New dsOptionSet()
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
            attribute2.FixedValue = "OptionSetsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OptionSetsRow
        Inherits Global.System.Data.DataRow
        
        Private tableOptionSets As OptionSetsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOptionSets = CType(Me.Table,OptionSetsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CDT_CRB() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.CDT_CRBColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDT_CRB' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.CDT_CRBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.CHTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHT' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.CHTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cylinders() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.CylindersColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cylinders' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.CylindersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EGT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.EGTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EGT' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.EGTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FF() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.FFColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FF' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.FFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fuel_Level() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.Fuel_LevelColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fuel_Level' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.Fuel_LevelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fuel_P() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.Fuel_PColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fuel_P' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.Fuel_PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IAT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.IATColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IAT' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.IATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.MAPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAP' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.MAPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.OATColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAT' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.OATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Oil_P() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.Oil_PColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Oil_P' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.Oil_PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Oil_T() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.Oil_TColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Oil_T' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.Oil_TColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OptionSetID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.OptionSetIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OptionSetID' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.OptionSetIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RAD() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.RADColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RAD' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.RADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Record_ID() As Integer
            Get
                Return CType(Me(Me.tableOptionSets.Record_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableOptionSets.Record_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RPM() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.RPMColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RPM' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.RPMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.TITColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIT' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.TITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Volts_Amps() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableOptionSets.Volts_AmpsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Volts_Amps' in table 'OptionSets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOptionSets.Volts_AmpsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCDT_CRBNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.CDT_CRBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCDT_CRBNull()
            Me(Me.tableOptionSets.CDT_CRBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHTNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.CHTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHTNull()
            Me(Me.tableOptionSets.CHTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCylindersNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.CylindersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCylindersNull()
            Me(Me.tableOptionSets.CylindersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableOptionSets.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEGTNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.EGTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEGTNull()
            Me(Me.tableOptionSets.EGTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFFNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.FFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFFNull()
            Me(Me.tableOptionSets.FFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFuel_LevelNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.Fuel_LevelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFuel_LevelNull()
            Me(Me.tableOptionSets.Fuel_LevelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFuel_PNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.Fuel_PColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFuel_PNull()
            Me(Me.tableOptionSets.Fuel_PColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIATNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.IATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIATNull()
            Me(Me.tableOptionSets.IATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAPNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.MAPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAPNull()
            Me(Me.tableOptionSets.MAPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOATNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.OATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOATNull()
            Me(Me.tableOptionSets.OATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOil_PNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.Oil_PColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOil_PNull()
            Me(Me.tableOptionSets.Oil_PColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOil_TNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.Oil_TColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOil_TNull()
            Me(Me.tableOptionSets.Oil_TColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOptionSetIDNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.OptionSetIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOptionSetIDNull()
            Me(Me.tableOptionSets.OptionSetIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRADNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.RADColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRADNull()
            Me(Me.tableOptionSets.RADColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRPMNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.RPMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRPMNull()
            Me(Me.tableOptionSets.RPMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTITNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.TITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTITNull()
            Me(Me.tableOptionSets.TITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVolts_AmpsNull() As Boolean
            Return Me.IsNull(Me.tableOptionSets.Volts_AmpsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVolts_AmpsNull()
            Me(Me.tableOptionSets.Volts_AmpsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OptionSetsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OptionSetsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OptionSetsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OptionSetsRow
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

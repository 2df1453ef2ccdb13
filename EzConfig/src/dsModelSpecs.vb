' Holds one in-memory table, Aircraft, with 35 columns fixed in code, together with a typed row
' class, a typed change-event argument and a delegate for the table's row events. The set's
' constructors, its XML read path and Clone each build or rebuild the schema and then call
' InitVars, which caches the Aircraft table in a field; the table's own InitVars caches each
' column in a field. The typed row properties read values through those cached columns, so a
' cached reference that is stale or Nothing breaks every property that uses it. Model_ID is an
' auto-incrementing, non-null primary key that FindByModel_ID searches on. The typed getters turn
' a failed cast of a DBNull value into a StrongTypingException, so callers check the matching
' IsXxxNull method before reading a nullable column.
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
 Global.System.Xml.Serialization.XmlRootAttribute("dsModelSpecs"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsModelSpecs
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the table named "Aircraft" in the base Tables collection, returned by
    ''' the Aircraft property. InitClass and InitVars assign it; after the table is removed,
    ''' SchemaChanged calls InitVars, which finds no such table and sets this field to Nothing.
    ''' </summary>
    Private tableAircraft As AircraftDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. It starts at
    ''' IncludeSchema, InitClass sets IncludeSchema again, and Clone copies it to the new set
    ''' because the base clone has no knowledge of this private field.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds a new empty set with the fixed Aircraft schema, then subscribes to schema-collection
    ''' changes so that the cached table field follows later removals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' InitClass runs between BeginInit and EndInit, so the set is flagged as initializing
        ' while its table and columns are added, and EndInit completes that initialization once
        ' the schema is whole.
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the Tables and the Relations collections. SchemaChanged reacts
        ' only to removals, so adding the Aircraft table in InitClass before this point would not
        ' have mattered either way.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. It handles two formats: a binary payload whose tables the base
    ''' has already restored, and an XML payload whose schema text sits in the "XmlSchema" entry and
    ''' whose data is loaded afterwards by GetSerializationData.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False tells the base DataSet not to build the schema itself, because this
        ' constructor chooses how the schema is rebuilt from the payload.
        MyBase.New(info, context, false)
        ' Binary path: the tables already exist. InitVars(False) only rebinds tableAircraft and
        ' leaves the table's column fields alone, since the table's own serialization constructor
        ' calls its InitVars.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Returning here skips the XML schema handling below; the schema-change handlers are
            ' wired just above so the binary path still tracks later removals.
            Return
        End If
        ' The schema is stored as a single XML Schema string under the key "XmlSchema"; both
        ' branches below parse it from this string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema branch: parse the schema into a throwaway plain DataSet first, so that the
        ' Aircraft table can be swapped for the typed table class before anything is merged into
        ' this set.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The Aircraft table is optional in the payload; if the schema lacks it, no typed
            ' table is added and InitVars later leaves tableAircraft as Nothing.
            If (Not (ds.Tables("Aircraft")) Is Nothing) Then
                ' The Friend constructor copies only the table name and table-level settings, not
                ' columns; the columns arrive in the Merge call below, which fills this
                ' already-typed table by name.
                MyBase.Tables.Add(New AircraftDataTable(ds.Tables("Aircraft")))
            End If
            ' InitClass never ran in this constructor, so the set-level name, prefix, namespace,
            ' locale, case sensitivity and constraint enforcement are copied from the parsed
            ' schema instead of being left at base defaults.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add brings in every column, constraint, relation and
            ' any further table defined in the parsed schema; preserveChanges is False. Because
            ' the typed Aircraft table is already present, its columns are added to it rather than
            ' to a new plain table.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' After Merge the Aircraft table's columns exist, so InitVars(True) binds both the
            ' table field and every column field of the table.
            Me.InitVars
        Else
            ' ExcludeSchema branch: the schema text is read straight into this set with no
            ' typed-table substitution step.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is pulled from the serialization info only after the schema is in place,
        ' because the data is loaded into the tables and columns that schema defines.
        Me.GetSerializationData(info, context)
        ' The same handler is attached in the XML paths so that removing a table or relation
        ' afterwards refreshes tableAircraft.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the Aircraft table. It returns the cached field, not a fresh lookup, so it
    ''' reflects whatever the last InitVars call found, including Nothing after the table has been
    ''' removed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Aircraft() As AircraftDataTable
        Get
            Return Me.tableAircraft
        End Get
    End Property
    
    ''' <summary>
    ''' Override that stores the mode in a private field rather than in the base. The attributes
    ''' keep it visible to the designer and serialized by it, unlike Tables and Relations.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadows the base Tables only to mark it hidden from designer serialization; it returns the
    ''' very same collection as MyBase.Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadows the base Relations only to mark it hidden from designer serialization; it returns
    ''' the very same collection as MyBase.Relations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Override that sets up the derived set's fixed schema by running InitClass inside a
    ''' BeginInit/EndInit pair, the same sequence the public constructor uses.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Clones the structure of the set without its rows, then restores the state that lives only in
    ''' this class's fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The cast relies on the base clone producing an instance of this same derived type; if it
        ' did not, CType would throw InvalidCastException here.
        Dim cln As dsModelSpecs = CType(MyBase.Clone,dsModelSpecs)
        ' Rebinds the clone's cached table and column fields to the tables and columns the clone
        ' actually holds, so the clone's Aircraft property and row properties read the clone's own
        ' schema.
        cln.InitVars
        ' Carries the mode across explicitly, since it is held in a private field of this class.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing the Tables collection out; the schema is
    ''' rebuilt by InitClass when the set is constructed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing the Relations collection out, matching
    ''' ShouldSerializeTables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads the set from an XmlReader positioned at its content. As in the deserialization
    ''' constructor, the IncludeSchema case routes the data through a throwaway set so the Aircraft
    ''' table can be replaced by the typed table class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' The mode is decided by inspecting the reader itself, not by the SchemaSerializationMode
        ' property of this instance.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on the temporary set reads both the inline schema and the data, so after
            ' this call ds holds the complete incoming tables with their rows.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Aircraft")) Is Nothing) Then
                ' As in the deserialization constructor, the typed table is added empty, with only
                ' table-level settings copied; its columns and rows come from the Merge below.
                MyBase.Tables.Add(New AircraftDataTable(ds.Tables("Aircraft")))
            End If
            ' The set-level properties are taken from the incoming document so the result matches
            ' what was written, not the values InitClass set before Reset.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge copies the schema and the rows from the temporary set into this one, adding
            ' whatever is missing; preserveChanges is False.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds tableAircraft and every column field of the typed table, which were cleared
            ' or not yet set by the Reset above.
            Me.InitVars
        Else
            ' Without an inline schema the reader's data goes straight into the existing typed
            ' table, which still has the columns InitClass built, and the cached fields are then
            ' refreshed.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces this set's XML Schema as an XmlSchema object by writing it to memory and parsing it
    ''' back; GetTypedDataSetSchema and GetTypedTableSchema both call it on a fresh instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The stream lives only for this call; the XmlTextWriter is given Nothing as its encoding,
        ' so it writes its default encoding.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding to position 0 is required: after WriteXmlSchema the stream sits at its end,
        ' and reading from there would find no schema to parse.
        stream.Position = 0
        ' XmlSchema.Read gets Nothing as its validation handler, so a malformed schema raises an
        ' exception instead of being reported to a callback.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand used by most callers: rebinds the table field and, through InitVars(True), the
    ''' table's column fields as well.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Refreshes tableAircraft from the Tables collection. When initTable is True and the table
    ''' exists, the table is also told to rebind its column fields; False leaves those column fields
    ''' as they are.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks the table up by the name "Aircraft". If no such table exists the result is
        ' Nothing; a table of that name that is not an AircraftDataTable would make this cast
        ' throw, which the paths in this class avoid by wrapping incoming tables before adding
        ' them.
        Me.tableAircraft = CType(MyBase.Tables("Aircraft"),AircraftDataTable)
        If (initTable = true) Then
            ' The Nothing check guards the case where the table was removed or never present, such
            ' as a schema without an Aircraft table.
            If (Not (Me.tableAircraft) Is Nothing) Then
                Me.tableAircraft.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Builds the fixed schema for a new set: set-level settings first, then one Aircraft table,
    ''' which builds its own 35 columns in its constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsModelSpecs"
        Me.Prefix = ""
        ' This namespace is written into the XML and the schema; GetTypedDataSetSchema and
        ' GetTypedTableSchema read it back from a fresh instance, so changing it here changes what
        ' both publish.
        Me.Namespace = "http://www.tempuri.org/dsModelSpecs.xsd"
        ' With EnforceConstraints on, the unique primary-key constraint on Model_ID is checked
        ' whenever a row is added or changed, so a duplicate Model_ID raises an exception at that
        ' point.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The table is created and added here, and its reference is cached directly, because
        ' InitVars is not run on this path.
        Me.tableAircraft = New AircraftDataTable()
        MyBase.Tables.Add(Me.tableAircraft)
    End Sub
    
    ''' <summary>
    ''' Found by the designer through the ShouldSerialize naming pattern; returning False keeps the
    ''' Aircraft property from being serialized, since the table is recreated by InitClass.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAircraft() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handler for changes to both the Tables and the Relations collections. Only removals matter:
    ''' after a removal the cached table may refer to an object that is no longer part of the set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Add and Refresh actions are ignored. Example: removing the Aircraft table fires Remove,
        ' InitVars finds no table named Aircraft, and tableAircraft becomes Nothing.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named by the XmlSchemaProviderAttribute on the class, this adds the full set schema to xs
    ''' and returns a complex type whose content is one wildcard element in the set's namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the schema and namespace that InitClass defines; its data
        ' is never used.
        Dim ds As dsModelSpecs = New dsModelSpecs()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The real element definitions go into the shared schema set, while the returned type only
        ' points at them through the wildcard below.
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        ' The wildcard accepts elements from the set's own namespace, which is the one InitClass
        ' assigns.
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events of AircraftDataTable; the argument carries the
    ''' row as an AircraftRow together with the DataRowAction.
    ''' </summary>
    Public Delegate Sub AircraftRowChangeEventHandler(ByVal sender As Object, ByVal e As AircraftRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AircraftDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Strongly typed table of aircraft rows. Each column field caches one DataColumn so that
        ''' the typed column properties and the row properties skip name lookups; InitClass creates
        ''' the fields and InitVars reassigns them by name. Aircraft_Mfr is the Byte column at
        ''' ItemArray index 0.
        ''' </summary>
        Private columnAircraft_Mfr As Global.System.Data.DataColumn
        
        Private columnCenterTankSize As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Last_Edited_By is a String column at index 2, one of three String columns in the table
        ''' alongside Name and Comments.
        ''' </summary>
        Private columnLast_Edited_By As Global.System.Data.DataColumn
        
        Private columnLeftTankSize As Global.System.Data.DataColumn
        
        Private columnMainTankSize As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Model_ID is the Integer key column at index 5: auto-incrementing, non-null and the sole
        ''' column of the primary key set up in InitClass.
        ''' </summary>
        Private columnModel_ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnRightTankSize As Global.System.Data.DataColumn
        
        Private columnComments As Global.System.Data.DataColumn
        
        Private columnEngineType As Global.System.Data.DataColumn
        
        Private columnTCDNumber As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Vacuum, at index 11, and EngTempInC, at index 13, are the table's two Boolean columns.
        ''' </summary>
        Private columnVacuum As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' AuxTankSize, at index 12, is a Short column, as is RatedHP at index 24; every other
        ''' numeric column except Aircraft_Mfr is Integer.
        ''' </summary>
        Private columnAuxTankSize As Global.System.Data.DataColumn
        
        Private columnEngTempInC As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' LGal1 through LGal5 occupy ItemArray indexes 14 to 18 in numeric order; all five are
        ''' Integer.
        ''' </summary>
        Private columnLGal1 As Global.System.Data.DataColumn
        
        Private columnLGal2 As Global.System.Data.DataColumn
        
        Private columnLGal3 As Global.System.Data.DataColumn
        
        Private columnLGal4 As Global.System.Data.DataColumn
        
        Private columnLGal5 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' LRdg1 through LRdg5 occupy indexes 19 to 23; all five are Integer.
        ''' </summary>
        Private columnLRdg1 As Global.System.Data.DataColumn
        
        Private columnLRdg2 As Global.System.Data.DataColumn
        
        Private columnLRdg3 As Global.System.Data.DataColumn
        
        Private columnLRdg4 As Global.System.Data.DataColumn
        
        Private columnLRdg5 As Global.System.Data.DataColumn
        
        Private columnRatedHP As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' RGal1 through RGal5 occupy indexes 25 to 29; all five are Integer.
        ''' </summary>
        Private columnRGal1 As Global.System.Data.DataColumn
        
        Private columnRGal2 As Global.System.Data.DataColumn
        
        Private columnRGal3 As Global.System.Data.DataColumn
        
        Private columnRGal4 As Global.System.Data.DataColumn
        
        Private columnRGal5 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' RRdg1 through RRdg5 occupy indexes 30 to 34, the last five positions of the row's
        ''' ItemArray.
        ''' </summary>
        Private columnRRdg1 As Global.System.Data.DataColumn
        
        Private columnRRdg2 As Global.System.Data.DataColumn
        
        Private columnRRdg3 As Global.System.Data.DataColumn
        
        Private columnRRdg4 As Global.System.Data.DataColumn
        
        Private columnRRdg5 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates a standalone table with the full column set. The name is set before InitClass,
        ''' and "Aircraft" is the name the set's InitVars looks up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Aircraft"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps an incoming table's settings without copying its columns or rows; the callers fill
        ''' it afterwards through Merge. The source table has to belong to a DataSet, because its
        ''' settings are compared with that set's, and a table with no set would make table.DataSet
        ''' Nothing here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' A setting is copied only when it differs from the owning set's, so a table that
            ' simply followed its set's value keeps following the new set's value rather than
            ' being pinned to it.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, so two culture objects with the same
            ' name count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally; neither is compared with the
            ' set's value.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base restores the columns, and InitVars then binds each
        ''' cached column field to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column properties expose the cached DataColumn objects, for use in expressions,
        ''' sorting or binding. They return whatever the last InitClass or InitVars call assigned,
        ''' which is Nothing for a column the table does not hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Aircraft_MfrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAircraft_Mfr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CenterTankSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCenterTankSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Edited_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Edited_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeftTankSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeftTankSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MainTankSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainTankSize
            End Get
        End Property
        
        ''' <summary>
        ''' The key column; FindByModel_ID searches on it, and AddAircraftRow leaves it for the
        ''' auto-increment to fill.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Model_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModel_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RightTankSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRightTankSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComments
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EngineTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEngineType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TCDNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCDNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VacuumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVacuum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AuxTankSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuxTankSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EngTempInCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEngTempInC
            End Get
        End Property
        
        ''' <summary>
        ''' The five LGal column properties and the LRdg, RGal and RRdg groups that follow all
        ''' return Integer columns from the matching cached fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LGal1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLGal1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LGal2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLGal2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LGal3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLGal3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LGal4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLGal4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LGal5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLGal5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRdg1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRdg1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRdg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRdg2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRdg3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRdg3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRdg4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRdg4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRdg5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRdg5
            End Get
        End Property
        
        ''' <summary>
        ''' RatedHP is a Short column, so values assigned through the typed row property are limited
        ''' to the Short range by its type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RatedHPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatedHP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RGal1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGal1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RGal2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGal2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RGal3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGal3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RGal4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGal4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RGal5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGal5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RRdg1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRRdg1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RRdg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRRdg2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RRdg3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRRdg3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RRdg4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRRdg4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RRdg5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRRdg5
            End Get
        End Property
        
        ''' <summary>
        ''' Row count including rows marked Deleted, since it reports the base Rows collection,
        ''' which still holds deleted rows until changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional typed access; the cast succeeds because NewRowFromBuilder creates every row
        ''' as an AircraftRow, and an index outside 0 to Count - 1 throws from the Rows indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AircraftRow
            Get
                Return CType(Me.Rows(index),AircraftRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the OnRow overrides below, each after the base
        ''' DataTable has raised its own untyped event.
        ''' </summary>
        Public Event AircraftRowChanging As AircraftRowChangeEventHandler
        
        Public Event AircraftRowChanged As AircraftRowChangeEventHandler
        
        Public Event AircraftRowDeleting As AircraftRowChangeEventHandler
        
        Public Event AircraftRowDeleted As AircraftRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row already created by NewAircraftRow. Rows.Add checks constraints, so a
        ''' duplicate Model_ID or a row already in a table raises an exception and the row is not
        ''' added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAircraftRow(ByVal row As AircraftRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The parameters follow the column order except
        ''' Model_ID, which has no parameter because the auto-increment supplies it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAircraftRow( _
                    ByVal Aircraft_Mfr As Byte,  _
                    ByVal CenterTankSize As Integer,  _
                    ByVal Last_Edited_By As String,  _
                    ByVal LeftTankSize As Integer,  _
                    ByVal MainTankSize As Integer,  _
                    ByVal Name As String,  _
                    ByVal RightTankSize As Integer,  _
                    ByVal Comments As String,  _
                    ByVal EngineType As Integer,  _
                    ByVal TCDNumber As Integer,  _
                    ByVal Vacuum As Boolean,  _
                    ByVal AuxTankSize As Short,  _
                    ByVal EngTempInC As Boolean,  _
                    ByVal LGal1 As Integer,  _
                    ByVal LGal2 As Integer,  _
                    ByVal LGal3 As Integer,  _
                    ByVal LGal4 As Integer,  _
                    ByVal LGal5 As Integer,  _
                    ByVal LRdg1 As Integer,  _
                    ByVal LRdg2 As Integer,  _
                    ByVal LRdg3 As Integer,  _
                    ByVal LRdg4 As Integer,  _
                    ByVal LRdg5 As Integer,  _
                    ByVal RatedHP As Short,  _
                    ByVal RGal1 As Integer,  _
                    ByVal RGal2 As Integer,  _
                    ByVal RGal3 As Integer,  _
                    ByVal RGal4 As Integer,  _
                    ByVal RGal5 As Integer,  _
                    ByVal RRdg1 As Integer,  _
                    ByVal RRdg2 As Integer,  _
                    ByVal RRdg3 As Integer,  _
                    ByVal RRdg4 As Integer,  _
                    ByVal RRdg5 As Integer) As AircraftRow
            ' NewRow goes through NewRowFromBuilder, so the cast to AircraftRow holds; the row is
            ' detached until Rows.Add below.
            Dim rowAircraftRow As AircraftRow = CType(Me.NewRow,AircraftRow)
            Dim columnValuesArray() As Object = New Object() {Aircraft_Mfr, CenterTankSize, Last_Edited_By, LeftTankSize, MainTankSize, Nothing, Name, RightTankSize, Comments, EngineType, TCDNumber, Vacuum, AuxTankSize, EngTempInC, LGal1, LGal2, LGal3, LGal4, LGal5, LRdg1, LRdg2, LRdg3, LRdg4, LRdg5, RatedHP, RGal1, RGal2, RGal3, RGal4, RGal5, RRdg1, RRdg2, RRdg3, RRdg4, RRdg5}
            ' A Nothing entry in ItemArray leaves the column's default or auto-increment value in
            ' place. With the default seed 0 and step 1, the first row added to an empty table
            ' gets Model_ID 0, the next gets 1.
            rowAircraftRow.ItemArray = columnValuesArray
            ' Constraint checks run here; if the add fails, the exception propagates and the row
            ' stays detached.
            Me.Rows.Add(rowAircraftRow)
            Return rowAircraftRow
        End Function
        
        ''' <summary>
        ''' Looks up a row by primary key through Rows.Find, which works only because InitClass
        ''' marks the Model_ID constraint as the primary key. It returns Nothing when no row
        ''' matches: with Model_IDs 0 and 1 present, a call with 2 returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByModel_ID(ByVal Model_ID As Integer) As AircraftRow
            Return CType(Me.Rows.Find(New Object() {Model_ID}),AircraftRow)
        End Function
        
        ''' <summary>
        ''' Enumerates the base Rows collection; items come out typed as DataRow and need a cast to
        ''' AircraftRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Copies the structure without rows, then rebinds the copy's column fields to the copy's
        ''' own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AircraftDataTable = CType(MyBase.Clone,AircraftDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable clone creates its copy through this method, so returning the typed
        ''' class keeps clones typed, with the full column set InitClass builds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AircraftDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds every cached column field by name after the column collection has been rebuilt
        ''' from outside, as in deserialization, Clone or Merge. A column absent from the table
        ''' leaves its field as Nothing, and row properties using it then fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAircraft_Mfr = MyBase.Columns("Aircraft_Mfr")
            Me.columnCenterTankSize = MyBase.Columns("CenterTankSize")
            Me.columnLast_Edited_By = MyBase.Columns("Last_Edited_By")
            Me.columnLeftTankSize = MyBase.Columns("LeftTankSize")
            Me.columnMainTankSize = MyBase.Columns("MainTankSize")
            Me.columnModel_ID = MyBase.Columns("Model_ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnRightTankSize = MyBase.Columns("RightTankSize")
            Me.columnComments = MyBase.Columns("Comments")
            Me.columnEngineType = MyBase.Columns("EngineType")
            Me.columnTCDNumber = MyBase.Columns("TCDNumber")
            Me.columnVacuum = MyBase.Columns("Vacuum")
            Me.columnAuxTankSize = MyBase.Columns("AuxTankSize")
            Me.columnEngTempInC = MyBase.Columns("EngTempInC")
            Me.columnLGal1 = MyBase.Columns("LGal1")
            Me.columnLGal2 = MyBase.Columns("LGal2")
            Me.columnLGal3 = MyBase.Columns("LGal3")
            Me.columnLGal4 = MyBase.Columns("LGal4")
            Me.columnLGal5 = MyBase.Columns("LGal5")
            Me.columnLRdg1 = MyBase.Columns("LRdg1")
            Me.columnLRdg2 = MyBase.Columns("LRdg2")
            Me.columnLRdg3 = MyBase.Columns("LRdg3")
            Me.columnLRdg4 = MyBase.Columns("LRdg4")
            Me.columnLRdg5 = MyBase.Columns("LRdg5")
            Me.columnRatedHP = MyBase.Columns("RatedHP")
            Me.columnRGal1 = MyBase.Columns("RGal1")
            Me.columnRGal2 = MyBase.Columns("RGal2")
            Me.columnRGal3 = MyBase.Columns("RGal3")
            Me.columnRGal4 = MyBase.Columns("RGal4")
            Me.columnRGal5 = MyBase.Columns("RGal5")
            Me.columnRRdg1 = MyBase.Columns("RRdg1")
            Me.columnRRdg2 = MyBase.Columns("RRdg2")
            Me.columnRRdg3 = MyBase.Columns("RRdg3")
            Me.columnRRdg4 = MyBase.Columns("RRdg4")
            Me.columnRRdg5 = MyBase.Columns("RRdg5")
        End Sub
        
        ''' <summary>
        ''' Builds all 35 columns in a fixed order that defines their ItemArray positions, then
        ''' makes Model_ID the auto-incrementing primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' MappingType.Element makes each column appear as a child element in XML output; the
            ' Nothing argument means no computed expression, so every column holds stored values.
            Me.columnAircraft_Mfr = New Global.System.Data.DataColumn("Aircraft_Mfr", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAircraft_Mfr)
            Me.columnCenterTankSize = New Global.System.Data.DataColumn("CenterTankSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCenterTankSize)
            Me.columnLast_Edited_By = New Global.System.Data.DataColumn("Last_Edited_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Edited_By)
            Me.columnLeftTankSize = New Global.System.Data.DataColumn("LeftTankSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeftTankSize)
            Me.columnMainTankSize = New Global.System.Data.DataColumn("MainTankSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainTankSize)
            Me.columnModel_ID = New Global.System.Data.DataColumn("Model_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel_ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnRightTankSize = New Global.System.Data.DataColumn("RightTankSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRightTankSize)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            Me.columnEngineType = New Global.System.Data.DataColumn("EngineType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEngineType)
            Me.columnTCDNumber = New Global.System.Data.DataColumn("TCDNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCDNumber)
            Me.columnVacuum = New Global.System.Data.DataColumn("Vacuum", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVacuum)
            Me.columnAuxTankSize = New Global.System.Data.DataColumn("AuxTankSize", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuxTankSize)
            Me.columnEngTempInC = New Global.System.Data.DataColumn("EngTempInC", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEngTempInC)
            Me.columnLGal1 = New Global.System.Data.DataColumn("LGal1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLGal1)
            Me.columnLGal2 = New Global.System.Data.DataColumn("LGal2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLGal2)
            Me.columnLGal3 = New Global.System.Data.DataColumn("LGal3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLGal3)
            Me.columnLGal4 = New Global.System.Data.DataColumn("LGal4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLGal4)
            Me.columnLGal5 = New Global.System.Data.DataColumn("LGal5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLGal5)
            Me.columnLRdg1 = New Global.System.Data.DataColumn("LRdg1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRdg1)
            Me.columnLRdg2 = New Global.System.Data.DataColumn("LRdg2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRdg2)
            Me.columnLRdg3 = New Global.System.Data.DataColumn("LRdg3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRdg3)
            Me.columnLRdg4 = New Global.System.Data.DataColumn("LRdg4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRdg4)
            Me.columnLRdg5 = New Global.System.Data.DataColumn("LRdg5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRdg5)
            Me.columnRatedHP = New Global.System.Data.DataColumn("RatedHP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatedHP)
            Me.columnRGal1 = New Global.System.Data.DataColumn("RGal1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGal1)
            Me.columnRGal2 = New Global.System.Data.DataColumn("RGal2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGal2)
            Me.columnRGal3 = New Global.System.Data.DataColumn("RGal3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGal3)
            Me.columnRGal4 = New Global.System.Data.DataColumn("RGal4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGal4)
            Me.columnRGal5 = New Global.System.Data.DataColumn("RGal5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGal5)
            Me.columnRRdg1 = New Global.System.Data.DataColumn("RRdg1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRRdg1)
            Me.columnRRdg2 = New Global.System.Data.DataColumn("RRdg2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRRdg2)
            Me.columnRRdg3 = New Global.System.Data.DataColumn("RRdg3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRRdg3)
            Me.columnRRdg4 = New Global.System.Data.DataColumn("RRdg4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRRdg4)
            Me.columnRRdg5 = New Global.System.Data.DataColumn("RRdg5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRRdg5)
            ' The final True argument makes this unique constraint the table's primary key, which
            ' FindByModel_ID depends on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnModel_ID}, true))
            ' Auto-increment supplies Model_ID for new rows, which is why AddAircraftRow passes
            ' Nothing for it.
            Me.columnModel_ID.AutoIncrement = true
            ' Because Model_ID rejects DBNull, its row getter has no StrongTypingException
            ' handling, unlike every other column.
            Me.columnModel_ID.AllowDBNull = false
            Me.columnModel_ID.Unique = true
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row with default column values; it joins the table only once
        ''' passed to AddAircraftRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAircraftRow() As AircraftRow
            Return CType(Me.NewRow,AircraftRow)
        End Function
        
        ''' <summary>
        ''' Called by the base whenever a row is created, so every row in this table is an
        ''' AircraftRow, which the casts in Item, NewAircraftRow and the event overrides rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AircraftRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row class this table produces, matching NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AircraftRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, then the typed event fires with the same row and action, so
        ''' untyped RowChanged subscribers are notified before typed AircraftRowChanged subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AircraftRowChanged(Me, New AircraftRowChangeEvent(CType(e.Row,AircraftRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Same order for the changing phase; an exception thrown by a handler here propagates out
        ''' of the change that is under way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AircraftRowChanging(Me, New AircraftRowChangeEvent(CType(e.Row,AircraftRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after a deletion has taken place; the row is still an AircraftRow, but its
        ''' current values may no longer be readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AircraftRowDeleted(Me, New AircraftRowChangeEvent(CType(e.Row,AircraftRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a deletion, while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AircraftRowDeleting(Me, New AircraftRowChangeEvent(CType(e.Row,AircraftRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove removes the row from the collection outright rather than leaving it marked
        ''' Deleted, so no pending deletion is kept in the table's change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAircraftRow(ByVal row As AircraftRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named by the XmlSchemaProviderAttribute on the table class; it adds the set schema to xs
        ''' and returns a type that accepts an optional inline schema followed by data, tagged with
        ''' the set namespace and the table type name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway set supplies both the schema and the namespace used by the attribute
            ' below.
            Dim ds As dsModelSpecs = New dsModelSpecs()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' First wildcard: zero or more elements from the XML Schema namespace, processed
            ' laxly, which leaves room for an inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Second wildcard: exactly one element from the diffgram namespace, holding the
            ' table's data, also processed laxly.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed attribute values record the set's namespace and this table's type name
            ' alongside the element.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AircraftDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AircraftRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table cached at construction; every property reaches its column through it, so
        ''' the row depends on that table's column fields having been bound.
        ''' </summary>
        Private tableAircraft As AircraftDataTable
        
        ''' <summary>
        ''' Called only from the table's NewRowFromBuilder; the cast holds because that table is an
        ''' AircraftDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAircraft = CType(Me.Table,AircraftDataTable)
        End Sub
        
        ''' <summary>
        ''' Byte value of Aircraft_Mfr. A DBNull value fails the Byte cast with
        ''' InvalidCastException, which is rethrown as StrongTypingException with the original as
        ''' inner exception. The setter writes through the row indexer, so the table's changing and
        ''' changed events fire.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aircraft_Mfr() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.Aircraft_MfrColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aircraft_Mfr' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.Aircraft_MfrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer at index 1; same DBNull rule as above, so check IsCenterTankSizeNull before
        ''' reading a value that may be unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CenterTankSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.CenterTankSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CenterTankSize' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.CenterTankSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String column; DBNull makes the String conversion throw, which surfaces as
        ''' StrongTypingException, whereas an empty string reads back normally.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Edited_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.Last_Edited_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Edited_By' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.Last_Edited_ByColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer at index 3; a DBNull value surfaces as StrongTypingException rather than as a
        ''' default of 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeftTankSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LeftTankSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeftTankSize' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LeftTankSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer at index 4, read and written through MainTankSizeColumn with the same DBNull
        ''' handling.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainTankSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.MainTankSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainTankSize' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.MainTankSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Try block: the column rejects DBNull and auto-increments, so a row built by this
        ''' table has a value. Setting a value that another row already holds violates the primary
        ''' key and throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Model_ID() As Integer
            Get
                Return CType(Me(Me.tableAircraft.Model_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableAircraft.Model_IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String at index 6; check IsNameNull first if a row may not have one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer at index 7 with the same DBNull-to-StrongTypingException translation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RightTankSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RightTankSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RightTankSize' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RightTankSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String at index 8; DBNull surfaces as StrongTypingException, not as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Comments() As String
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.CommentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comments' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.CommentsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer at index 9; the getter returns the raw stored number with no mapping applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EngineType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.EngineTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EngineType' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.EngineTypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer at index 10 with the same DBNull handling.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TCDNumber() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.TCDNumberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TCDNumber' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.TCDNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean at index 11; an unset value raises StrongTypingException rather than reading as
        ''' False, so IsVacuumNull separates unset from False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vacuum() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.VacuumColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vacuum' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.VacuumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short at index 12; values the Short type cannot hold cannot be assigned through this
        ''' property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuxTankSize() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.AuxTankSizeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuxTankSize' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.AuxTankSizeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean at index 13; as with Vacuum, DBNull is distinct from False and must be tested
        ''' with IsEngTempInCNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EngTempInC() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.EngTempInCColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EngTempInC' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.EngTempInCColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' LGal1 through LGal5 follow one pattern: an Integer read through the cached column, with
        ''' DBNull reported as StrongTypingException naming the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LGal1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LGal1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LGal1' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LGal1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LGal2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LGal2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LGal2' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LGal2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LGal3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LGal3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LGal3' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LGal3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LGal4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LGal4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LGal4' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LGal4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LGal5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LGal5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LGal5' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LGal5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' LRdg1 through LRdg5 follow the same pattern at indexes 19 to 23.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LRdg1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LRdg1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LRdg1' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LRdg1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LRdg2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LRdg2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LRdg2' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LRdg2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LRdg3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LRdg3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LRdg3' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LRdg3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LRdg4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LRdg4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LRdg4' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LRdg4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LRdg5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.LRdg5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LRdg5' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.LRdg5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short at index 24, limited to the Short range like AuxTankSize.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RatedHP() As Short
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RatedHPColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RatedHP' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RatedHPColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' RGal1 through RGal5 follow the same Integer pattern at indexes 25 to 29.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RGal1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RGal1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RGal1' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RGal1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RGal2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RGal2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RGal2' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RGal2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RGal3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RGal3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RGal3' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RGal3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RGal4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RGal4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RGal4' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RGal4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RGal5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RGal5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RGal5' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RGal5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' RRdg1 through RRdg5 follow the same Integer pattern at indexes 30 to 34.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RRdg1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RRdg1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RRdg1' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RRdg1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RRdg2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RRdg2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RRdg2' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RRdg2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RRdg3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RRdg3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RRdg3' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RRdg3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RRdg4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RRdg4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RRdg4' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RRdg4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RRdg5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAircraft.RRdg5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RRdg5' in table 'Aircraft' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAircraft.RRdg5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each IsXxxNull method tests the stored value for DBNull through the cached column and
        ''' never throws for an unset value, so it is the guard to call before the matching typed
        ''' getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAircraft_MfrNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.Aircraft_MfrColumn)
        End Function
        
        ''' <summary>
        ''' Each SetXxxNull method stores Convert.DBNull, which is DBNull.Value, marking the column
        ''' unset; the matching getter then throws StrongTypingException until a value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAircraft_MfrNull()
            Me(Me.tableAircraft.Aircraft_MfrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCenterTankSizeNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.CenterTankSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCenterTankSizeNull()
            Me(Me.tableAircraft.CenterTankSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Edited_ByNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.Last_Edited_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Edited_ByNull()
            Me(Me.tableAircraft.Last_Edited_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeftTankSizeNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.LeftTankSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeftTankSizeNull()
            Me(Me.tableAircraft.LeftTankSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMainTankSizeNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.MainTankSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMainTankSizeNull()
            Me(Me.tableAircraft.MainTankSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableAircraft.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRightTankSizeNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.RightTankSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRightTankSizeNull()
            Me(Me.tableAircraft.RightTankSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.CommentsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommentsNull()
            Me(Me.tableAircraft.CommentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Check before reading EngineType; a False result means the Integer getter can return a
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEngineTypeNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.EngineTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEngineTypeNull()
            Me(Me.tableAircraft.EngineTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTCDNumberNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.TCDNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTCDNumberNull()
            Me(Me.tableAircraft.TCDNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' For Boolean columns this check is the only way to tell an unset value from False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVacuumNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.VacuumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVacuumNull()
            Me(Me.tableAircraft.VacuumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs with AuxTankSize; SetAuxTankSizeNull below clears the value back to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAuxTankSizeNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.AuxTankSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAuxTankSizeNull()
            Me(Me.tableAircraft.AuxTankSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEngTempInCNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.EngTempInCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEngTempInCNull()
            Me(Me.tableAircraft.EngTempInCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLGal1Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LGal1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLGal1Null()
            Me(Me.tableAircraft.LGal1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLGal2Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LGal2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLGal2Null()
            Me(Me.tableAircraft.LGal2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLGal3Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LGal3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLGal3Null()
            Me(Me.tableAircraft.LGal3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLGal4Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LGal4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLGal4Null()
            Me(Me.tableAircraft.LGal4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLGal5Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LGal5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLGal5Null()
            Me(Me.tableAircraft.LGal5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRdg1Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LRdg1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRdg1Null()
            Me(Me.tableAircraft.LRdg1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRdg2Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LRdg2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRdg2Null()
            Me(Me.tableAircraft.LRdg2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRdg3Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LRdg3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRdg3Null()
            Me(Me.tableAircraft.LRdg3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRdg4Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LRdg4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRdg4Null()
            Me(Me.tableAircraft.LRdg4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRdg5Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.LRdg5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRdg5Null()
            Me(Me.tableAircraft.LRdg5Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs with RatedHP; clearing it through SetRatedHPNull makes the RatedHP getter throw
        ''' until it is set again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRatedHPNull() As Boolean
            Return Me.IsNull(Me.tableAircraft.RatedHPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRatedHPNull()
            Me(Me.tableAircraft.RatedHPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRGal1Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RGal1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRGal1Null()
            Me(Me.tableAircraft.RGal1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRGal2Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RGal2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRGal2Null()
            Me(Me.tableAircraft.RGal2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRGal3Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RGal3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRGal3Null()
            Me(Me.tableAircraft.RGal3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRGal4Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RGal4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRGal4Null()
            Me(Me.tableAircraft.RGal4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRGal5Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RGal5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRGal5Null()
            Me(Me.tableAircraft.RGal5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRRdg1Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RRdg1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRRdg1Null()
            Me(Me.tableAircraft.RRdg1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRRdg2Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RRdg2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRRdg2Null()
            Me(Me.tableAircraft.RRdg2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRRdg3Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RRdg3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRRdg3Null()
            Me(Me.tableAircraft.RRdg3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRRdg4Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RRdg4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRRdg4Null()
            Me(Me.tableAircraft.RRdg4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRRdg5Null() As Boolean
            Return Me.IsNull(Me.tableAircraft.RRdg5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRRdg5Null()
            Me(Me.tableAircraft.RRdg5Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AircraftRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns, passed in by the table's OnRow overrides.
        ''' </summary>
        Private eventRow As AircraftRow
        
        ''' <summary>
        ''' What happened to the row, taken from the base DataRowChangeEventArgs, such as Add,
        ''' Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the row and action as given, with no checks; the OnRow overrides pass the casted
        ''' AircraftRow and the base action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AircraftRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Typed row for the event, saving handlers a cast from DataRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AircraftRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Action copied from the base event arguments, letting a handler for the Changed event
        ''' tell an add from an edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

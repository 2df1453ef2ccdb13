<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.ComponentModel.ToolboxItem(True), _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 System.Xml.Serialization.XmlRootAttribute("dsEngineData"), _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Serializable()> _
Public Class dsEngineData
    Inherits DataSet

    Private tableEngine As EngineDataTable

    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Engine")) Is Nothing) Then
                Me.Tables.Add(New EngineDataTable(ds.Tables("Engine")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Engine() As EngineDataTable
        Get
            Return Me.tableEngine
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(True), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Public Overrides Function Clone() As DataSet
        Dim cln As dsEngineData = CType(MyBase.Clone, dsEngineData)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As DataSet = New DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Engine")) Is Nothing) Then
                Me.Tables.Add(New EngineDataTable(ds.Tables("Engine")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableEngine = CType(Me.Tables("Engine"), EngineDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEngine) Is Nothing) Then
                Me.tableEngine.InitVars()
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "dsEngineData"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsEngineData.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableEngine = New EngineDataTable()
        Me.Tables.Add(Me.tableEngine)
    End Sub

    Private Function ShouldSerializeEngine() As Boolean
        Return False
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsEngineData = New dsEngineData()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub EngineRowChangeEventHandler(ByVal sender As Object, ByVal e As EngineRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class EngineDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnEngine_ID As DataColumn

        Private columnManufacturer As DataColumn

        Private columnEngine_Type As DataColumn

        Private columnCylinders As DataColumn

        Private columnInjected As DataColumn

        Private columnTurbo As DataColumn

        Private columnLast_Edited_By As DataColumn

        Private columnDate_Time As DataColumn

        Private columnDiesel As DataColumn

        Private columnHP_Constant As DataColumn

        Private columnEngine_Constant As DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Engine"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        Public ReadOnly Property Engine_IDColumn() As DataColumn
            Get
                Return Me.columnEngine_ID
            End Get
        End Property

        Public ReadOnly Property ManufacturerColumn() As DataColumn
            Get
                Return Me.columnManufacturer
            End Get
        End Property

        Public ReadOnly Property Engine_TypeColumn() As DataColumn
            Get
                Return Me.columnEngine_Type
            End Get
        End Property

        Public ReadOnly Property CylindersColumn() As DataColumn
            Get
                Return Me.columnCylinders
            End Get
        End Property

        Public ReadOnly Property InjectedColumn() As DataColumn
            Get
                Return Me.columnInjected
            End Get
        End Property

        Public ReadOnly Property TurboColumn() As DataColumn
            Get
                Return Me.columnTurbo
            End Get
        End Property

        Public ReadOnly Property Last_Edited_ByColumn() As DataColumn
            Get
                Return Me.columnLast_Edited_By
            End Get
        End Property

        Public ReadOnly Property Date_TimeColumn() As DataColumn
            Get
                Return Me.columnDate_Time
            End Get
        End Property

        Public ReadOnly Property DieselColumn() As DataColumn
            Get
                Return Me.columnDiesel
            End Get
        End Property

        Public ReadOnly Property HP_ConstantColumn() As DataColumn
            Get
                Return Me.columnHP_Constant
            End Get
        End Property

        Public ReadOnly Property Engine_ConstantColumn() As DataColumn
            Get
                Return Me.columnEngine_Constant
            End Get
        End Property

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As EngineRow
            Get
                Return CType(Me.Rows(index), EngineRow)
            End Get
        End Property

        Public Event EngineRowChanging As EngineRowChangeEventHandler

        Public Event EngineRowChanged As EngineRowChangeEventHandler

        Public Event EngineRowDeleting As EngineRowChangeEventHandler

        Public Event EngineRowDeleted As EngineRowChangeEventHandler

        Public Overloads Sub AddEngineRow(ByVal row As EngineRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddEngineRow(ByVal Manufacturer As String, ByVal Engine_Type As String, ByVal Cylinders As Short, ByVal Injected As Boolean, ByVal Turbo As Boolean, ByVal Last_Edited_By As String, ByVal Date_Time As Date, ByVal Diesel As Boolean, ByVal HP_Constant As Integer, ByVal Engine_Constant As Single) As EngineRow
            Dim rowEngineRow As EngineRow = CType(Me.NewRow, EngineRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Manufacturer, Engine_Type, Cylinders, Injected, Turbo, Last_Edited_By, Date_Time, Diesel, HP_Constant, Engine_Constant}
            rowEngineRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEngineRow)
            Return rowEngineRow
        End Function

        Public Function FindByEngine_ID(ByVal Engine_ID As Integer) As EngineRow
            Return CType(Me.Rows.Find(New Object() {Engine_ID}), EngineRow)
        End Function

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As EngineDataTable = CType(MyBase.Clone, EngineDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New EngineDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnEngine_ID = MyBase.Columns("Engine_ID")
            Me.columnManufacturer = MyBase.Columns("Manufacturer")
            Me.columnEngine_Type = MyBase.Columns("Engine_Type")
            Me.columnCylinders = MyBase.Columns("Cylinders")
            Me.columnInjected = MyBase.Columns("Injected")
            Me.columnTurbo = MyBase.Columns("Turbo")
            Me.columnLast_Edited_By = MyBase.Columns("Last_Edited_By")
            Me.columnDate_Time = MyBase.Columns("Date_Time")
            Me.columnDiesel = MyBase.Columns("Diesel")
            Me.columnHP_Constant = MyBase.Columns("HP_Constant")
            Me.columnEngine_Constant = MyBase.Columns("Engine_Constant")
        End Sub

        Private Sub InitClass()
            Me.columnEngine_ID = New DataColumn("Engine_ID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEngine_ID)
            Me.columnManufacturer = New DataColumn("Manufacturer", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManufacturer)
            Me.columnEngine_Type = New DataColumn("Engine_Type", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEngine_Type)
            Me.columnCylinders = New DataColumn("Cylinders", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCylinders)
            Me.columnInjected = New DataColumn("Injected", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInjected)
            Me.columnTurbo = New DataColumn("Turbo", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTurbo)
            Me.columnLast_Edited_By = New DataColumn("Last_Edited_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Edited_By)
            Me.columnDate_Time = New DataColumn("Date_Time", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate_Time)
            Me.columnDiesel = New DataColumn("Diesel", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiesel)
            Me.columnHP_Constant = New DataColumn("HP_Constant", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHP_Constant)
            Me.columnEngine_Constant = New DataColumn("Engine_Constant", GetType(System.Single), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEngine_Constant)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnEngine_ID}, True))
            Me.columnEngine_ID.AutoIncrement = True
            Me.columnEngine_ID.AllowDBNull = False
            Me.columnEngine_ID.Unique = True
            Me.columnManufacturer.MaxLength = 50
            Me.columnEngine_Type.MaxLength = 50
            Me.columnLast_Edited_By.MaxLength = 50
        End Sub

        Public Function NewEngineRow() As EngineRow
            Return CType(Me.NewRow, EngineRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New EngineRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EngineRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EngineRowChanged(Me, New EngineRowChangeEvent(CType(e.Row, EngineRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EngineRowChanging(Me, New EngineRowChangeEvent(CType(e.Row, EngineRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EngineRowDeleted(Me, New EngineRowChangeEvent(CType(e.Row, EngineRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EngineRowDeleting(Me, New EngineRowChangeEvent(CType(e.Row, EngineRow), e.Action))
        End Sub

        Public Sub RemoveEngineRow(ByVal row As EngineRow)
            Me.Rows.Remove(row)
        End Sub

        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEngineData = New dsEngineData()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "EngineDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class EngineRow
        Inherits DataRow

        Private tableEngine As EngineDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableEngine = CType(Me.Table, EngineDataTable)
        End Sub

        Public Property Engine_ID() As Integer
            Get
                Return CType(Me(Me.tableEngine.Engine_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEngine.Engine_IDColumn) = value
            End Set
        End Property

        Public Property Manufacturer() As String
            Get
                Try
                    Return CType(Me(Me.tableEngine.ManufacturerColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Manufacturer' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEngine.ManufacturerColumn) = value
            End Set
        End Property

        Public Property Engine_Type() As String
            Get
                Try
                    Return CType(Me(Me.tableEngine.Engine_TypeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Engine_Type' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEngine.Engine_TypeColumn) = value
            End Set
        End Property

        Public Property Cylinders() As Short
            Get
                Try
                    Return CType(Me(Me.tableEngine.CylindersColumn), Short)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Cylinders' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableEngine.CylindersColumn) = value
            End Set
        End Property

        Public Property Injected() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEngine.InjectedColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Injected' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEngine.InjectedColumn) = value
            End Set
        End Property

        Public Property Turbo() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEngine.TurboColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Turbo' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEngine.TurboColumn) = value
            End Set
        End Property

        Public Property Last_Edited_By() As String
            Get
                Try
                    Return CType(Me(Me.tableEngine.Last_Edited_ByColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Last_Edited_By' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEngine.Last_Edited_ByColumn) = value
            End Set
        End Property

        Public Property Date_Time() As Date
            Get
                Try
                    Return CType(Me(Me.tableEngine.Date_TimeColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Date_Time' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEngine.Date_TimeColumn) = value
            End Set
        End Property

        Public Property Diesel() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEngine.DieselColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Diesel' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEngine.DieselColumn) = value
            End Set
        End Property

        Public Property HP_Constant() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEngine.HP_ConstantColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'HP_Constant' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableEngine.HP_ConstantColumn) = value
            End Set
        End Property

        Public Property Engine_Constant() As Single
            Get
                Try
                    Return CType(Me(Me.tableEngine.Engine_ConstantColumn), Single)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Engine_Constant' in table 'Engine' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableEngine.Engine_ConstantColumn) = value
            End Set
        End Property

        Public Function IsManufacturerNull() As Boolean
            Return Me.IsNull(Me.tableEngine.ManufacturerColumn)
        End Function

        Public Sub SetManufacturerNull()
            Me(Me.tableEngine.ManufacturerColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEngine_TypeNull() As Boolean
            Return Me.IsNull(Me.tableEngine.Engine_TypeColumn)
        End Function

        Public Sub SetEngine_TypeNull()
            Me(Me.tableEngine.Engine_TypeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCylindersNull() As Boolean
            Return Me.IsNull(Me.tableEngine.CylindersColumn)
        End Function

        Public Sub SetCylindersNull()
            Me(Me.tableEngine.CylindersColumn) = System.Convert.DBNull
        End Sub

        Public Function IsInjectedNull() As Boolean
            Return Me.IsNull(Me.tableEngine.InjectedColumn)
        End Function

        Public Sub SetInjectedNull()
            Me(Me.tableEngine.InjectedColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTurboNull() As Boolean
            Return Me.IsNull(Me.tableEngine.TurboColumn)
        End Function

        Public Sub SetTurboNull()
            Me(Me.tableEngine.TurboColumn) = System.Convert.DBNull
        End Sub

        Public Function IsLast_Edited_ByNull() As Boolean
            Return Me.IsNull(Me.tableEngine.Last_Edited_ByColumn)
        End Function

        Public Sub SetLast_Edited_ByNull()
            Me(Me.tableEngine.Last_Edited_ByColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDate_TimeNull() As Boolean
            Return Me.IsNull(Me.tableEngine.Date_TimeColumn)
        End Function

        Public Sub SetDate_TimeNull()
            Me(Me.tableEngine.Date_TimeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDieselNull() As Boolean
            Return Me.IsNull(Me.tableEngine.DieselColumn)
        End Function

        Public Sub SetDieselNull()
            Me(Me.tableEngine.DieselColumn) = System.Convert.DBNull
        End Sub

        Public Function IsHP_ConstantNull() As Boolean
            Return Me.IsNull(Me.tableEngine.HP_ConstantColumn)
        End Function

        Public Sub SetHP_ConstantNull()
            Me(Me.tableEngine.HP_ConstantColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEngine_ConstantNull() As Boolean
            Return Me.IsNull(Me.tableEngine.Engine_ConstantColumn)
        End Function

        Public Sub SetEngine_ConstantNull()
            Me(Me.tableEngine.Engine_ConstantColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class EngineRowChangeEvent
        Inherits EventArgs

        Private eventRow As EngineRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As EngineRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As EngineRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

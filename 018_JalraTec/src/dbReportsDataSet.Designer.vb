'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dbReportsDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dbReportsDataSet
    Inherits Global.System.Data.DataSet
    
    Private tabletblCommands As tblCommandsDataTable
    
    Private tabletblWorkflowProperties As tblWorkflowPropertiesDataTable
    
    Private tabletblWorkflows As tblWorkflowsDataTable
    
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
        Dim schemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
        schemaReader.DtdProcessing = Global.System.Xml.DtdProcessing.Ignore
        schemaReader.XmlResolver = Nothing
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("tblCommands")) Is Nothing) Then
                MyBase.Tables.Add(New tblCommandsDataTable(ds.Tables("tblCommands")))
            End If
            If (Not (ds.Tables("tblWorkflowProperties")) Is Nothing) Then
                MyBase.Tables.Add(New tblWorkflowPropertiesDataTable(ds.Tables("tblWorkflowProperties")))
            End If
            If (Not (ds.Tables("tblWorkflows")) Is Nothing) Then
                MyBase.Tables.Add(New tblWorkflowsDataTable(ds.Tables("tblWorkflows")))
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
            Me.ReadXmlSchema(schemaReader)
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblCommands() As tblCommandsDataTable
        Get
            Return Me.tabletblCommands
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblWorkflowProperties() As tblWorkflowPropertiesDataTable
        Get
            Return Me.tabletblWorkflowProperties
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblWorkflows() As tblWorkflowsDataTable
        Get
            Return Me.tabletblWorkflows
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
        Dim cln As dbReportsDataSet = CType(MyBase.Clone,dbReportsDataSet)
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
            If (Not (ds.Tables("tblCommands")) Is Nothing) Then
                MyBase.Tables.Add(New tblCommandsDataTable(ds.Tables("tblCommands")))
            End If
            If (Not (ds.Tables("tblWorkflowProperties")) Is Nothing) Then
                MyBase.Tables.Add(New tblWorkflowPropertiesDataTable(ds.Tables("tblWorkflowProperties")))
            End If
            If (Not (ds.Tables("tblWorkflows")) Is Nothing) Then
                MyBase.Tables.Add(New tblWorkflowsDataTable(ds.Tables("tblWorkflows")))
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
        Me.tabletblCommands = CType(MyBase.Tables("tblCommands"),tblCommandsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblCommands) Is Nothing) Then
                Me.tabletblCommands.InitVars
            End If
        End If
        Me.tabletblWorkflowProperties = CType(MyBase.Tables("tblWorkflowProperties"),tblWorkflowPropertiesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblWorkflowProperties) Is Nothing) Then
                Me.tabletblWorkflowProperties.InitVars
            End If
        End If
        Me.tabletblWorkflows = CType(MyBase.Tables("tblWorkflows"),tblWorkflowsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblWorkflows) Is Nothing) Then
                Me.tabletblWorkflows.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dbReportsDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dbReportsDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblCommands = New tblCommandsDataTable()
        MyBase.Tables.Add(Me.tabletblCommands)
        Me.tabletblWorkflowProperties = New tblWorkflowPropertiesDataTable()
        MyBase.Tables.Add(Me.tabletblWorkflowProperties)
        Me.tabletblWorkflows = New tblWorkflowsDataTable()
        MyBase.Tables.Add(Me.tabletblWorkflows)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblCommands() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblWorkflowProperties() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblWorkflows() As Boolean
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
        Dim ds As dbReportsDataSet = New dbReportsDataSet()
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblCommandsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblCommandsRow)
        
        Private columncolEnabled As Global.System.Data.DataColumn
        
        Private columncolName As Global.System.Data.DataColumn
        
        Private columncolID As Global.System.Data.DataColumn
        
        Private columncolComment As Global.System.Data.DataColumn
        
        Private columncolInstance As Global.System.Data.DataColumn
        
        Private columncolWorkflowName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblCommands"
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
        Public ReadOnly Property colEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolEnabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colCommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolInstance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colWorkflowNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolWorkflowName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblCommandsRow
            Get
                Return CType(Me.Rows(index),tblCommandsRow)
            End Get
        End Property
        
        Public Event tblCommandsRowChanging As tblCommandsRowChangeEventHandler
        
        Public Event tblCommandsRowChanged As tblCommandsRowChangeEventHandler
        
        Public Event tblCommandsRowDeleting As tblCommandsRowChangeEventHandler
        
        Public Event tblCommandsRowDeleted As tblCommandsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblCommandsRow(ByVal row As tblCommandsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblCommandsRow(ByVal colEnabled As String, ByVal colName As String, ByVal colID As String, ByVal colComment As String, ByVal colInstance As String, ByVal colWorkflowName As String) As tblCommandsRow
            Dim rowtblCommandsRow As tblCommandsRow = CType(Me.NewRow,tblCommandsRow)
            Dim columnValuesArray() As Object = New Object() {colEnabled, colName, colID, colComment, colInstance, colWorkflowName}
            rowtblCommandsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblCommandsRow)
            Return rowtblCommandsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblCommandsDataTable = CType(MyBase.Clone,tblCommandsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblCommandsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncolEnabled = MyBase.Columns("colEnabled")
            Me.columncolName = MyBase.Columns("colName")
            Me.columncolID = MyBase.Columns("colID")
            Me.columncolComment = MyBase.Columns("colComment")
            Me.columncolInstance = MyBase.Columns("colInstance")
            Me.columncolWorkflowName = MyBase.Columns("colWorkflowName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncolEnabled = New Global.System.Data.DataColumn("colEnabled", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolEnabled)
            Me.columncolName = New Global.System.Data.DataColumn("colName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolName)
            Me.columncolID = New Global.System.Data.DataColumn("colID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolID)
            Me.columncolComment = New Global.System.Data.DataColumn("colComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolComment)
            Me.columncolInstance = New Global.System.Data.DataColumn("colInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolInstance)
            Me.columncolWorkflowName = New Global.System.Data.DataColumn("colWorkflowName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolWorkflowName)
            Me.columncolEnabled.MaxLength = 255
            Me.columncolName.MaxLength = 255
            Me.columncolID.MaxLength = 255
            Me.columncolComment.MaxLength = 255
            Me.columncolInstance.MaxLength = 255
            Me.columncolWorkflowName.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblCommandsRow() As tblCommandsRow
            Return CType(Me.NewRow,tblCommandsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblCommandsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblCommandsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblCommandsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblCommandsRowChanged(Me, New tblCommandsRowChangeEvent(CType(e.Row,tblCommandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblCommandsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblCommandsRowChanging(Me, New tblCommandsRowChangeEvent(CType(e.Row,tblCommandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblCommandsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblCommandsRowDeleted(Me, New tblCommandsRowChangeEvent(CType(e.Row,tblCommandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblCommandsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblCommandsRowDeleting(Me, New tblCommandsRowChangeEvent(CType(e.Row,tblCommandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblCommandsRow(ByVal row As tblCommandsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dbReportsDataSet = New dbReportsDataSet()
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
            attribute2.FixedValue = "tblCommandsDataTable"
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblWorkflowPropertiesDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblWorkflowPropertiesRow)
        
        Private columncolName As Global.System.Data.DataColumn
        
        Private columncolDescription As Global.System.Data.DataColumn
        
        Private columncolHotfolder As Global.System.Data.DataColumn
        
        Private columncolSortOrder As Global.System.Data.DataColumn
        
        Private columncolEnabled As Global.System.Data.DataColumn
        
        Private columncolShared As Global.System.Data.DataColumn
        
        Private columncolIncludeSubdir As Global.System.Data.DataColumn
        
        Private columncolIncludeHidden As Global.System.Data.DataColumn
        
        Private columncolSingleFile As Global.System.Data.DataColumn
        
        Private columncolUseArchiveBit As Global.System.Data.DataColumn
        
        Private columncolProcesLocked As Global.System.Data.DataColumn
        
        Private columncolDirectoryTrigger As Global.System.Data.DataColumn
        
        Private columncolInputFilter As Global.System.Data.DataColumn
        
        Private columncolRejectFilter As Global.System.Data.DataColumn
        
        Private columncolInterval As Global.System.Data.DataColumn
        
        Private columncolTrigger As Global.System.Data.DataColumn
        
        Private columncolStableTimer As Global.System.Data.DataColumn
        
        Private columncolRundays As Global.System.Data.DataColumn
        
        Private columncolRunTime As Global.System.Data.DataColumn
        
        Private columncolFixed As Global.System.Data.DataColumn
        
        Private columncolInstance As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblWorkflowProperties"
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
        Public ReadOnly Property colNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colHotfolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolHotfolder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colSortOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolSortOrder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colEnabledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolEnabled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colSharedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolShared
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colIncludeSubdirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolIncludeSubdir
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colIncludeHiddenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolIncludeHidden
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colSingleFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolSingleFile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colUseArchiveBitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolUseArchiveBit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colProcesLockedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolProcesLocked
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colDirectoryTriggerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolDirectoryTrigger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colInputFilterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolInputFilter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colRejectFilterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolRejectFilter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colIntervalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolInterval
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colTriggerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolTrigger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colStableTimerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolStableTimer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colRundaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolRundays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colRunTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolRunTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colFixedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolFixed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolInstance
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblWorkflowPropertiesRow
            Get
                Return CType(Me.Rows(index),tblWorkflowPropertiesRow)
            End Get
        End Property
        
        Public Event tblWorkflowPropertiesRowChanging As tblWorkflowPropertiesRowChangeEventHandler
        
        Public Event tblWorkflowPropertiesRowChanged As tblWorkflowPropertiesRowChangeEventHandler
        
        Public Event tblWorkflowPropertiesRowDeleting As tblWorkflowPropertiesRowChangeEventHandler
        
        Public Event tblWorkflowPropertiesRowDeleted As tblWorkflowPropertiesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblWorkflowPropertiesRow(ByVal row As tblWorkflowPropertiesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblWorkflowPropertiesRow(ByVal colName As String, ByVal colDescription As String, ByVal colHotfolder As String, ByVal colSortOrder As String, ByVal colEnabled As String, ByVal colShared As String, ByVal colIncludeSubdir As String, ByVal colIncludeHidden As String, ByVal colSingleFile As String, ByVal colUseArchiveBit As String, ByVal colProcesLocked As String, ByVal colDirectoryTrigger As String, ByVal colInputFilter As String, ByVal colRejectFilter As String, ByVal colInterval As String, ByVal colTrigger As String, ByVal colStableTimer As String, ByVal colRundays As String, ByVal colRunTime As String, ByVal colFixed As String, ByVal colInstance As String) As tblWorkflowPropertiesRow
            Dim rowtblWorkflowPropertiesRow As tblWorkflowPropertiesRow = CType(Me.NewRow,tblWorkflowPropertiesRow)
            Dim columnValuesArray() As Object = New Object() {colName, colDescription, colHotfolder, colSortOrder, colEnabled, colShared, colIncludeSubdir, colIncludeHidden, colSingleFile, colUseArchiveBit, colProcesLocked, colDirectoryTrigger, colInputFilter, colRejectFilter, colInterval, colTrigger, colStableTimer, colRundays, colRunTime, colFixed, colInstance}
            rowtblWorkflowPropertiesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblWorkflowPropertiesRow)
            Return rowtblWorkflowPropertiesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblWorkflowPropertiesDataTable = CType(MyBase.Clone,tblWorkflowPropertiesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblWorkflowPropertiesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncolName = MyBase.Columns("colName")
            Me.columncolDescription = MyBase.Columns("colDescription")
            Me.columncolHotfolder = MyBase.Columns("colHotfolder")
            Me.columncolSortOrder = MyBase.Columns("colSortOrder")
            Me.columncolEnabled = MyBase.Columns("colEnabled")
            Me.columncolShared = MyBase.Columns("colShared")
            Me.columncolIncludeSubdir = MyBase.Columns("colIncludeSubdir")
            Me.columncolIncludeHidden = MyBase.Columns("colIncludeHidden")
            Me.columncolSingleFile = MyBase.Columns("colSingleFile")
            Me.columncolUseArchiveBit = MyBase.Columns("colUseArchiveBit")
            Me.columncolProcesLocked = MyBase.Columns("colProcesLocked")
            Me.columncolDirectoryTrigger = MyBase.Columns("colDirectoryTrigger")
            Me.columncolInputFilter = MyBase.Columns("colInputFilter")
            Me.columncolRejectFilter = MyBase.Columns("colRejectFilter")
            Me.columncolInterval = MyBase.Columns("colInterval")
            Me.columncolTrigger = MyBase.Columns("colTrigger")
            Me.columncolStableTimer = MyBase.Columns("colStableTimer")
            Me.columncolRundays = MyBase.Columns("colRundays")
            Me.columncolRunTime = MyBase.Columns("colRunTime")
            Me.columncolFixed = MyBase.Columns("colFixed")
            Me.columncolInstance = MyBase.Columns("colInstance")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncolName = New Global.System.Data.DataColumn("colName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolName)
            Me.columncolDescription = New Global.System.Data.DataColumn("colDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolDescription)
            Me.columncolHotfolder = New Global.System.Data.DataColumn("colHotfolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolHotfolder)
            Me.columncolSortOrder = New Global.System.Data.DataColumn("colSortOrder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolSortOrder)
            Me.columncolEnabled = New Global.System.Data.DataColumn("colEnabled", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolEnabled)
            Me.columncolShared = New Global.System.Data.DataColumn("colShared", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolShared)
            Me.columncolIncludeSubdir = New Global.System.Data.DataColumn("colIncludeSubdir", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolIncludeSubdir)
            Me.columncolIncludeHidden = New Global.System.Data.DataColumn("colIncludeHidden", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolIncludeHidden)
            Me.columncolSingleFile = New Global.System.Data.DataColumn("colSingleFile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolSingleFile)
            Me.columncolUseArchiveBit = New Global.System.Data.DataColumn("colUseArchiveBit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolUseArchiveBit)
            Me.columncolProcesLocked = New Global.System.Data.DataColumn("colProcesLocked", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolProcesLocked)
            Me.columncolDirectoryTrigger = New Global.System.Data.DataColumn("colDirectoryTrigger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolDirectoryTrigger)
            Me.columncolInputFilter = New Global.System.Data.DataColumn("colInputFilter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolInputFilter)
            Me.columncolRejectFilter = New Global.System.Data.DataColumn("colRejectFilter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolRejectFilter)
            Me.columncolInterval = New Global.System.Data.DataColumn("colInterval", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolInterval)
            Me.columncolTrigger = New Global.System.Data.DataColumn("colTrigger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolTrigger)
            Me.columncolStableTimer = New Global.System.Data.DataColumn("colStableTimer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolStableTimer)
            Me.columncolRundays = New Global.System.Data.DataColumn("colRundays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolRundays)
            Me.columncolRunTime = New Global.System.Data.DataColumn("colRunTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolRunTime)
            Me.columncolFixed = New Global.System.Data.DataColumn("colFixed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolFixed)
            Me.columncolInstance = New Global.System.Data.DataColumn("colInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolInstance)
            Me.columncolName.MaxLength = 255
            Me.columncolDescription.MaxLength = 255
            Me.columncolHotfolder.MaxLength = 255
            Me.columncolSortOrder.MaxLength = 255
            Me.columncolEnabled.MaxLength = 255
            Me.columncolShared.MaxLength = 255
            Me.columncolIncludeSubdir.MaxLength = 255
            Me.columncolIncludeHidden.MaxLength = 255
            Me.columncolSingleFile.MaxLength = 255
            Me.columncolUseArchiveBit.MaxLength = 255
            Me.columncolProcesLocked.MaxLength = 255
            Me.columncolDirectoryTrigger.MaxLength = 255
            Me.columncolInputFilter.MaxLength = 255
            Me.columncolRejectFilter.MaxLength = 255
            Me.columncolInterval.MaxLength = 255
            Me.columncolTrigger.MaxLength = 255
            Me.columncolStableTimer.MaxLength = 255
            Me.columncolRundays.MaxLength = 255
            Me.columncolRunTime.MaxLength = 255
            Me.columncolFixed.MaxLength = 255
            Me.columncolInstance.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblWorkflowPropertiesRow() As tblWorkflowPropertiesRow
            Return CType(Me.NewRow,tblWorkflowPropertiesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblWorkflowPropertiesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblWorkflowPropertiesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblWorkflowPropertiesRowChangedEvent) Is Nothing) Then
                RaiseEvent tblWorkflowPropertiesRowChanged(Me, New tblWorkflowPropertiesRowChangeEvent(CType(e.Row,tblWorkflowPropertiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblWorkflowPropertiesRowChangingEvent) Is Nothing) Then
                RaiseEvent tblWorkflowPropertiesRowChanging(Me, New tblWorkflowPropertiesRowChangeEvent(CType(e.Row,tblWorkflowPropertiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblWorkflowPropertiesRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblWorkflowPropertiesRowDeleted(Me, New tblWorkflowPropertiesRowChangeEvent(CType(e.Row,tblWorkflowPropertiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblWorkflowPropertiesRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblWorkflowPropertiesRowDeleting(Me, New tblWorkflowPropertiesRowChangeEvent(CType(e.Row,tblWorkflowPropertiesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblWorkflowPropertiesRow(ByVal row As tblWorkflowPropertiesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dbReportsDataSet = New dbReportsDataSet()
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
            attribute2.FixedValue = "tblWorkflowPropertiesDataTable"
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblWorkflowsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblWorkflowsRow)
        
        Private columncolName As Global.System.Data.DataColumn
        
        Private columncolInterval As Global.System.Data.DataColumn
        
        Private columncolTrigger As Global.System.Data.DataColumn
        
        Private columncolRundays As Global.System.Data.DataColumn
        
        Private columncolRunTime As Global.System.Data.DataColumn
        
        Private columncolFixed As Global.System.Data.DataColumn
        
        Private columncolStatus As Global.System.Data.DataColumn
        
        Private columncolTriggerInfo As Global.System.Data.DataColumn
        
        Private columncolInstance As Global.System.Data.DataColumn
        
        Private columncolComputername As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblWorkflows"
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
        Public ReadOnly Property colNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colIntervalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolInterval
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colTriggerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolTrigger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colRundaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolRundays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colRunTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolRunTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colFixedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolFixed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colTriggerInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolTriggerInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolInstance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colComputernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolComputername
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblWorkflowsRow
            Get
                Return CType(Me.Rows(index),tblWorkflowsRow)
            End Get
        End Property
        
        Public Event tblWorkflowsRowChanging As tblWorkflowsRowChangeEventHandler
        
        Public Event tblWorkflowsRowChanged As tblWorkflowsRowChangeEventHandler
        
        Public Event tblWorkflowsRowDeleting As tblWorkflowsRowChangeEventHandler
        
        Public Event tblWorkflowsRowDeleted As tblWorkflowsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblWorkflowsRow(ByVal row As tblWorkflowsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblWorkflowsRow(ByVal colName As String, ByVal colInterval As String, ByVal colTrigger As String, ByVal colRundays As String, ByVal colRunTime As String, ByVal colFixed As String, ByVal colStatus As String, ByVal colTriggerInfo As String, ByVal colInstance As String, ByVal colComputername As String) As tblWorkflowsRow
            Dim rowtblWorkflowsRow As tblWorkflowsRow = CType(Me.NewRow,tblWorkflowsRow)
            Dim columnValuesArray() As Object = New Object() {colName, colInterval, colTrigger, colRundays, colRunTime, colFixed, colStatus, colTriggerInfo, colInstance, colComputername}
            rowtblWorkflowsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblWorkflowsRow)
            Return rowtblWorkflowsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblWorkflowsDataTable = CType(MyBase.Clone,tblWorkflowsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblWorkflowsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncolName = MyBase.Columns("colName")
            Me.columncolInterval = MyBase.Columns("colInterval")
            Me.columncolTrigger = MyBase.Columns("colTrigger")
            Me.columncolRundays = MyBase.Columns("colRundays")
            Me.columncolRunTime = MyBase.Columns("colRunTime")
            Me.columncolFixed = MyBase.Columns("colFixed")
            Me.columncolStatus = MyBase.Columns("colStatus")
            Me.columncolTriggerInfo = MyBase.Columns("colTriggerInfo")
            Me.columncolInstance = MyBase.Columns("colInstance")
            Me.columncolComputername = MyBase.Columns("colComputername")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncolName = New Global.System.Data.DataColumn("colName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolName)
            Me.columncolInterval = New Global.System.Data.DataColumn("colInterval", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolInterval)
            Me.columncolTrigger = New Global.System.Data.DataColumn("colTrigger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolTrigger)
            Me.columncolRundays = New Global.System.Data.DataColumn("colRundays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolRundays)
            Me.columncolRunTime = New Global.System.Data.DataColumn("colRunTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolRunTime)
            Me.columncolFixed = New Global.System.Data.DataColumn("colFixed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolFixed)
            Me.columncolStatus = New Global.System.Data.DataColumn("colStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolStatus)
            Me.columncolTriggerInfo = New Global.System.Data.DataColumn("colTriggerInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolTriggerInfo)
            Me.columncolInstance = New Global.System.Data.DataColumn("colInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolInstance)
            Me.columncolComputername = New Global.System.Data.DataColumn("colComputername", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolComputername)
            Me.columncolName.MaxLength = 255
            Me.columncolInterval.MaxLength = 255
            Me.columncolTrigger.MaxLength = 255
            Me.columncolRundays.MaxLength = 255
            Me.columncolRunTime.MaxLength = 255
            Me.columncolFixed.MaxLength = 255
            Me.columncolStatus.MaxLength = 255
            Me.columncolTriggerInfo.MaxLength = 255
            Me.columncolInstance.MaxLength = 255
            Me.columncolComputername.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblWorkflowsRow() As tblWorkflowsRow
            Return CType(Me.NewRow,tblWorkflowsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblWorkflowsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblWorkflowsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblWorkflowsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblWorkflowsRowChanged(Me, New tblWorkflowsRowChangeEvent(CType(e.Row,tblWorkflowsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblWorkflowsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblWorkflowsRowChanging(Me, New tblWorkflowsRowChangeEvent(CType(e.Row,tblWorkflowsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblWorkflowsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblWorkflowsRowDeleted(Me, New tblWorkflowsRowChangeEvent(CType(e.Row,tblWorkflowsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblWorkflowsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblWorkflowsRowDeleting(Me, New tblWorkflowsRowChangeEvent(CType(e.Row,tblWorkflowsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblWorkflowsRow(ByVal row As tblWorkflowsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dbReportsDataSet = New dbReportsDataSet()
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
            attribute2.FixedValue = "tblWorkflowsDataTable"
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblCommandsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblCommands As tblCommandsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblCommands = CType(Me.Table,tblCommandsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colEnabled() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCommands.colEnabledColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colEnabled' in table 'tblCommands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCommands.colEnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCommands.colNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colName' in table 'tblCommands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCommands.colNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCommands.colIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colID' in table 'tblCommands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCommands.colIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colComment() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCommands.colCommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colComment' in table 'tblCommands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCommands.colCommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colInstance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCommands.colInstanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colInstance' in table 'tblCommands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCommands.colInstanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colWorkflowName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCommands.colWorkflowNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colWorkflowName' in table 'tblCommands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCommands.colWorkflowNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolEnabledNull() As Boolean
            Return Me.IsNull(Me.tabletblCommands.colEnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolEnabledNull()
            Me(Me.tabletblCommands.colEnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolNameNull() As Boolean
            Return Me.IsNull(Me.tabletblCommands.colNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolNameNull()
            Me(Me.tabletblCommands.colNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolIDNull() As Boolean
            Return Me.IsNull(Me.tabletblCommands.colIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolIDNull()
            Me(Me.tabletblCommands.colIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolCommentNull() As Boolean
            Return Me.IsNull(Me.tabletblCommands.colCommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolCommentNull()
            Me(Me.tabletblCommands.colCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolInstanceNull() As Boolean
            Return Me.IsNull(Me.tabletblCommands.colInstanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolInstanceNull()
            Me(Me.tabletblCommands.colInstanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolWorkflowNameNull() As Boolean
            Return Me.IsNull(Me.tabletblCommands.colWorkflowNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolWorkflowNameNull()
            Me(Me.tabletblCommands.colWorkflowNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWorkflowPropertiesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblWorkflowProperties As tblWorkflowPropertiesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblWorkflowProperties = CType(Me.Table,tblWorkflowPropertiesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colName' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colDescription' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colHotfolder() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colHotfolderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colHotfolder' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colHotfolderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colSortOrder() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colSortOrderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colSortOrder' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colSortOrderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colEnabled() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colEnabledColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colEnabled' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colEnabledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colShared() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colSharedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colShared' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colSharedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colIncludeSubdir() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colIncludeSubdirColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colIncludeSubdir' in table 'tblWorkflowProperties' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colIncludeSubdirColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colIncludeHidden() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colIncludeHiddenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colIncludeHidden' in table 'tblWorkflowProperties' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colIncludeHiddenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colSingleFile() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colSingleFileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colSingleFile' in table 'tblWorkflowProperties' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colSingleFileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colUseArchiveBit() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colUseArchiveBitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colUseArchiveBit' in table 'tblWorkflowProperties' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colUseArchiveBitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colProcesLocked() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colProcesLockedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colProcesLocked' in table 'tblWorkflowProperties' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colProcesLockedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colDirectoryTrigger() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colDirectoryTriggerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colDirectoryTrigger' in table 'tblWorkflowProperties' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colDirectoryTriggerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colInputFilter() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colInputFilterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colInputFilter' in table 'tblWorkflowProperties' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colInputFilterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colRejectFilter() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colRejectFilterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colRejectFilter' in table 'tblWorkflowProperties' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colRejectFilterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colInterval() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colIntervalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colInterval' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colIntervalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colTrigger() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colTriggerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colTrigger' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colTriggerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colStableTimer() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colStableTimerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colStableTimer' in table 'tblWorkflowProperties' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colStableTimerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colRundays() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colRundaysColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colRundays' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colRundaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colRunTime() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colRunTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colRunTime' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colRunTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colFixed() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colFixedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colFixed' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colFixedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colInstance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflowProperties.colInstanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colInstance' in table 'tblWorkflowProperties' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflowProperties.colInstanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolNameNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolNameNull()
            Me(Me.tabletblWorkflowProperties.colNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolDescriptionNull()
            Me(Me.tabletblWorkflowProperties.colDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolHotfolderNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colHotfolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolHotfolderNull()
            Me(Me.tabletblWorkflowProperties.colHotfolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolSortOrderNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colSortOrderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolSortOrderNull()
            Me(Me.tabletblWorkflowProperties.colSortOrderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolEnabledNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colEnabledColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolEnabledNull()
            Me(Me.tabletblWorkflowProperties.colEnabledColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolSharedNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colSharedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolSharedNull()
            Me(Me.tabletblWorkflowProperties.colSharedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolIncludeSubdirNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colIncludeSubdirColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolIncludeSubdirNull()
            Me(Me.tabletblWorkflowProperties.colIncludeSubdirColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolIncludeHiddenNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colIncludeHiddenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolIncludeHiddenNull()
            Me(Me.tabletblWorkflowProperties.colIncludeHiddenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolSingleFileNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colSingleFileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolSingleFileNull()
            Me(Me.tabletblWorkflowProperties.colSingleFileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolUseArchiveBitNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colUseArchiveBitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolUseArchiveBitNull()
            Me(Me.tabletblWorkflowProperties.colUseArchiveBitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolProcesLockedNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colProcesLockedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolProcesLockedNull()
            Me(Me.tabletblWorkflowProperties.colProcesLockedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolDirectoryTriggerNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colDirectoryTriggerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolDirectoryTriggerNull()
            Me(Me.tabletblWorkflowProperties.colDirectoryTriggerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolInputFilterNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colInputFilterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolInputFilterNull()
            Me(Me.tabletblWorkflowProperties.colInputFilterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolRejectFilterNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colRejectFilterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolRejectFilterNull()
            Me(Me.tabletblWorkflowProperties.colRejectFilterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolIntervalNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colIntervalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolIntervalNull()
            Me(Me.tabletblWorkflowProperties.colIntervalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolTriggerNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colTriggerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolTriggerNull()
            Me(Me.tabletblWorkflowProperties.colTriggerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolStableTimerNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colStableTimerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolStableTimerNull()
            Me(Me.tabletblWorkflowProperties.colStableTimerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolRundaysNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colRundaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolRundaysNull()
            Me(Me.tabletblWorkflowProperties.colRundaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolRunTimeNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colRunTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolRunTimeNull()
            Me(Me.tabletblWorkflowProperties.colRunTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolFixedNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colFixedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolFixedNull()
            Me(Me.tabletblWorkflowProperties.colFixedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolInstanceNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflowProperties.colInstanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolInstanceNull()
            Me(Me.tabletblWorkflowProperties.colInstanceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWorkflowsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblWorkflows As tblWorkflowsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblWorkflows = CType(Me.Table,tblWorkflowsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colName' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colInterval() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colIntervalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colInterval' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colIntervalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colTrigger() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colTriggerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colTrigger' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colTriggerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colRundays() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colRundaysColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colRundays' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colRundaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colRunTime() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colRunTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colRunTime' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colRunTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colFixed() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colFixedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colFixed' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colFixedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colStatus' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colTriggerInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colTriggerInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colTriggerInfo' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colTriggerInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colInstance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colInstanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colInstance' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colInstanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colComputername() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWorkflows.colComputernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colComputername' in table 'tblWorkflows' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWorkflows.colComputernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolNameNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolNameNull()
            Me(Me.tabletblWorkflows.colNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolIntervalNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colIntervalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolIntervalNull()
            Me(Me.tabletblWorkflows.colIntervalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolTriggerNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colTriggerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolTriggerNull()
            Me(Me.tabletblWorkflows.colTriggerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolRundaysNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colRundaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolRundaysNull()
            Me(Me.tabletblWorkflows.colRundaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolRunTimeNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colRunTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolRunTimeNull()
            Me(Me.tabletblWorkflows.colRunTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolFixedNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colFixedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolFixedNull()
            Me(Me.tabletblWorkflows.colFixedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolStatusNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolStatusNull()
            Me(Me.tabletblWorkflows.colStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolTriggerInfoNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colTriggerInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolTriggerInfoNull()
            Me(Me.tabletblWorkflows.colTriggerInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolInstanceNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colInstanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolInstanceNull()
            Me(Me.tabletblWorkflows.colInstanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolComputernameNull() As Boolean
            Return Me.IsNull(Me.tabletblWorkflows.colComputernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolComputernameNull()
            Me(Me.tabletblWorkflows.colComputernameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblCommandsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblCommandsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblCommandsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblCommandsRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWorkflowPropertiesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblWorkflowPropertiesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblWorkflowPropertiesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblWorkflowPropertiesRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWorkflowsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblWorkflowsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblWorkflowsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblWorkflowsRow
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
    
    Public Delegate Sub tblCommandsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblCommandsRowChangeEvent)
    
    Public Delegate Sub tblWorkflowPropertiesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblWorkflowPropertiesRowChangeEvent)
    
    Public Delegate Sub tblWorkflowsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblWorkflowsRowChangeEvent)
End Class

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ImportDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class ImportDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableSFTable As SFTableDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' When a table is removed, SchemaChanged rebinds the field, so SFTable returns Nothing
        ' rather than a detached table. Relation changes use the same handler, but only removals
        ' act.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' A binary payload already holds the typed table, and that table's own deserializing
        ' constructor binds its column fields. So only the dataset field is rebound here, with
        ' initTable False.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' Only the schema text comes from the serialization info here. The rows are loaded later
        ' by GetSerializationData, so the typed table must have its columns before that call.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is read into a plain DataSet first. This lets the SFTable
        ' found there be replaced by an SFTableDataTable; reading straight into this object would
        ' not produce the typed table.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("SFTable")) Is Nothing) Then
                ' The typed table built from the plain one copies name and settings but no
                ' columns, and the Merge below adds them. If the schema text has no SFTable, no
                ' table is added and the SFTable property returns Nothing.
                MyBase.Tables.Add(New SFTableDataTable(ds.Tables("SFTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets the merge create the columns that the freshly built
            ' typed table lacks.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Binds tableSFTable and the column fields to the merged columns. Without it every
            ' column property stays Nothing and the row accessors fail.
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
    Public ReadOnly Property SFTable() As SFTableDataTable
        Get
            Return Me.tableSFTable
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
        ' The base copy has its own table objects, so the clone's field is rebound to the clone's
        ' SFTable.
        Dim cln As ImportDataSet = CType(MyBase.Clone,ImportDataSet)
        cln.InitVars
        ' The new instance starts with the IncludeSchema mode set by InitClass, so the current
        ' mode is copied over explicitly.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' False keeps the designer from writing the table and relation contents, since InitClass
        ' rebuilds the fixed schema.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the current tables, so the typed table is replaced by one built from the
            ' incoming XML. The field stays Nothing until InitVars at the end.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("SFTable")) Is Nothing) Then
                MyBase.Tables.Add(New SFTableDataTable(ds.Tables("SFTable")))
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
            ' Without an embedded schema the XML is read into the existing typed table, and
            ' InitVars then rebinds the fields.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' WriteXmlSchema leaves the stream at its end. Without rewinding to 0, XmlSchema.Read
        ' would see no input.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' A table named SFTable that is not an SFTableDataTable makes this cast throw
        ' InvalidCastException. With no such table the field becomes Nothing.
        Me.tableSFTable = CType(MyBase.Tables("SFTable"),SFTableDataTable)
        If (initTable = true) Then
            ' initTable False skips the column rebinding for callers whose table has already bound
            ' its own columns.
            If (Not (Me.tableSFTable) Is Nothing) Then
                Me.tableSFTable.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ImportDataSet"
        Me.Prefix = ""
        ' This namespace is also the target of the schema from GetSchemaSerializable and the fixed
        ' namespace attribute in GetTypedTableSchema. Changing it changes both.
        Me.Namespace = "http://tempuri.org/DemoDataSet.xsd"
        ' No constraints are declared in this schema, so this matters only for constraints added
        ' later.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSFTable = New SFTableDataTable()
        MyBase.Tables.Add(Me.tableSFTable)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSFTable() As Boolean
        ' The designer looks for ShouldSerialize methods by property name. False keeps the SFTable
        ' contents out of designer output.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals need handling. An added table is picked up by the InitVars calls that
        ' follow every rebuild.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ImportDataSet = New ImportDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When the set already holds schemas for this target namespace, each is written out and
        ' compared with this dataset's schema. A match returns the type without adding, so
        ' repeated calls do not load the same schema twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused for every candidate, so it is emptied before the next schema is
                    ' written into it.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths cannot match, so the byte loop runs only on
                    ' equal-length candidates.
                    If (s1.Length = s2.Length) Then
                        ' Both streams sit at their end after Write and must be rewound before
                        ' reading.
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
        ' Reached when no schema for the namespace exists or none matched. The wildcard in the
        ' returned type admits elements of the dataset namespace, which this schema declares.
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub SFTableRowChangeEventHandler(ByVal sender As Object, ByVal e As SFTableRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SFTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPlus1 As Global.System.Data.DataColumn
        
        Private columnPLUS2 As Global.System.Data.DataColumn
        
        Private columnPLUS3 As Global.System.Data.DataColumn
        
        Private columnPLUS4 As Global.System.Data.DataColumn
        
        Private columnPLUS5 As Global.System.Data.DataColumn
        
        Private columnPLUS6 As Global.System.Data.DataColumn
        
        Private columnPLUS7 As Global.System.Data.DataColumn
        
        Private columnPLUS8 As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SFTable"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' The source table must belong to a DataSet, because every comparison reads
            ' table.DataSet. Only values that differ from the source dataset's are copied, so
            ' inherited settings keep following whatever dataset takes this table.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their name text rather than by reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            ' No columns are copied here. The caller must add them, as the Merge in ImportDataSet
            ' does.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' The base constructor restores the columns, and InitVars binds the typed fields to
            ' them by name.
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Plus1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlus1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUS8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SFTableRow
            Get
                ' An index outside 0 to Count - 1 fails in Rows.
                Return CType(Me.Rows(index),SFTableRow)
            End Get
        End Property
        
        Public Event SFTableRowChanging As SFTableRowChangeEventHandler
        
        Public Event SFTableRowChanged As SFTableRowChangeEventHandler
        
        Public Event SFTableRowDeleting As SFTableRowChangeEventHandler
        
        Public Event SFTableRowDeleted As SFTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSFTableRow(ByVal row As SFTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSFTableRow(ByVal Plus1 As String, ByVal PLUS2 As String, ByVal PLUS3 As String, ByVal PLUS4 As String, ByVal PLUS5 As String, ByVal PLUS6 As String, ByVal PLUS7 As String, ByVal PLUS8 As String, ByVal id As Integer) As SFTableRow
            ' NewRow yields an SFTableRow because NewRowFromBuilder is overridden below.
            Dim rowSFTableRow As SFTableRow = CType(Me.NewRow,SFTableRow)
            ' Values must follow the column order PLUS1 to PLUS8 and then id. For example, ("a",
            ' "b", "c", "d", "e", "f", "g", "h", 5) gives PLUS1 = "a", PLUS8 = "h" and id = 5.
            Dim columnValuesArray() As Object = New Object() {Plus1, PLUS2, PLUS3, PLUS4, PLUS5, PLUS6, PLUS7, PLUS8, id}
            rowSFTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSFTableRow)
            Return rowSFTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumeration yields the DataRow objects, so For Each over the table gives SFTableRow
            ' items typed as Object.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Rebinds the clone's column fields to the clone's own columns by name, so they never
            ' point into the source table.
            Dim cln As SFTableDataTable = CType(MyBase.Clone,SFTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base Clone and copy paths use this to create the typed class instead of a plain
            ' DataTable.
            Return New SFTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Columns are looked up by name, and the first is named PLUS1 even though its field
            ' and property use Plus1. A column missing from the table leaves its field Nothing.
            Me.columnPlus1 = MyBase.Columns("PLUS1")
            Me.columnPLUS2 = MyBase.Columns("PLUS2")
            Me.columnPLUS3 = MyBase.Columns("PLUS3")
            Me.columnPLUS4 = MyBase.Columns("PLUS4")
            Me.columnPLUS5 = MyBase.Columns("PLUS5")
            Me.columnPLUS6 = MyBase.Columns("PLUS6")
            Me.columnPLUS7 = MyBase.Columns("PLUS7")
            Me.columnPLUS8 = MyBase.Columns("PLUS8")
            Me.columnid = MyBase.Columns("id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Column order here fixes the order of ItemArray, which AddSFTableRow relies on: PLUS1
            ' to PLUS8, then id.
            Me.columnPlus1 = New Global.System.Data.DataColumn("PLUS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' These entries record that column PLUS1 maps to the property Plus1 and the field
            ' columnPlus1. The other columns share their property's name and carry no such
            ' entries.
            Me.columnPlus1.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Plus1")
            Me.columnPlus1.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Plus1Column")
            Me.columnPlus1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnPlus1")
            Me.columnPlus1.ExtendedProperties.Add("Generator_UserColumnName", "PLUS1")
            MyBase.Columns.Add(Me.columnPlus1)
            Me.columnPLUS2 = New Global.System.Data.DataColumn("PLUS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS2)
            Me.columnPLUS3 = New Global.System.Data.DataColumn("PLUS3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS3)
            Me.columnPLUS4 = New Global.System.Data.DataColumn("PLUS4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS4)
            Me.columnPLUS5 = New Global.System.Data.DataColumn("PLUS5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS5)
            Me.columnPLUS6 = New Global.System.Data.DataColumn("PLUS6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS6)
            Me.columnPLUS7 = New Global.System.Data.DataColumn("PLUS7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS7)
            Me.columnPLUS8 = New Global.System.Data.DataColumn("PLUS8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS8)
            ' id has no default and allows DBNull, so a row from NewSFTableRow holds DBNull in id
            ' until it is set.
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            ' Text longer than 50 characters is rejected with an ArgumentException. For example, a
            ' 51-character value fails, while 50 is accepted. The id column has no limit because
            ' MaxLength applies to text only.
            Me.columnPlus1.MaxLength = 50
            Me.columnPLUS2.MaxLength = 50
            Me.columnPLUS3.MaxLength = 50
            Me.columnPLUS4.MaxLength = 50
            Me.columnPLUS5.MaxLength = 50
            Me.columnPLUS6.MaxLength = 50
            Me.columnPLUS7.MaxLength = 50
            Me.columnPLUS8.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSFTableRow() As SFTableRow
            Return CType(Me.NewRow,SFTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SFTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SFTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so plain DataTable listeners see the change before
            ' typed ones. The typed arguments are built only when a typed handler is attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.SFTableRowChangedEvent) Is Nothing) Then
                ' The cast holds because every row of this table is created by NewRowFromBuilder.
                RaiseEvent SFTableRowChanged(Me, New SFTableRowChangeEvent(CType(e.Row,SFTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SFTableRowChangingEvent) Is Nothing) Then
                RaiseEvent SFTableRowChanging(Me, New SFTableRowChangeEvent(CType(e.Row,SFTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SFTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent SFTableRowDeleted(Me, New SFTableRowChangeEvent(CType(e.Row,SFTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SFTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent SFTableRowDeleting(Me, New SFTableRowChangeEvent(CType(e.Row,SFTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSFTableRow(ByVal row As SFTableRow)
            ' Rows.Remove detaches the row at once instead of marking it Deleted, so the removal
            ' is not kept as a pending change.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' The dataset is built only to read its namespace and its schema.
            Dim ds As ImportDataSet = New ImportDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Up to any number of optional elements from the XML Schema namespace may come first,
            ' checked laxly.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' At least one element from the diffgram namespace must follow.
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
            ' This fixed attribute names the typed table class the element maps to.
            attribute2.FixedValue = "SFTableDataTable"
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
    Public Class SFTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableSFTable As SFTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table cast once. This holds because rows are built only through
            ' SFTableDataTable.NewRowFromBuilder.
            Me.tableSFTable = CType(Me.Table,SFTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Plus1() As String
            Get
                ' A DBNull value reads as String.Empty, so null and an empty string look alike
                ' here. Call IsPlus1Null to tell them apart.
                If Me.IsPlus1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.Plus1Column),String)
                End If
            End Get
            Set
                ' Values over the column's 50-character MaxLength are rejected.
                Me(Me.tableSFTable.Plus1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS2() As String
            Get
                If Me.IsPLUS2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS2Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS3() As String
            Get
                If Me.IsPLUS3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS3Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS4() As String
            Get
                If Me.IsPLUS4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS4Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS5() As String
            Get
                If Me.IsPLUS5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS5Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS6() As String
            Get
                If Me.IsPLUS6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS6Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS7() As String
            Get
                If Me.IsPLUS7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS7Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS8() As String
            Get
                If Me.IsPLUS8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSFTable.PLUS8Column),String)
                End If
            End Get
            Set
                Me(Me.tableSFTable.PLUS8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Integer
            Get
                Try 
                    ' Unlike the text columns, id has no fallback for DBNull. The failed cast is
                    ' rethrown as StrongTypingException, so check IsidNull before reading an unset
                    ' id.
                    Return CType(Me(Me.tableSFTable.idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlus1Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.Plus1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlus1Null()
            ' DBNull marks the field empty; the Plus1 getter then returns String.Empty.
            Me(Me.tableSFTable.Plus1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS2Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS2Null()
            Me(Me.tableSFTable.PLUS2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS3Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS3Null()
            Me(Me.tableSFTable.PLUS3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS4Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS4Null()
            Me(Me.tableSFTable.PLUS4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS5Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS5Null()
            Me(Me.tableSFTable.PLUS5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS6Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS6Null()
            Me(Me.tableSFTable.PLUS6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS7Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS7Null()
            Me(Me.tableSFTable.PLUS7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUS8Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUS8Null()
            Me(Me.tableSFTable.PLUS8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSFTable.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            ' After this, reading id throws until a value is assigned.
            Me(Me.tableSFTable.idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SFTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SFTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SFTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' The row and action are stored as given, and both properties return them unchanged.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SFTableRow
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

' Holds one in-memory table, SFTable, keyed by an integer ID. Each row has four text fields (PLUS,
' USER1, USER2, USER3), a Boolean flag paired with each, and a CLEARME flag, exposed through a
' typed DataSet, DataTable and DataRow. The outer dataset builds the table in InitClass. Its
' deserialization, XML-reading and clone paths call InitVars, which re-points the cached table
' field and the table's cached column fields at the live objects. Typed row properties read and
' write through those cached columns, so the columns must be current before any property is used.
' The table's overrides rewrap the base row-change notifications as typed events, and both shared
' schema methods add the dataset's XML schema to a caller's schema set unless the comparison finds
' a match already there.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TitleInfoDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class TitleInfoDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the SFTable instance inside Tables. InitClass or InitVars sets it, and
    ''' it goes stale if that table is replaced without InitVars running afterwards.
    ''' </summary>
    Private tableSFTable As SFTableDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema, so serialized forms carry the schema unless a caller changes the
    ''' mode. Clone copies this field to the new instance explicitly.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the schema inside one BeginInit/EndInit pass, adding the typed table through
    ''' InitClass. It then attaches SchemaChanged to both the Tables and Relations collections, so a
    ''' later removal refreshes the cached table field.
    ''' </summary>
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
    
    ''' <summary>
    ''' Deserialization constructor. Passing false tells the base constructor not to build the
    ''' schema itself, so this constructor decides how. A binary payload is restored by the base,
    ''' leaving only the cached field to bind and the handlers to attach. InitVars(false) binds the
    ''' table field but leaves the table's column fields alone.
    ''' </summary>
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
        ' The schema travels as a string under the "XmlSchema" key of the serialization info.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is first loaded into a scratch DataSet. Any SFTable found
        ' there is re-created as the typed SFTableDataTable rather than a plain DataTable, and
        ' then the scratch set's properties and remaining schema are copied over.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the payload has no table named "SFTable", none is added here, and InitVars below
            ' leaves the cached table field null.
            If (Not (ds.Tables("SFTable")) Is Nothing) Then
                MyBase.Tables.Add(New SFTableDataTable(ds.Tables("SFTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges false and MissingSchemaAction.Add brings in the scratch
            ' set's other tables, columns and relations. SFTable was added first under the same
            ' name, so Merge matches it instead of adding a second copy.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The parameterless overload passes true, so the table's column fields are bound as
            ' well; the typed row properties depend on them.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read only after the schema has been established by one of the two branches
        ' above.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, once the schema is final, so later table or relation
        ' removals re-run InitVars.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field, so it reflects whatever InitVars or InitClass last stored. It is
    ''' null after deserializing a payload that lacked SFTable.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property SFTable() As SFTableDataTable
        Get
            Return Me.tableSFTable
        End Get
    End Property
    
    ''' <summary>
    ''' The mode is kept in the local field instead of the base. Clone carries it over explicitly
    ''' for that reason.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(true), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadowed only to hide the collection from designer serialization; it returns the very same
    ''' base collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Re-runs InitClass inside BeginInit/EndInit, rebuilding the typed schema, including the
    ''' SFTable table, whenever the base class asks for it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base clone copies the schema and yields a TitleInfoDataSet. InitVars then re-reads the
    ''' clone's own table and columns by name, and the serialization mode is copied because it lives
    ''' in the local field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As TitleInfoDataSet = CType(MyBase.Clone,TitleInfoDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Tables and Relations are never reported as needing serialization, since the class's own
    ''' InitClass already defines their content.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads this dataset from an XmlReader. When the XML embeds a schema, it follows the same
    ''' scratch-dataset route as the deserialization constructor so that SFTable ends up typed;
    ''' otherwise it reads the XML into the existing schema and rebinds the cached fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the set first, so the typed table added below does not meet the table
            ' InitClass already created under the same name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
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
            ' No scratch set is needed here: the existing typed table receives the data, and
            ' InitVars refreshes the cached references afterwards.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the schema object by writing the dataset schema to an in-memory stream and parsing
    ''' it back as an XmlSchema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream, because the writer left it positioned at the end and XmlSchema.Read
        ' reads from the current position.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience overload that binds both the table field and the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks up the table named "SFTable" and casts it to the typed class. If that name is absent
    ''' the field becomes null and the column step is skipped; a plain DataTable of that name makes
    ''' the cast throw InvalidCastException. Passing false skips the table's own InitVars, as on the
    ''' binary deserialization path.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableSFTable = CType(MyBase.Tables("SFTable"),SFTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSFTable) Is Nothing) Then
                Me.tableSFTable.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset name, prefix and namespace that appear in XML output and creates the typed
    ''' table. Both callers wrap it in BeginInit/EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TitleInfoDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TitleInfoDataSet.xsd"
        ' With constraints enforced, the unique key on ID is checked as rows are added or changed.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSFTable = New SFTableDataTable
        MyBase.Tables.Add(Me.tableSFTable)
    End Sub
    
    ''' <summary>
    ''' Keeps the SFTable property out of designer serialization; the table is rebuilt by InitClass
    ''' instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSFTable() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to Remove. After a table or relation leaves its collection, InitVars refreshes
    ''' tableSFTable so it does not keep the removed table, becoming null if SFTable itself was
    ''' removed. Additions are ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named by the XmlSchemaProviderAttribute on the class. It returns a complex
    ''' type whose sequence holds one wildcard element in the dataset's namespace, and it adds the
    ''' full dataset schema to xs unless the comparison below matches a schema already registered
    ''' for that target namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As TitleInfoDataSet = New TitleInfoDataSet
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The comparison is needed only when xs already holds schemas for this namespace;
        ' otherwise the schema is added directly below.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The candidate schema is serialized once into s1. Each existing schema is then
                ' written into s2, which is truncated before every write so it can be reused.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different length are skipped at once. For equal lengths, the
                    ' inner loop advances while bytes agree, and the schema counts as already
                    ' present if s1's position then equals its length. For example, two 900-byte
                    ' streams that first differ at index 10 stop with s1 at position 11, so the
                    ' next candidate is tried.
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
                ' Runs on every exit from the Try, including the early Return on a match, closing
                ' both streams.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no existing schema matched or none existed for the namespace; the complex
        ' type is returned in either case.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events. The argument carries the typed row and the
    ''' DataRowAction.
    ''' </summary>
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
        
        ''' <summary>
        ''' Cached column references, one per column. InitClass fills them for a new table and
        ''' InitVars re-reads them by name after cloning or deserialization; the typed row
        ''' properties go through them.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnPLUS As Global.System.Data.DataColumn
        
        Private columnPLUSDUPS As Global.System.Data.DataColumn
        
        Private columnUSER1 As Global.System.Data.DataColumn
        
        Private columnUSER1DUPS As Global.System.Data.DataColumn
        
        Private columnUSER2 As Global.System.Data.DataColumn
        
        Private columnUSER2DUPS As Global.System.Data.DataColumn
        
        Private columnUSER3 As Global.System.Data.DataColumn
        
        Private columnUSER3DUPS As Global.System.Data.DataColumn
        
        Private columnCLEARME As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The table is named "SFTable" before InitClass runs; that is the name InitVars and the
        ''' dataset's deserialization code look up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SFTable"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed table from a table read out of a schema. CaseSensitive, Locale and
        ''' Namespace are set only where they differ from the source table's dataset, so otherwise
        ''' they keep following the dataset this table joins. No columns are created here; they
        ''' arrive through the later Merge, and InitVars binds them. table.DataSet must not be null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form rather than by reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores columns and rows from the serialization info, and InitVars
        ''' then binds the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns its cached field and gives null if InitVars ran on a table
        ''' lacking that column name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUSDUPSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUSDUPS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER1DUPSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER1DUPS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER2DUPSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER2DUPS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER3DUPSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER3DUPS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CLEARMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLEARME
            End Get
        End Property
        
        ''' <summary>
        ''' Equals Rows.Count, so rows marked Deleted but not yet accepted are still counted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes by position, with the same range rules as Rows. The cast holds because
        ''' NewRowFromBuilder makes every row an SFTableRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SFTableRow
            Get
                Return CType(Me.Rows(index),SFTableRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events below are raised by the On-overrides, each after its base
        ''' counterpart.
        ''' </summary>
        Public Event SFTableRowChanging As SFTableRowChangeEventHandler
        
        Public Event SFTableRowChanged As SFTableRowChangeEventHandler
        
        Public Event SFTableRowDeleting As SFTableRowChangeEventHandler
        
        Public Event SFTableRowDeleted As SFTableRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewSFTableRow. Rows.Add rejects a row that belongs to another table
        ''' or is already in one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSFTableRow(ByVal row As SFTableRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The array order must match the column order set in InitClass: ID, PLUS, PLUSDUPS, USER1,
        ''' USER1DUPS, USER2, USER2DUPS, USER3, USER3DUPS, CLEARME. A text value longer than 50
        ''' characters is rejected, and a duplicate ID fails with a ConstraintException on Add,
        ''' leaving the row out of the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSFTableRow(ByVal ID As Integer, ByVal PLUS As String, ByVal PLUSDUPS As Boolean, ByVal USER1 As String, ByVal USER1DUPS As Boolean, ByVal USER2 As String, ByVal USER2DUPS As Boolean, ByVal USER3 As String, ByVal USER3DUPS As Boolean, ByVal CLEARME As Boolean) As SFTableRow
            Dim rowSFTableRow As SFTableRow = CType(Me.NewRow,SFTableRow)
            Dim columnValuesArray() As Object = New Object() {ID, PLUS, PLUSDUPS, USER1, USER1DUPS, USER2, USER2DUPS, USER3, USER3DUPS, CLEARME}
            rowSFTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSFTableRow)
            Return rowSFTableRow
        End Function
        
        ''' <summary>
        ''' Uses Rows.Find on the primary key, which is ID because Constraint1 was created as a
        ''' primary key. Returns null when no row has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As SFTableRow
            Return CType(Me.Rows.Find(New Object() {ID}),SFTableRow)
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so a For Each over the table yields the SFTableRow instances as Object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' After the base clone, InitVars re-reads the column fields by name from the clone's own
        ''' Columns collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SFTableDataTable = CType(MyBase.Clone,SFTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this when it needs a fresh instance, so copies it makes stay typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SFTableDataTable
        End Function
        
        ''' <summary>
        ''' Each field is looked up by column name; a missing name leaves that field null, and row
        ''' properties using it then cannot reach their column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnPLUS = MyBase.Columns("PLUS")
            Me.columnPLUSDUPS = MyBase.Columns("PLUSDUPS")
            Me.columnUSER1 = MyBase.Columns("USER1")
            Me.columnUSER1DUPS = MyBase.Columns("USER1DUPS")
            Me.columnUSER2 = MyBase.Columns("USER2")
            Me.columnUSER2DUPS = MyBase.Columns("USER2DUPS")
            Me.columnUSER3 = MyBase.Columns("USER3")
            Me.columnUSER3DUPS = MyBase.Columns("USER3DUPS")
            Me.columnCLEARME = MyBase.Columns("CLEARME")
        End Sub
        
        ''' <summary>
        ''' Creates the ten columns in the order AddSFTableRow relies on, then adds the key and
        ''' length rules. ID may never be DBNull, so every row must have an ID before it is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnPLUS = New Global.System.Data.DataColumn("PLUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS)
            Me.columnPLUSDUPS = New Global.System.Data.DataColumn("PLUSDUPS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUSDUPS)
            Me.columnUSER1 = New Global.System.Data.DataColumn("USER1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER1)
            Me.columnUSER1DUPS = New Global.System.Data.DataColumn("USER1DUPS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER1DUPS)
            Me.columnUSER2 = New Global.System.Data.DataColumn("USER2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER2)
            Me.columnUSER2DUPS = New Global.System.Data.DataColumn("USER2DUPS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER2DUPS)
            Me.columnUSER3 = New Global.System.Data.DataColumn("USER3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER3)
            Me.columnUSER3DUPS = New Global.System.Data.DataColumn("USER3DUPS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER3DUPS)
            Me.columnCLEARME = New Global.System.Data.DataColumn("CLEARME", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLEARME)
            ' The true argument makes ID the primary key, which FindByID depends on; the Unique
            ' setting below restates the same rule.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            ' Applies to the four text columns: a 50-character value is accepted and a
            ' 51-character value is rejected.
            Me.columnPLUS.MaxLength = 50
            Me.columnUSER1.MaxLength = 50
            Me.columnUSER2.MaxLength = 50
            Me.columnUSER3.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row; it joins the table only through AddSFTableRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSFTableRow() As SFTableRow
            Return CType(Me.NewRow,SFTableRow)
        End Function
        
        ''' <summary>
        ''' Makes every row the table creates an SFTableRow, which the casts in Item, FindByID and
        ''' the events rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SFTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SFTableRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first so standard RowChanged listeners fire, and then the typed
        ''' event is raised with the same row and action. The other three overrides follow this
        ''' pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' SFTableRowChangedEvent is the delegate field Visual Basic keeps behind the event;
            ' when it is Nothing, nobody listens, and no event argument is allocated.
            If (Not (Me.SFTableRowChangedEvent) Is Nothing) Then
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
        
        ''' <summary>
        ''' Rows.Remove takes the row out at once rather than marking it Deleted, so no pending
        ''' deletion is left for change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSFTableRow(ByVal row As SFTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table type. The complex type has a lax wildcard for any number
        ''' of XML Schema elements, followed by a required diffgram element, plus fixed attributes
        ''' naming the dataset namespace and the table type. The dataset schema is added to xs using
        ''' the same comparison as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As TitleInfoDataSet = New TitleInfoDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue makes the schema elements optional and
            ' unbounded, while MinOccurs 1 below makes the diffgram element required.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SFTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The same length and byte comparison as in GetTypedDataSetSchema decides whether the
            ' schema is added again.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        
        ''' <summary>
        ''' The owning table, cast once so every accessor can reach the typed column fields.
        ''' </summary>
        Private tableSFTable As SFTableDataTable
        
        ''' <summary>
        ''' Called only through NewRowFromBuilder, so Me.Table is an SFTableDataTable here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSFTable = CType(Me.Table,SFTableDataTable)
        End Sub
        
        ''' <summary>
        ''' ID has no DBNull guard. Reading it on a new row before a value is assigned fails with
        ''' the plain InvalidCastException from CType.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSFTable.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSFTable.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull value makes CType throw InvalidCastException, which is rethrown as
        ''' StrongTypingException naming the column. Check IsPLUSNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.PLUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PLUS' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.PLUSColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Boolean flag properties use the same guard; USER1 through USER3, their flags and
        ''' CLEARME repeat these two patterns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUSDUPS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.PLUSDUPSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PLUSDUPS' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.PLUSDUPSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.USER1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER1' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.USER1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER1DUPS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.USER1DUPSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER1DUPS' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.USER1DUPSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.USER2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER2' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.USER2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER2DUPS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.USER2DUPSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER2DUPS' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.USER2DUPSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.USER3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER3' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.USER3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER3DUPS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.USER3DUPSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER3DUPS' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.USER3DUPSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CLEARME() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSFTable.CLEARMEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLEARME' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSFTable.CLEARMEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNull tests the cell for DBNull. Each Is-Null/Set-Null pair below serves its column the
        ''' same way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUSNull() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUSColumn)
        End Function
        
        ''' <summary>
        ''' Stores Convert.DBNull directly. For the Boolean columns this is the only way to clear a
        ''' value, since their properties take a non-nullable Boolean.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUSNull()
            Me(Me.tableSFTable.PLUSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUSDUPSNull() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUSDUPSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUSDUPSNull()
            Me(Me.tableSFTable.PLUSDUPSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER1Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.USER1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER1Null()
            Me(Me.tableSFTable.USER1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER1DUPSNull() As Boolean
            Return Me.IsNull(Me.tableSFTable.USER1DUPSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER1DUPSNull()
            Me(Me.tableSFTable.USER1DUPSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER2Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.USER2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER2Null()
            Me(Me.tableSFTable.USER2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER2DUPSNull() As Boolean
            Return Me.IsNull(Me.tableSFTable.USER2DUPSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER2DUPSNull()
            Me(Me.tableSFTable.USER2DUPSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER3Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.USER3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER3Null()
            Me(Me.tableSFTable.USER3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER3DUPSNull() As Boolean
            Return Me.IsNull(Me.tableSFTable.USER3DUPSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER3DUPSNull()
            Me(Me.tableSFTable.USER3DUPSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCLEARMENull() As Boolean
            Return Me.IsNull(Me.tableSFTable.CLEARMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCLEARMENull()
            Me(Me.tableSFTable.CLEARMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SFTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Immutable event data: the constructor fills both fields, and the properties only read
        ''' them.
        ''' </summary>
        Private eventRow As SFTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' The table's On-overrides pass e.Row and e.Action from the base event, so Action reports
        ''' the same change kind, such as Add, Change or Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SFTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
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

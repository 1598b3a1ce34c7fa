' A typed DataSet holding one table, SFTable, with eight string columns of up to 50 characters and
' an auto-incrementing integer key named id. The outer class builds the table in InitClass and
' keeps a cached reference to it, which InitVars refreshes after a removal from Tables or
' Relations, after cloning and after deserialization. SFTableDataTable caches its column objects
' the same way, creates SFTableRow instances for every new row, and re-raises the base row events
' as typed events carrying SFTableRowChangeEvent. Binary and XML serialization are both supported,
' with the schema either included in the stream or taken from this class. The shared
' schema-provider methods add the dataset schema to an XmlSchemaSet only when no byte-identical
' schema is already registered under the same target namespace.
Option Strict Off
Option Explicit On

<System.Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.ComponentModel.ToolboxItem(True), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 System.Xml.Serialization.XmlRootAttribute("User2DataSet"), _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class User2DataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached typed reference to the table named "SFTable" in MyBase.Tables. It is Nothing when
    ''' that collection has no such table, for example after the table was removed or when a
    ''' deserialized schema lacked it.
    ''' </summary>
    Private tableSFTable As SFTableDataTable

    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. InitClass sets it to
    ''' IncludeSchema again, and Clone copies it to the new instance.
    ''' </summary>
    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' On the XML path the schema text is stored under the "XmlSchema" key and is read before
        ' any row data.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' With IncludeSchema, the schema goes into a scratch DataSet first. A typed
        ' SFTableDataTable is then added with only its table-level settings, and Merge with
        ' MissingSchemaAction.Add supplies the columns. With ExcludeSchema, the schema is read
        ' straight into this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' If the schema has no SFTable table, no typed table is added. Merge then brings in
            ' whatever tables exist as plain DataTables, and InitVars leaves tableSFTable as
            ' Nothing.
            If (Not (ds.Tables("SFTable")) Is Nothing) Then
                MyBase.Tables.Add(New SFTableDataTable(ds.Tables("SFTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merging with preserveChanges False copies the scratch dataset's schema in, adding
            ' the columns the typed table was created without.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Row data is restored only after the schema is complete, so the values land in the typed
        ' columns.
        Me.GetSerializationData(info, context)
        ' The handlers are attached last, so the removals and additions made while rebuilding the
        ' schema do not call back into InitVars.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Returns the cached table. It can be Nothing if a deserialized schema had no table named
    ''' SFTable.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property SFTable() As SFTableDataTable
        Get
            Return Me.tableSFTable
        End Get
    End Property

    ''' <summary>
    ''' The overridden property stores the mode locally rather than passing it to the base.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.BrowsableAttribute(True), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' collection object.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Hidden from designer serialization like Tables, and returns the base Relations collection
    ''' unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As DataSet
        Dim cln As User2DataSet = CType(MyBase.Clone, User2DataSet)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As DataSet = New DataSet()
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
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableSFTable = CType(MyBase.Tables("SFTable"), SFTableDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSFTable) Is Nothing) Then
                Me.tableSFTable.InitVars()
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "User2DataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/User2DataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        Me.tableSFTable = New SFTableDataTable()
        MyBase.Tables.Add(Me.tableSFTable)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeSFTable() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As User2DataSet = New User2DataSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        ' A fresh instance supplies the namespace, so the value always comes from InitClass and
        ' never from an altered instance.
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable

        If xs.Contains(dsSchema.TargetNamespace) Then
            ' s1 holds this dataset's serialized schema, written once. s2 is reused for each
            ' candidate already in xs.
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate is written, so leftover bytes
                    ' from the previous one are never compared.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal length is checked before any bytes are read. For example, a 1200-byte
                    ' s1 against a 1199-byte candidate skips the byte loop and moves on.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Both streams advance together, one byte per pass. The loop stops at the
                        ' end of s1 or after reading a pair of bytes that differ.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' When s1 has been read to its end, the schema counts as already
                        ' registered, and the method returns without adding it again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' Runs on every exit, including the early Return inside the loop, so both memory
                ' streams are closed.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when xs had no schema for the target namespace or no candidate matched, so the
        ' schema is registered here.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events of SFTableDataTable.
    ''' </summary>
    Public Delegate Sub SFTableRowChangeEventHandler(ByVal sender As Object, ByVal e As SFTableRowChangeEvent)

    ''' <summary>
    ''' Typed table for SFTable. A new table gets its columns from InitClass, while a cloned or
    ''' deserialized one binds its fields to existing columns by name through InitVars. Rows are
    ''' always created as SFTableRow through NewRowFromBuilder, which the typed casts throughout
    ''' rely on.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class SFTableDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column fields below are cached DataColumn references that SFTableRow reads through.
        ''' They are Nothing until InitClass or InitVars has run.
        ''' </summary>
        Private columnPLUS1 As DataColumn

        Private columnPLUS2 As DataColumn

        Private columnPLUS3 As DataColumn

        Private columnPLUS4 As DataColumn

        Private columnPLUS5 As DataColumn

        Private columnPLUS6 As DataColumn

        Private columnPLUS7 As DataColumn

        Private columnPLUS8 As DataColumn

        ''' <summary>
        ''' Key column: an auto-incrementing, non-null, unique Int32 that serves as the primary key
        ''' for FindByid.
        ''' </summary>
        Private columnid As DataColumn

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "SFTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column accessor returns the cached field, so the result reflects the last InitClass
        ''' or InitVars call.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS1Column() As DataColumn
            Get
                Return Me.columnPLUS1
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS2Column() As DataColumn
            Get
                Return Me.columnPLUS2
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS3Column() As DataColumn
            Get
                Return Me.columnPLUS3
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS4Column() As DataColumn
            Get
                Return Me.columnPLUS4
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS5Column() As DataColumn
            Get
                Return Me.columnPLUS5
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS6Column() As DataColumn
            Get
                Return Me.columnPLUS6
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS7Column() As DataColumn
            Get
                Return Me.columnPLUS7
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUS8Column() As DataColumn
            Get
                Return Me.columnPLUS8
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idColumn() As DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows in the Deleted state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SFTableRow
            Get
                Return CType(Me.Rows(index), SFTableRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised from the On... overrides below, after the base handling
        ''' and only when a handler is attached.
        ''' </summary>
        Public Event SFTableRowChanging As SFTableRowChangeEventHandler

        Public Event SFTableRowChanged As SFTableRowChangeEventHandler

        Public Event SFTableRowDeleting As SFTableRowChangeEventHandler

        Public Event SFTableRowDeleted As SFTableRowChangeEventHandler

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddSFTableRow(ByVal row As SFTableRow)
            Me.Rows.Add(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddSFTableRow(ByVal PLUS1 As String, ByVal PLUS2 As String, ByVal PLUS3 As String, ByVal PLUS4 As String, ByVal PLUS5 As String, ByVal PLUS6 As String, ByVal PLUS7 As String, ByVal PLUS8 As String) As SFTableRow
            Dim rowSFTableRow As SFTableRow = CType(Me.NewRow, SFTableRow)
            Dim columnValuesArray() As Object = New Object() {PLUS1, PLUS2, PLUS3, PLUS4, PLUS5, PLUS6, PLUS7, PLUS8, Nothing}
            rowSFTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSFTableRow)
            Return rowSFTableRow
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByid(ByVal id As Integer) As SFTableRow
            Return CType(Me.Rows.Find(New Object() {id}), SFTableRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As SFTableDataTable = CType(MyBase.Clone, SFTableDataTable)
            cln.InitVars()
            Return cln
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New SFTableDataTable()
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnPLUS1 = MyBase.Columns("PLUS1")
            Me.columnPLUS2 = MyBase.Columns("PLUS2")
            Me.columnPLUS3 = MyBase.Columns("PLUS3")
            Me.columnPLUS4 = MyBase.Columns("PLUS4")
            Me.columnPLUS5 = MyBase.Columns("PLUS5")
            Me.columnPLUS6 = MyBase.Columns("PLUS6")
            Me.columnPLUS7 = MyBase.Columns("PLUS7")
            Me.columnPLUS8 = MyBase.Columns("PLUS8")
            Me.columnid = MyBase.Columns("id")
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnPLUS1 = New DataColumn("PLUS1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS1)
            Me.columnPLUS2 = New DataColumn("PLUS2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS2)
            Me.columnPLUS3 = New DataColumn("PLUS3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS3)
            Me.columnPLUS4 = New DataColumn("PLUS4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS4)
            Me.columnPLUS5 = New DataColumn("PLUS5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS5)
            Me.columnPLUS6 = New DataColumn("PLUS6", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS6)
            Me.columnPLUS7 = New DataColumn("PLUS7", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS7)
            Me.columnPLUS8 = New DataColumn("PLUS8", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUS8)
            Me.columnid = New DataColumn("id", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            ' The final True makes this constraint the table's primary key, which FindByid depends
            ' on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnid}, True))
            ' Every PLUS column is limited to 50 characters, and assigning a longer string throws
            ' ArgumentException.
            Me.columnPLUS1.MaxLength = 50
            Me.columnPLUS2.MaxLength = 50
            Me.columnPLUS3.MaxLength = 50
            Me.columnPLUS4.MaxLength = 50
            Me.columnPLUS5.MaxLength = 50
            Me.columnPLUS6.MaxLength = 50
            Me.columnPLUS7.MaxLength = 50
            Me.columnPLUS8.MaxLength = 50
            ' AutoIncrement fills id on each insert. AllowDBNull False and Unique keep it usable
            ' as the key, so a duplicate set by hand fails the constraint.
            Me.columnid.AutoIncrement = True
            Me.columnid.AllowDBNull = False
            Me.columnid.Unique = True
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewSFTableRow() As SFTableRow
            Return CType(Me.NewRow, SFTableRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SFTableRow(builder)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SFTableRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SFTableRowChangedEvent) Is Nothing) Then
                RaiseEvent SFTableRowChanged(Me, New SFTableRowChangeEvent(CType(e.Row, SFTableRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SFTableRowChangingEvent) Is Nothing) Then
                RaiseEvent SFTableRowChanging(Me, New SFTableRowChangeEvent(CType(e.Row, SFTableRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SFTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent SFTableRowDeleted(Me, New SFTableRowChangeEvent(CType(e.Row, SFTableRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SFTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent SFTableRowDeleting(Me, New SFTableRowChangeEvent(CType(e.Row, SFTableRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveSFTableRow(ByVal row As SFTableRow)
            Me.Rows.Remove(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As User2DataSet = New User2DataSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how an unbounded maximum is written for XmlSchemaAny.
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
            attribute2.FixedValue = "SFTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The same byte-by-byte comparison against schemas already in xs decides whether
            ' dsSchema is added.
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
            ' Added only when no candidate in xs passed the comparison above.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    ''' <summary>
    ''' Immutable event data carrying the affected typed row and the DataRowAction that the base
    ''' event reported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class SFTableRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As SFTableRow

        Private eventAction As DataRowAction

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As SFTableRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As SFTableRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed row whose properties read and write through the owning table's cached column objects.
    ''' The owning table is captured at construction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class SFTableRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cast once in the constructor so that each accessor can reach its column
        ''' objects.
        ''' </summary>
        Private tableSFTable As SFTableDataTable

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableSFTable = CType(Me.Table, SFTableDataTable)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS1() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS1' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS1Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS2() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS2' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS2Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS3() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS3' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS3Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS4() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS4Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS4' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS4Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS5() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS5Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS5' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS5Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS6() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS6Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS6' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS6Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS7() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS7Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS7' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS7Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUS8() As String
            Get
                Try
                    Return CType(Me(Me.tableSFTable.PLUS8Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PLUS8' in table 'SFTable' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSFTable.PLUS8Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property id() As Integer
            Get
                Return CType(Me(Me.tableSFTable.idColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSFTable.idColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS1Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS1Null()
            Me(Me.tableSFTable.PLUS1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS2Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS2Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS2Null()
            Me(Me.tableSFTable.PLUS2Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS3Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS3Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS3Null()
            Me(Me.tableSFTable.PLUS3Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS4Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS4Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS4Null()
            Me(Me.tableSFTable.PLUS4Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS5Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS5Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS5Null()
            Me(Me.tableSFTable.PLUS5Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS6Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS6Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS6Null()
            Me(Me.tableSFTable.PLUS6Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS7Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS7Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS7Null()
            Me(Me.tableSFTable.PLUS7Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUS8Null() As Boolean
            Return Me.IsNull(Me.tableSFTable.PLUS8Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUS8Null()
            Me(Me.tableSFTable.PLUS8Column) = System.Convert.DBNull
        End Sub
    End Class
End Class

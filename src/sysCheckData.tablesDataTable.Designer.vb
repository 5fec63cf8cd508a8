Option Strict Off
Option Explicit On

Partial Public Class sysCheckData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tablesDataTable
        Inherits Global.System.Data.TypedTableBase(Of tablesRow)
        
        Private columnname As Global.System.Data.DataColumn
        
        Private columnobject_id As Global.System.Data.DataColumn
        
        Private columnprincipal_id As Global.System.Data.DataColumn
        
        Private columnschema_id As Global.System.Data.DataColumn
        
        Private columnparent_object_id As Global.System.Data.DataColumn
        
        Private columntype As Global.System.Data.DataColumn
        
        Private columntype_desc As Global.System.Data.DataColumn
        
        Private columncreate_date As Global.System.Data.DataColumn
        
        Private columnmodify_date As Global.System.Data.DataColumn
        
        Private columnis_ms_shipped As Global.System.Data.DataColumn
        
        Private columnis_published As Global.System.Data.DataColumn
        
        Private columnis_schema_published As Global.System.Data.DataColumn
        
        Private columnlob_data_space_id As Global.System.Data.DataColumn
        
        Private columnfilestream_data_space_id As Global.System.Data.DataColumn
        
        Private columnmax_column_id_used As Global.System.Data.DataColumn
        
        Private columnlock_on_bulk_load As Global.System.Data.DataColumn
        
        Private columnuses_ansi_nulls As Global.System.Data.DataColumn
        
        Private columnis_replicated As Global.System.Data.DataColumn
        
        Private columnhas_replication_filter As Global.System.Data.DataColumn
        
        Private columnis_merge_published As Global.System.Data.DataColumn
        
        Private columnis_sync_tran_subscribed As Global.System.Data.DataColumn
        
        Private columnhas_unchecked_assembly_data As Global.System.Data.DataColumn
        
        Private columntext_in_row_limit As Global.System.Data.DataColumn
        
        Private columnlarge_value_types_out_of_row As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property text_in_row_limitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntext_in_row_limit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property large_value_types_out_of_rowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlarge_value_types_out_of_row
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tablesRow
            Get
                Return CType(Me.Rows(index),tablesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tablesRowChanging As tablesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tablesRowChanged As tablesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tablesRowDeleting As tablesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tablesRowDeleted As tablesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtablesRow(ByVal row As tablesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtablesRow( _
                    ByVal name As String,  _
                    ByVal object_id As Integer,  _
                    ByVal principal_id As Integer,  _
                    ByVal schema_id As Integer,  _
                    ByVal parent_object_id As Integer,  _
                    ByVal type As String,  _
                    ByVal type_desc As String,  _
                    ByVal create_date As Date,  _
                    ByVal modify_date As Date,  _
                    ByVal is_ms_shipped As Boolean,  _
                    ByVal is_published As Boolean,  _
                    ByVal is_schema_published As Boolean,  _
                    ByVal lob_data_space_id As Integer,  _
                    ByVal filestream_data_space_id As Integer,  _
                    ByVal max_column_id_used As Integer,  _
                    ByVal lock_on_bulk_load As Boolean,  _
                    ByVal uses_ansi_nulls As Boolean,  _
                    ByVal is_replicated As Boolean,  _
                    ByVal has_replication_filter As Boolean,  _
                    ByVal is_merge_published As Boolean,  _
                    ByVal is_sync_tran_subscribed As Boolean,  _
                    ByVal has_unchecked_assembly_data As Boolean,  _
                    ByVal text_in_row_limit As Integer,  _
                    ByVal large_value_types_out_of_row As Boolean) As tablesRow
            Dim rowtablesRow As tablesRow = CType(Me.NewRow,tablesRow)
            Dim columnValuesArray() As Object = New Object() {name, object_id, principal_id, schema_id, parent_object_id, type, type_desc, create_date, modify_date, is_ms_shipped, is_published, is_schema_published, lob_data_space_id, filestream_data_space_id, max_column_id_used, lock_on_bulk_load, uses_ansi_nulls, is_replicated, has_replication_filter, is_merge_published, is_sync_tran_subscribed, has_unchecked_assembly_data, text_in_row_limit, large_value_types_out_of_row}
            rowtablesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtablesRow)
            Return rowtablesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tablesDataTable = CType(MyBase.Clone,tablesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tablesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnname = MyBase.Columns("name")
            Me.columnobject_id = MyBase.Columns("object_id")
            Me.columnprincipal_id = MyBase.Columns("principal_id")
            Me.columnschema_id = MyBase.Columns("schema_id")
            Me.columnparent_object_id = MyBase.Columns("parent_object_id")
            Me.columntype = MyBase.Columns("type")
            Me.columntype_desc = MyBase.Columns("type_desc")
            Me.columncreate_date = MyBase.Columns("create_date")
            Me.columnmodify_date = MyBase.Columns("modify_date")
            Me.columnis_ms_shipped = MyBase.Columns("is_ms_shipped")
            Me.columnis_published = MyBase.Columns("is_published")
            Me.columnis_schema_published = MyBase.Columns("is_schema_published")
            Me.columnlob_data_space_id = MyBase.Columns("lob_data_space_id")
            Me.columnfilestream_data_space_id = MyBase.Columns("filestream_data_space_id")
            Me.columnmax_column_id_used = MyBase.Columns("max_column_id_used")
            Me.columnlock_on_bulk_load = MyBase.Columns("lock_on_bulk_load")
            Me.columnuses_ansi_nulls = MyBase.Columns("uses_ansi_nulls")
            Me.columnis_replicated = MyBase.Columns("is_replicated")
            Me.columnhas_replication_filter = MyBase.Columns("has_replication_filter")
            Me.columnis_merge_published = MyBase.Columns("is_merge_published")
            Me.columnis_sync_tran_subscribed = MyBase.Columns("is_sync_tran_subscribed")
            Me.columnhas_unchecked_assembly_data = MyBase.Columns("has_unchecked_assembly_data")
            Me.columntext_in_row_limit = MyBase.Columns("text_in_row_limit")
            Me.columnlarge_value_types_out_of_row = MyBase.Columns("large_value_types_out_of_row")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columnobject_id = New Global.System.Data.DataColumn("object_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobject_id)
            Me.columnprincipal_id = New Global.System.Data.DataColumn("principal_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprincipal_id)
            Me.columnschema_id = New Global.System.Data.DataColumn("schema_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnschema_id)
            Me.columnparent_object_id = New Global.System.Data.DataColumn("parent_object_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent_object_id)
            Me.columntype = New Global.System.Data.DataColumn("type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype)
            Me.columntype_desc = New Global.System.Data.DataColumn("type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype_desc)
            Me.columncreate_date = New Global.System.Data.DataColumn("create_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncreate_date)
            Me.columnmodify_date = New Global.System.Data.DataColumn("modify_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmodify_date)
            Me.columnis_ms_shipped = New Global.System.Data.DataColumn("is_ms_shipped", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_ms_shipped)
            Me.columnis_published = New Global.System.Data.DataColumn("is_published", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_published)
            Me.columnis_schema_published = New Global.System.Data.DataColumn("is_schema_published", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_schema_published)
            Me.columnlob_data_space_id = New Global.System.Data.DataColumn("lob_data_space_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlob_data_space_id)
            Me.columnfilestream_data_space_id = New Global.System.Data.DataColumn("filestream_data_space_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfilestream_data_space_id)
            Me.columnmax_column_id_used = New Global.System.Data.DataColumn("max_column_id_used", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_column_id_used)
            Me.columnlock_on_bulk_load = New Global.System.Data.DataColumn("lock_on_bulk_load", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlock_on_bulk_load)
            Me.columnuses_ansi_nulls = New Global.System.Data.DataColumn("uses_ansi_nulls", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuses_ansi_nulls)
            Me.columnis_replicated = New Global.System.Data.DataColumn("is_replicated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_replicated)
            Me.columnhas_replication_filter = New Global.System.Data.DataColumn("has_replication_filter", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhas_replication_filter)
            Me.columnis_merge_published = New Global.System.Data.DataColumn("is_merge_published", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_merge_published)
            Me.columnis_sync_tran_subscribed = New Global.System.Data.DataColumn("is_sync_tran_subscribed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_sync_tran_subscribed)
            Me.columnhas_unchecked_assembly_data = New Global.System.Data.DataColumn("has_unchecked_assembly_data", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhas_unchecked_assembly_data)
            Me.columntext_in_row_limit = New Global.System.Data.DataColumn("text_in_row_limit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntext_in_row_limit)
            Me.columnlarge_value_types_out_of_row = New Global.System.Data.DataColumn("large_value_types_out_of_row", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlarge_value_types_out_of_row)
            Me.columnname.AllowDBNull = false
            Me.columnname.MaxLength = 128
            Me.columnobject_id.AllowDBNull = false
            Me.columnschema_id.AllowDBNull = false
            Me.columnparent_object_id.AllowDBNull = false
            Me.columntype.AllowDBNull = false
            Me.columntype.MaxLength = 2
            Me.columntype_desc.MaxLength = 60
            Me.columncreate_date.AllowDBNull = false
            Me.columnmodify_date.AllowDBNull = false
            Me.columnis_ms_shipped.ReadOnly = true
            Me.columnis_published.ReadOnly = true
            Me.columnis_schema_published.ReadOnly = true
            Me.columnmax_column_id_used.AllowDBNull = false
            Me.columnlock_on_bulk_load.ReadOnly = true
            Me.columnuses_ansi_nulls.ReadOnly = true
            Me.columnis_replicated.ReadOnly = true
            Me.columnhas_replication_filter.ReadOnly = true
            Me.columnis_merge_published.ReadOnly = true
            Me.columnis_sync_tran_subscribed.ReadOnly = true
            Me.columnhas_unchecked_assembly_data.ReadOnly = true
            Me.columnlarge_value_types_out_of_row.ReadOnly = true
            Me.ExtendedProperties.Add("Generator_TablePropName", "_tables")
            Me.ExtendedProperties.Add("Generator_UserTableName", "tables")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtablesRow() As tablesRow
            Return CType(Me.NewRow,tablesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tablesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tablesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tablesRowChangedEvent) Is Nothing) Then
                RaiseEvent tablesRowChanged(Me, New tablesRowChangeEvent(CType(e.Row,tablesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tablesRowChangingEvent) Is Nothing) Then
                RaiseEvent tablesRowChanging(Me, New tablesRowChangeEvent(CType(e.Row,tablesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tablesRowDeletedEvent) Is Nothing) Then
                RaiseEvent tablesRowDeleted(Me, New tablesRowChangeEvent(CType(e.Row,tablesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tablesRowDeletingEvent) Is Nothing) Then
                RaiseEvent tablesRowDeleting(Me, New tablesRowChangeEvent(CType(e.Row,tablesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetablesRow(ByVal row As tablesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As sysCheckData = New sysCheckData()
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
            attribute2.FixedValue = "tablesDataTable"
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
    Partial Public Class DataTable1Row
        Inherits Global.System.Data.DataRow
        
        Private tableDataTable1 As DataTable1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTable1 = CType(Me.Table,DataTable1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property object_id() As Integer
            Get
                Return CType(Me(Me.tableDataTable1.object_idColumn),Integer)
            End Get
            Set
                Me(Me.tableDataTable1.object_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property column_id() As Integer
            Get
                Return CType(Me(Me.tableDataTable1.column_idColumn),Integer)
            End Get
            Set
                Me(Me.tableDataTable1.column_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property system_type_id() As Byte
            Get
                Return CType(Me(Me.tableDataTable1.system_type_idColumn),Byte)
            End Get
            Set
                Me(Me.tableDataTable1.system_type_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property user_type_id() As Integer
            Get
                Return CType(Me(Me.tableDataTable1.user_type_idColumn),Integer)
            End Get
            Set
                Me(Me.tableDataTable1.user_type_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property max_length() As Short
            Get
                Return CType(Me(Me.tableDataTable1.max_lengthColumn),Short)
            End Get
            Set
                Me(Me.tableDataTable1.max_lengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property precision() As Byte
            Get
                Return CType(Me(Me.tableDataTable1.precisionColumn),Byte)
            End Get
            Set
                Me(Me.tableDataTable1.precisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property scale() As Byte
            Get
                Return CType(Me(Me.tableDataTable1.scaleColumn),Byte)
            End Get
            Set
                Me(Me.tableDataTable1.scaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property collation_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.collation_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,String)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.collation_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property is_nullable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.is_nullableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'is_nullable' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.is_nullableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property is_ansi_padded() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.is_ansi_paddedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'is_ansi_padded' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.is_ansi_paddedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property is_rowguidcol() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.is_rowguidcolColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'is_rowguidcol' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.is_rowguidcolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property is_identity() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDataTable1.is_identityColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'is_identity' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataTable1.is_identityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

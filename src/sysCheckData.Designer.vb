Option Strict Off
Option Explicit On

Partial Public Class sysCheckData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DataTable1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable1Row)
        
        Private columnobject_id As Global.System.Data.DataColumn
        
        Private columnname As Global.System.Data.DataColumn
        
        Private columncolumn_id As Global.System.Data.DataColumn
        
        Private columnsystem_type_id As Global.System.Data.DataColumn
        
        Private columnuser_type_id As Global.System.Data.DataColumn
        
        Private columnmax_length As Global.System.Data.DataColumn
        
        Private columnprecision As Global.System.Data.DataColumn
        
        Private columnscale As Global.System.Data.DataColumn
        
        Private columncollation_name As Global.System.Data.DataColumn
        
        Private columnis_nullable As Global.System.Data.DataColumn
        
        Private columnis_ansi_padded As Global.System.Data.DataColumn
        
        Private columnis_rowguidcol As Global.System.Data.DataColumn
        
        Private columnis_identity As Global.System.Data.DataColumn
        
        Private columnis_computed As Global.System.Data.DataColumn
        
        Private columnis_filestream As Global.System.Data.DataColumn
        
        Private columnis_replicated As Global.System.Data.DataColumn
        
        Private columnis_non_sql_subscribed As Global.System.Data.DataColumn
        
        Private columnis_merge_published As Global.System.Data.DataColumn
        
        Private columnis_dts_replicated As Global.System.Data.DataColumn
        
        Private columnis_xml_document As Global.System.Data.DataColumn
        
        Private columnxml_collection_id As Global.System.Data.DataColumn
        
        Private columndefault_object_id As Global.System.Data.DataColumn
        
        Private columnrule_object_id As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable1RowDeleted As DataTable1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDataTable1Row( _
                    ByVal object_id As Integer,  _
                    ByVal name As String,  _
                    ByVal column_id As Integer,  _
                    ByVal system_type_id As Byte,  _
                    ByVal user_type_id As Integer,  _
                    ByVal max_length As Short,  _
                    ByVal precision As Byte,  _
                    ByVal scale As Byte,  _
                    ByVal collation_name As String,  _
                    ByVal is_nullable As Boolean,  _
                    ByVal is_ansi_padded As Boolean,  _
                    ByVal is_rowguidcol As Boolean,  _
                    ByVal is_identity As Boolean,  _
                    ByVal is_computed As Boolean,  _
                    ByVal is_filestream As Boolean,  _
                    ByVal is_replicated As Boolean,  _
                    ByVal is_non_sql_subscribed As Boolean,  _
                    ByVal is_merge_published As Boolean,  _
                    ByVal is_dts_replicated As Boolean,  _
                    ByVal is_xml_document As Boolean,  _
                    ByVal xml_collection_id As Integer,  _
                    ByVal default_object_id As Integer,  _
                    ByVal rule_object_id As Integer) As DataTable1Row
            Dim rowDataTable1Row As DataTable1Row = CType(Me.NewRow,DataTable1Row)
            Dim columnValuesArray() As Object = New Object() {object_id, name, column_id, system_type_id, user_type_id, max_length, precision, scale, collation_name, is_nullable, is_ansi_padded, is_rowguidcol, is_identity, is_computed, is_filestream, is_replicated, is_non_sql_subscribed, is_merge_published, is_dts_replicated, is_xml_document, xml_collection_id, default_object_id, rule_object_id}
            rowDataTable1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTable1Row)
            Return rowDataTable1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTable1DataTable = CType(MyBase.Clone,DataTable1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTable1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnobject_id = MyBase.Columns("object_id")
            Me.columnname = MyBase.Columns("name")
            Me.columncolumn_id = MyBase.Columns("column_id")
            Me.columnsystem_type_id = MyBase.Columns("system_type_id")
            Me.columnuser_type_id = MyBase.Columns("user_type_id")
            Me.columnmax_length = MyBase.Columns("max_length")
            Me.columnprecision = MyBase.Columns("precision")
            Me.columnscale = MyBase.Columns("scale")
            Me.columncollation_name = MyBase.Columns("collation_name")
            Me.columnis_nullable = MyBase.Columns("is_nullable")
            Me.columnis_ansi_padded = MyBase.Columns("is_ansi_padded")
            Me.columnis_rowguidcol = MyBase.Columns("is_rowguidcol")
            Me.columnis_identity = MyBase.Columns("is_identity")
            Me.columnis_computed = MyBase.Columns("is_computed")
            Me.columnis_filestream = MyBase.Columns("is_filestream")
            Me.columnis_replicated = MyBase.Columns("is_replicated")
            Me.columnis_non_sql_subscribed = MyBase.Columns("is_non_sql_subscribed")
            Me.columnis_merge_published = MyBase.Columns("is_merge_published")
            Me.columnis_dts_replicated = MyBase.Columns("is_dts_replicated")
            Me.columnis_xml_document = MyBase.Columns("is_xml_document")
            Me.columnxml_collection_id = MyBase.Columns("xml_collection_id")
            Me.columndefault_object_id = MyBase.Columns("default_object_id")
            Me.columnrule_object_id = MyBase.Columns("rule_object_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnobject_id = New Global.System.Data.DataColumn("object_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobject_id)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncolumn_id = New Global.System.Data.DataColumn("column_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolumn_id)
            Me.columnsystem_type_id = New Global.System.Data.DataColumn("system_type_id", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsystem_type_id)
            Me.columnuser_type_id = New Global.System.Data.DataColumn("user_type_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuser_type_id)
            Me.columnmax_length = New Global.System.Data.DataColumn("max_length", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_length)
            Me.columnprecision = New Global.System.Data.DataColumn("precision", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprecision)
            Me.columnscale = New Global.System.Data.DataColumn("scale", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscale)
            Me.columncollation_name = New Global.System.Data.DataColumn("collation_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncollation_name)
            Me.columnis_nullable = New Global.System.Data.DataColumn("is_nullable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_nullable)
            Me.columnis_ansi_padded = New Global.System.Data.DataColumn("is_ansi_padded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_ansi_padded)
            Me.columnis_rowguidcol = New Global.System.Data.DataColumn("is_rowguidcol", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_rowguidcol)
            Me.columnis_identity = New Global.System.Data.DataColumn("is_identity", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_identity)
            Me.columnis_computed = New Global.System.Data.DataColumn("is_computed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_computed)
            Me.columnis_filestream = New Global.System.Data.DataColumn("is_filestream", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_filestream)
            Me.columnis_replicated = New Global.System.Data.DataColumn("is_replicated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_replicated)
            Me.columnis_non_sql_subscribed = New Global.System.Data.DataColumn("is_non_sql_subscribed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_non_sql_subscribed)
            Me.columnis_merge_published = New Global.System.Data.DataColumn("is_merge_published", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_merge_published)
            Me.columnis_dts_replicated = New Global.System.Data.DataColumn("is_dts_replicated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_dts_replicated)
            Me.columnis_xml_document = New Global.System.Data.DataColumn("is_xml_document", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_xml_document)
            Me.columnxml_collection_id = New Global.System.Data.DataColumn("xml_collection_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnxml_collection_id)
            Me.columndefault_object_id = New Global.System.Data.DataColumn("default_object_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndefault_object_id)
            Me.columnrule_object_id = New Global.System.Data.DataColumn("rule_object_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrule_object_id)
            Me.columnobject_id.AllowDBNull = false
            Me.columnname.MaxLength = 128
            Me.columncolumn_id.AllowDBNull = false
            Me.columnsystem_type_id.AllowDBNull = false
            Me.columnuser_type_id.AllowDBNull = false
            Me.columnmax_length.AllowDBNull = false
            Me.columnprecision.AllowDBNull = false
            Me.columnscale.AllowDBNull = false
            Me.columncollation_name.ReadOnly = true
            Me.columncollation_name.MaxLength = 128
            Me.columnis_nullable.ReadOnly = true
            Me.columnis_ansi_padded.ReadOnly = true
            Me.columnis_rowguidcol.ReadOnly = true
            Me.columnis_identity.ReadOnly = true
            Me.columnis_computed.ReadOnly = true
            Me.columnis_filestream.ReadOnly = true
            Me.columnis_replicated.ReadOnly = true
            Me.columnis_non_sql_subscribed.ReadOnly = true
            Me.columnis_merge_published.ReadOnly = true
            Me.columnis_dts_replicated.ReadOnly = true
            Me.columnis_xml_document.ReadOnly = true
            Me.columnxml_collection_id.AllowDBNull = false
            Me.columndefault_object_id.AllowDBNull = false
            Me.columnrule_object_id.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDataTable1Row() As DataTable1Row
            Return CType(Me.NewRow,DataTable1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTable1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTable1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTable1RowChanged(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTable1RowChanging(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTable1RowDeleted(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTable1RowDeleting(Me, New DataTable1RowChangeEvent(CType(e.Row,DataTable1Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDataTable1Row(ByVal row As DataTable1Row)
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
            attribute2.FixedValue = "DataTable1DataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DataTable2DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable2Row)
        
        Private columnobject_id As Global.System.Data.DataColumn
        
        Private columnname As Global.System.Data.DataColumn
        
        Private columncolumn_id As Global.System.Data.DataColumn
        
        Private columnsystem_type_id As Global.System.Data.DataColumn
        
        Private columnuser_type_id As Global.System.Data.DataColumn
        
        Private columnmax_length As Global.System.Data.DataColumn
        
        Private columnprecision As Global.System.Data.DataColumn
        
        Private columnscale As Global.System.Data.DataColumn
        
        Private columncollation_name As Global.System.Data.DataColumn
        
        Private columnis_nullable As Global.System.Data.DataColumn
        
        Private columnis_ansi_padded As Global.System.Data.DataColumn
        
        Private columnis_rowguidcol As Global.System.Data.DataColumn
        
        Private columnis_identity As Global.System.Data.DataColumn
        
        Private columnis_computed As Global.System.Data.DataColumn
        
        Private columnis_filestream As Global.System.Data.DataColumn
        
        Private columnis_replicated As Global.System.Data.DataColumn
        
        Private columnis_non_sql_subscribed As Global.System.Data.DataColumn
        
        Private columnis_merge_published As Global.System.Data.DataColumn
        
        Private columnis_dts_replicated As Global.System.Data.DataColumn
        
        Private columnis_xml_document As Global.System.Data.DataColumn
        
        Private columnxml_collection_id As Global.System.Data.DataColumn
        
        Private columndefault_object_id As Global.System.Data.DataColumn
        
        Private columnrule_object_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataTable2"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        Public ReadOnly Property object_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobject_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property column_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolumn_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property system_type_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsystem_type_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property user_type_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuser_type_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property max_lengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_length
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property precisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprecision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property scaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnscale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property collation_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncollation_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_nullableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_nullable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_ansi_paddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_ansi_padded
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_rowguidcolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_rowguidcol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_identityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_identity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_computedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_computed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_filestreamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_filestream
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_replicatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_replicated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_non_sql_subscribedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_non_sql_subscribed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_merge_publishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_merge_published
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_dts_replicatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_dts_replicated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_xml_documentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_xml_document
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property xml_collection_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnxml_collection_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property default_object_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndefault_object_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property rule_object_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrule_object_id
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTable2Row
            Get
                Return CType(Me.Rows(index),DataTable2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DataTable2RowChanging As DataTable2RowChangeEventHandler
        
    End Class
    
End Class

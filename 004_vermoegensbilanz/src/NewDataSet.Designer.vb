'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("NewDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class NewDataSet
    Inherits Global.System.Data.DataSet
    
    Private tabledtVVEntw As dtVVEntwDataTable
    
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
            If (Not (ds.Tables("dtVVEntw")) Is Nothing) Then
                MyBase.Tables.Add(New dtVVEntwDataTable(ds.Tables("dtVVEntw")))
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
    Public ReadOnly Property dtVVEntw() As dtVVEntwDataTable
        Get
            Return Me.tabledtVVEntw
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
        Dim cln As NewDataSet = CType(MyBase.Clone,NewDataSet)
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
            If (Not (ds.Tables("dtVVEntw")) Is Nothing) Then
                MyBase.Tables.Add(New dtVVEntwDataTable(ds.Tables("dtVVEntw")))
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
        Me.tabledtVVEntw = CType(MyBase.Tables("dtVVEntw"),dtVVEntwDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtVVEntw) Is Nothing) Then
                Me.tabledtVVEntw.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "NewDataSet"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtVVEntw = New dtVVEntwDataTable()
        MyBase.Tables.Add(Me.tabledtVVEntw)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtVVEntw() As Boolean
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
        Dim ds As NewDataSet = New NewDataSet()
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
    
    Public Delegate Sub dtVVEntwRowChangeEventHandler(ByVal sender As Object, ByVal e As dtVVEntwRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtVVEntwDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columndat_Datum As Global.System.Data.DataColumn
        
        Private columndbl_K1 As Global.System.Data.DataColumn
        
        Private columndbl_K2 As Global.System.Data.DataColumn
        
        Private columndbl_K3 As Global.System.Data.DataColumn
        
        Private columndbl_K4 As Global.System.Data.DataColumn
        
        Private columndbl_K5 As Global.System.Data.DataColumn
        
        Private columndbl_K6 As Global.System.Data.DataColumn
        
        Private columndbl_K7 As Global.System.Data.DataColumn
        
        Private columndbl_K8 As Global.System.Data.DataColumn
        
        Private columndbl_K9 As Global.System.Data.DataColumn
        
        Private columndbl_K10 As Global.System.Data.DataColumn
        
        Private columndbl_K21 As Global.System.Data.DataColumn
        
        Private columndbl_K22 As Global.System.Data.DataColumn
        
        Private columndbl_K23 As Global.System.Data.DataColumn
        
        Private columndbl_K24 As Global.System.Data.DataColumn
        
        Private columndbl_K25 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtVVEntw"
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
        Public ReadOnly Property dat_DatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndat_Datum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dbl_K25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndbl_K25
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtVVEntwRow
            Get
                Return CType(Me.Rows(index),dtVVEntwRow)
            End Get
        End Property
        
        Public Event dtVVEntwRowChanging As dtVVEntwRowChangeEventHandler
        
        Public Event dtVVEntwRowChanged As dtVVEntwRowChangeEventHandler
        
        Public Event dtVVEntwRowDeleting As dtVVEntwRowChangeEventHandler
        
        Public Event dtVVEntwRowDeleted As dtVVEntwRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtVVEntwRow(ByVal row As dtVVEntwRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtVVEntwRow( _
                    ByVal dat_Datum As Date,  _
                    ByVal dbl_K1 As Double,  _
                    ByVal dbl_K2 As Double,  _
                    ByVal dbl_K3 As Double,  _
                    ByVal dbl_K4 As Double,  _
                    ByVal dbl_K5 As Double,  _
                    ByVal dbl_K6 As Double,  _
                    ByVal dbl_K7 As Double,  _
                    ByVal dbl_K8 As Double,  _
                    ByVal dbl_K9 As Double,  _
                    ByVal dbl_K10 As Double,  _
                    ByVal dbl_K21 As Double,  _
                    ByVal dbl_K22 As Double,  _
                    ByVal dbl_K23 As Double,  _
                    ByVal dbl_K24 As Double,  _
                    ByVal dbl_K25 As Double) As dtVVEntwRow
            Dim rowdtVVEntwRow As dtVVEntwRow = CType(Me.NewRow,dtVVEntwRow)
            Dim columnValuesArray() As Object = New Object() {dat_Datum, dbl_K1, dbl_K2, dbl_K3, dbl_K4, dbl_K5, dbl_K6, dbl_K7, dbl_K8, dbl_K9, dbl_K10, dbl_K21, dbl_K22, dbl_K23, dbl_K24, dbl_K25}
            rowdtVVEntwRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtVVEntwRow)
            Return rowdtVVEntwRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtVVEntwDataTable = CType(MyBase.Clone,dtVVEntwDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtVVEntwDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columndat_Datum = MyBase.Columns("dat_Datum")
            Me.columndbl_K1 = MyBase.Columns("dbl_K1")
            Me.columndbl_K2 = MyBase.Columns("dbl_K2")
            Me.columndbl_K3 = MyBase.Columns("dbl_K3")
            Me.columndbl_K4 = MyBase.Columns("dbl_K4")
            Me.columndbl_K5 = MyBase.Columns("dbl_K5")
            Me.columndbl_K6 = MyBase.Columns("dbl_K6")
            Me.columndbl_K7 = MyBase.Columns("dbl_K7")
            Me.columndbl_K8 = MyBase.Columns("dbl_K8")
            Me.columndbl_K9 = MyBase.Columns("dbl_K9")
            Me.columndbl_K10 = MyBase.Columns("dbl_K10")
            Me.columndbl_K21 = MyBase.Columns("dbl_K21")
            Me.columndbl_K22 = MyBase.Columns("dbl_K22")
            Me.columndbl_K23 = MyBase.Columns("dbl_K23")
            Me.columndbl_K24 = MyBase.Columns("dbl_K24")
            Me.columndbl_K25 = MyBase.Columns("dbl_K25")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columndat_Datum = New Global.System.Data.DataColumn("dat_Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndat_Datum)
            Me.columndbl_K1 = New Global.System.Data.DataColumn("dbl_K1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K1)
            Me.columndbl_K2 = New Global.System.Data.DataColumn("dbl_K2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K2)
            Me.columndbl_K3 = New Global.System.Data.DataColumn("dbl_K3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K3)
            Me.columndbl_K4 = New Global.System.Data.DataColumn("dbl_K4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K4)
            Me.columndbl_K5 = New Global.System.Data.DataColumn("dbl_K5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K5)
            Me.columndbl_K6 = New Global.System.Data.DataColumn("dbl_K6", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K6)
            Me.columndbl_K7 = New Global.System.Data.DataColumn("dbl_K7", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K7)
            Me.columndbl_K8 = New Global.System.Data.DataColumn("dbl_K8", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K8)
            Me.columndbl_K9 = New Global.System.Data.DataColumn("dbl_K9", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K9)
            Me.columndbl_K10 = New Global.System.Data.DataColumn("dbl_K10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K10)
            Me.columndbl_K21 = New Global.System.Data.DataColumn("dbl_K21", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K21)
            Me.columndbl_K22 = New Global.System.Data.DataColumn("dbl_K22", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K22)
            Me.columndbl_K23 = New Global.System.Data.DataColumn("dbl_K23", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K23)
            Me.columndbl_K24 = New Global.System.Data.DataColumn("dbl_K24", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K24)
            Me.columndbl_K25 = New Global.System.Data.DataColumn("dbl_K25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndbl_K25)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtVVEntwRow() As dtVVEntwRow
            Return CType(Me.NewRow,dtVVEntwRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtVVEntwRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtVVEntwRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtVVEntwRowChanged(Me, New dtVVEntwRowChangeEvent(CType(e.Row,dtVVEntwRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtVVEntwRowChanging(Me, New dtVVEntwRowChangeEvent(CType(e.Row,dtVVEntwRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtVVEntwRowDeleted(Me, New dtVVEntwRowChangeEvent(CType(e.Row,dtVVEntwRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtVVEntwRowDeleting(Me, New dtVVEntwRowChangeEvent(CType(e.Row,dtVVEntwRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtVVEntwRow(ByVal row As dtVVEntwRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As NewDataSet = New NewDataSet()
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
            attribute2.FixedValue = "dtVVEntwDataTable"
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
    Public Class dtVVEntwRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtVVEntw As dtVVEntwDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtVVEntw = CType(Me.Table,dtVVEntwDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dat_Datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dat_DatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dat_Datum in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dat_DatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K1() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K1 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K2 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K3() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K3 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K4() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K4 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K5() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K5 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K6() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K6 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K7() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K7Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K7 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K8() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K8Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K8 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K9() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K9Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K9 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K10() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K10 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K21() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K21 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K22() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K22 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K23() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K23Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K23 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K24() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K24Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K24 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dbl_K25() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtVVEntw.dbl_K25Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte dbl_K25 in Tabelle dtVVEntw ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtVVEntw.dbl_K25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdat_DatumNull() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dat_DatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdat_DatumNull()
            Me(Me.tabledtVVEntw.dat_DatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K1Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K1Null()
            Me(Me.tabledtVVEntw.dbl_K1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K2Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K2Null()
            Me(Me.tabledtVVEntw.dbl_K2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K3Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K3Null()
            Me(Me.tabledtVVEntw.dbl_K3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K4Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K4Null()
            Me(Me.tabledtVVEntw.dbl_K4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K5Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K5Null()
            Me(Me.tabledtVVEntw.dbl_K5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K6Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K6Null()
            Me(Me.tabledtVVEntw.dbl_K6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K7Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K7Null()
            Me(Me.tabledtVVEntw.dbl_K7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K8Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K8Null()
            Me(Me.tabledtVVEntw.dbl_K8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K9Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K9Null()
            Me(Me.tabledtVVEntw.dbl_K9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K10Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K10Null()
            Me(Me.tabledtVVEntw.dbl_K10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K21Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K21Null()
            Me(Me.tabledtVVEntw.dbl_K21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K22Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K22Null()
            Me(Me.tabledtVVEntw.dbl_K22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K23Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K23Null()
            Me(Me.tabledtVVEntw.dbl_K23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K24Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K24Null()
            Me(Me.tabledtVVEntw.dbl_K24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdbl_K25Null() As Boolean
            Return Me.IsNull(Me.tabledtVVEntw.dbl_K25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdbl_K25Null()
            Me(Me.tabledtVVEntw.dbl_K25Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtVVEntwRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtVVEntwRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtVVEntwRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtVVEntwRow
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

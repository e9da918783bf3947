Option Compare Text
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
 Global.System.Xml.Serialization.XmlRootAttribute("UserDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class UserDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableDedDescDataTable As DedDescDataTableDataTable
    
    Private tableEarnTypesDataTable As EarnTypesDataTableDataTable
    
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
            If (Not (ds.Tables("DedDescDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New DedDescDataTableDataTable(ds.Tables("DedDescDataTable")))
            End If
            If (Not (ds.Tables("EarnTypesDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New EarnTypesDataTableDataTable(ds.Tables("EarnTypesDataTable")))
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
    Public ReadOnly Property DedDescDataTable() As DedDescDataTableDataTable
        Get
            Return Me.tableDedDescDataTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EarnTypesDataTable() As EarnTypesDataTableDataTable
        Get
            Return Me.tableEarnTypesDataTable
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
        Dim cln As UserDataSet = CType(MyBase.Clone,UserDataSet)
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
            If (Not (ds.Tables("DedDescDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New DedDescDataTableDataTable(ds.Tables("DedDescDataTable")))
            End If
            If (Not (ds.Tables("EarnTypesDataTable")) Is Nothing) Then
                MyBase.Tables.Add(New EarnTypesDataTableDataTable(ds.Tables("EarnTypesDataTable")))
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
        Me.tableDedDescDataTable = CType(MyBase.Tables("DedDescDataTable"),DedDescDataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDedDescDataTable) Is Nothing) Then
                Me.tableDedDescDataTable.InitVars
            End If
        End If
        Me.tableEarnTypesDataTable = CType(MyBase.Tables("EarnTypesDataTable"),EarnTypesDataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEarnTypesDataTable) Is Nothing) Then
                Me.tableEarnTypesDataTable.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "UserDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/UserDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDedDescDataTable = New DedDescDataTableDataTable()
        MyBase.Tables.Add(Me.tableDedDescDataTable)
        Me.tableEarnTypesDataTable = New EarnTypesDataTableDataTable()
        MyBase.Tables.Add(Me.tableEarnTypesDataTable)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDedDescDataTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEarnTypesDataTable() As Boolean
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
        Dim ds As UserDataSet = New UserDataSet()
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
    
    Public Delegate Sub DedDescDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As DedDescDataTableRowChangeEvent)
    
    Public Delegate Sub EarnTypesDataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As EarnTypesDataTableRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DedDescDataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DedDescDataTable"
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
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DedDescDataTableRow
            Get
                Return CType(Me.Rows(index),DedDescDataTableRow)
            End Get
        End Property
        
        Public Event DedDescDataTableRowChanging As DedDescDataTableRowChangeEventHandler
        
        Public Event DedDescDataTableRowChanged As DedDescDataTableRowChangeEventHandler
        
        Public Event DedDescDataTableRowDeleting As DedDescDataTableRowChangeEventHandler
        
        Public Event DedDescDataTableRowDeleted As DedDescDataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDedDescDataTableRow(ByVal row As DedDescDataTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDedDescDataTableRow(ByVal Description As String) As DedDescDataTableRow
            Dim rowDedDescDataTableRow As DedDescDataTableRow = CType(Me.NewRow,DedDescDataTableRow)
            Dim columnValuesArray() As Object = New Object() {Description}
            rowDedDescDataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDedDescDataTableRow)
            Return rowDedDescDataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DedDescDataTableDataTable = CType(MyBase.Clone,DedDescDataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DedDescDataTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDescription = MyBase.Columns("Description")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDescription}, false))
            Me.columnDescription.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDedDescDataTableRow() As DedDescDataTableRow
            Return CType(Me.NewRow,DedDescDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DedDescDataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DedDescDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DedDescDataTableRowChanged(Me, New DedDescDataTableRowChangeEvent(CType(e.Row,DedDescDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DedDescDataTableRowChanging(Me, New DedDescDataTableRowChangeEvent(CType(e.Row,DedDescDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DedDescDataTableRowDeleted(Me, New DedDescDataTableRowChangeEvent(CType(e.Row,DedDescDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DedDescDataTableRowDeleting(Me, New DedDescDataTableRowChangeEvent(CType(e.Row,DedDescDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDedDescDataTableRow(ByVal row As DedDescDataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As UserDataSet = New UserDataSet()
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
            attribute2.FixedValue = "DedDescDataTableDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EarnTypesDataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnIsImputed As Global.System.Data.DataColumn
        
        Private columnX401K As Global.System.Data.DataColumn
        
        Private columnX401KCatchUp As Global.System.Data.DataColumn
        
        Private columnX125 As Global.System.Data.DataColumn
        
        Private columnXHSA As Global.System.Data.DataColumn
        
        Private columnXCalcDed1 As Global.System.Data.DataColumn
        
        Private columnXCalcDed2 As Global.System.Data.DataColumn
        
        Private columnFedNonTaxable As Global.System.Data.DataColumn
        
        Private columnFedUseFlatRate As Global.System.Data.DataColumn
        
        Private columnFedFlatRateMethod As Global.System.Data.DataColumn
        
        Private columnFedFlatRate As Global.System.Data.DataColumn
        
        Private columnFedXWH As Global.System.Data.DataColumn
        
        Private columnFedXSocSec As Global.System.Data.DataColumn
        
        Private columnFedXMediCare As Global.System.Data.DataColumn
        
        Private columnStateNonTaxable As Global.System.Data.DataColumn
        
        Private columnStateUseFlatRate As Global.System.Data.DataColumn
        
        Private columnStateFlatRateMethod As Global.System.Data.DataColumn
        
        Private columnStateFlatRate As Global.System.Data.DataColumn
        
        Private columnStateXWH As Global.System.Data.DataColumn
        
        Private columnStateXOther1 As Global.System.Data.DataColumn
        
        Private columnStateXOther2 As Global.System.Data.DataColumn
        
        Private columnStateXOther3 As Global.System.Data.DataColumn
        
        Private columnStateXOther4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EarnTypesDataTable"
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
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsImputedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsImputed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property X401KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX401K
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property X401KCatchUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX401KCatchUp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property X125Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnX125
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XHSAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXHSA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XCalcDed1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnXCalcDed1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XCalcDed2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnXCalcDed2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedNonTaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedNonTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedUseFlatRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedUseFlatRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedFlatRateMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedFlatRateMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedFlatRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedFlatRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedXWHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedXWH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedXSocSecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedXSocSec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FedXMediCareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFedXMediCare
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateNonTaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateNonTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateUseFlatRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateUseFlatRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFlatRateMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFlatRateMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFlatRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFlatRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateXWHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateXWH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateXOther1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateXOther1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateXOther2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateXOther2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateXOther3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateXOther3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateXOther4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateXOther4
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EarnTypesDataTableRow
            Get
                Return CType(Me.Rows(index),EarnTypesDataTableRow)
            End Get
        End Property
        
        Public Event EarnTypesDataTableRowChanging As EarnTypesDataTableRowChangeEventHandler
        
        Public Event EarnTypesDataTableRowChanged As EarnTypesDataTableRowChangeEventHandler
        
        Public Event EarnTypesDataTableRowDeleting As EarnTypesDataTableRowChangeEventHandler
        
        Public Event EarnTypesDataTableRowDeleted As EarnTypesDataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEarnTypesDataTableRow(ByVal row As EarnTypesDataTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEarnTypesDataTableRow( _
                    ByVal Description As String,  _
                    ByVal IsImputed As Boolean,  _
                    ByVal X401K As Boolean,  _
                    ByVal X401KCatchUp As Boolean,  _
                    ByVal X125 As Boolean,  _
                    ByVal XHSA As Boolean,  _
                    ByVal XCalcDed1 As Boolean,  _
                    ByVal XCalcDed2 As Boolean,  _
                    ByVal FedNonTaxable As Boolean,  _
                    ByVal FedUseFlatRate As Boolean,  _
                    ByVal FedFlatRateMethod As Integer,  _
                    ByVal FedFlatRate As Double,  _
                    ByVal FedXWH As Boolean,  _
                    ByVal FedXSocSec As Boolean,  _
                    ByVal FedXMediCare As Boolean,  _
                    ByVal StateNonTaxable As Boolean,  _
                    ByVal StateUseFlatRate As Boolean,  _
                    ByVal StateFlatRateMethod As Integer,  _
                    ByVal StateFlatRate As Double,  _
                    ByVal StateXWH As Boolean,  _
                    ByVal StateXOther1 As Boolean,  _
                    ByVal StateXOther2 As Boolean,  _
                    ByVal StateXOther3 As Boolean,  _
                    ByVal StateXOther4 As Boolean) As EarnTypesDataTableRow
            Dim rowEarnTypesDataTableRow As EarnTypesDataTableRow = CType(Me.NewRow,EarnTypesDataTableRow)
            Dim columnValuesArray() As Object = New Object() {Description, IsImputed, X401K, X401KCatchUp, X125, XHSA, XCalcDed1, XCalcDed2, FedNonTaxable, FedUseFlatRate, FedFlatRateMethod, FedFlatRate, FedXWH, FedXSocSec, FedXMediCare, StateNonTaxable, StateUseFlatRate, StateFlatRateMethod, StateFlatRate, StateXWH, StateXOther1, StateXOther2, StateXOther3, StateXOther4}
            rowEarnTypesDataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEarnTypesDataTableRow)
            Return rowEarnTypesDataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EarnTypesDataTableDataTable = CType(MyBase.Clone,EarnTypesDataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EarnTypesDataTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIsImputed = MyBase.Columns("IsImputed")
            Me.columnX401K = MyBase.Columns("X401K")
            Me.columnX401KCatchUp = MyBase.Columns("X401KCatchUp")
            Me.columnX125 = MyBase.Columns("X125")
            Me.columnXHSA = MyBase.Columns("XHSA")
            Me.columnXCalcDed1 = MyBase.Columns("XCalcDed1")
            Me.columnXCalcDed2 = MyBase.Columns("XCalcDed2")
            Me.columnFedNonTaxable = MyBase.Columns("FedNonTaxable")
            Me.columnFedUseFlatRate = MyBase.Columns("FedUseFlatRate")
            Me.columnFedFlatRateMethod = MyBase.Columns("FedFlatRateMethod")
            Me.columnFedFlatRate = MyBase.Columns("FedFlatRate")
            Me.columnFedXWH = MyBase.Columns("FedXWH")
            Me.columnFedXSocSec = MyBase.Columns("FedXSocSec")
            Me.columnFedXMediCare = MyBase.Columns("FedXMediCare")
            Me.columnStateNonTaxable = MyBase.Columns("StateNonTaxable")
            Me.columnStateUseFlatRate = MyBase.Columns("StateUseFlatRate")
            Me.columnStateFlatRateMethod = MyBase.Columns("StateFlatRateMethod")
            Me.columnStateFlatRate = MyBase.Columns("StateFlatRate")
            Me.columnStateXWH = MyBase.Columns("StateXWH")
            Me.columnStateXOther1 = MyBase.Columns("StateXOther1")
            Me.columnStateXOther2 = MyBase.Columns("StateXOther2")
            Me.columnStateXOther3 = MyBase.Columns("StateXOther3")
            Me.columnStateXOther4 = MyBase.Columns("StateXOther4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnIsImputed = New Global.System.Data.DataColumn("IsImputed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsImputed)
            Me.columnX401K = New Global.System.Data.DataColumn("X401K", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX401K)
            Me.columnX401KCatchUp = New Global.System.Data.DataColumn("X401KCatchUp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX401KCatchUp)
            Me.columnX125 = New Global.System.Data.DataColumn("X125", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX125)
            Me.columnXHSA = New Global.System.Data.DataColumn("XHSA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXHSA)
            Me.columnXCalcDed1 = New Global.System.Data.DataColumn("XCalcDed1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXCalcDed1)
            Me.columnXCalcDed2 = New Global.System.Data.DataColumn("XCalcDed2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXCalcDed2)
            Me.columnFedNonTaxable = New Global.System.Data.DataColumn("FedNonTaxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedNonTaxable)
            Me.columnFedUseFlatRate = New Global.System.Data.DataColumn("FedUseFlatRate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedUseFlatRate)
            Me.columnFedFlatRateMethod = New Global.System.Data.DataColumn("FedFlatRateMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedFlatRateMethod)
            Me.columnFedFlatRate = New Global.System.Data.DataColumn("FedFlatRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedFlatRate)
            Me.columnFedXWH = New Global.System.Data.DataColumn("FedXWH", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedXWH)
            Me.columnFedXSocSec = New Global.System.Data.DataColumn("FedXSocSec", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedXSocSec)
            Me.columnFedXMediCare = New Global.System.Data.DataColumn("FedXMediCare", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFedXMediCare)
            Me.columnStateNonTaxable = New Global.System.Data.DataColumn("StateNonTaxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateNonTaxable)
            Me.columnStateUseFlatRate = New Global.System.Data.DataColumn("StateUseFlatRate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateUseFlatRate)
            Me.columnStateFlatRateMethod = New Global.System.Data.DataColumn("StateFlatRateMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFlatRateMethod)
            Me.columnStateFlatRate = New Global.System.Data.DataColumn("StateFlatRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFlatRate)
            Me.columnStateXWH = New Global.System.Data.DataColumn("StateXWH", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateXWH)
            Me.columnStateXOther1 = New Global.System.Data.DataColumn("StateXOther1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateXOther1)
            Me.columnStateXOther2 = New Global.System.Data.DataColumn("StateXOther2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateXOther2)
            Me.columnStateXOther3 = New Global.System.Data.DataColumn("StateXOther3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateXOther3)
            Me.columnStateXOther4 = New Global.System.Data.DataColumn("StateXOther4", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateXOther4)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDescription}, false))
            Me.columnDescription.Unique = true
            Me.columnDescription.DefaultValue = CType("",String)
            Me.columnIsImputed.DefaultValue = CType(false,Boolean)
            Me.columnX401K.DefaultValue = CType(false,Boolean)
            Me.columnX401KCatchUp.DefaultValue = CType(false,Boolean)
            Me.columnX125.DefaultValue = CType(false,Boolean)
            Me.columnXHSA.DefaultValue = CType(false,Boolean)
            Me.columnXCalcDed1.DefaultValue = CType(false,Boolean)
            Me.columnXCalcDed2.DefaultValue = CType(false,Boolean)
            Me.columnFedNonTaxable.DefaultValue = CType(false,Boolean)
            Me.columnFedUseFlatRate.DefaultValue = CType(false,Boolean)
            Me.columnFedFlatRateMethod.Caption = "FedFlateRateMethod"
            Me.columnFedFlatRateMethod.DefaultValue = CType(0,Integer)
            Me.columnFedFlatRate.DefaultValue = CType(0,Double)
            Me.columnFedXWH.DefaultValue = CType(false,Boolean)
            Me.columnFedXSocSec.DefaultValue = CType(false,Boolean)
            Me.columnFedXMediCare.DefaultValue = CType(false,Boolean)
            Me.columnStateNonTaxable.DefaultValue = CType(false,Boolean)
            Me.columnStateUseFlatRate.DefaultValue = CType(false,Boolean)
            Me.columnStateFlatRateMethod.Caption = "StateFlateRateMethod"
            Me.columnStateFlatRateMethod.DefaultValue = CType(0,Integer)
            Me.columnStateFlatRate.DefaultValue = CType(0,Double)
            Me.columnStateXWH.DefaultValue = CType(false,Boolean)
            Me.columnStateXOther1.DefaultValue = CType(false,Boolean)
            Me.columnStateXOther2.DefaultValue = CType(false,Boolean)
            Me.columnStateXOther3.DefaultValue = CType(false,Boolean)
            Me.columnStateXOther4.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEarnTypesDataTableRow() As EarnTypesDataTableRow
            Return CType(Me.NewRow,EarnTypesDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EarnTypesDataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EarnTypesDataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EarnTypesDataTableRowChanged(Me, New EarnTypesDataTableRowChangeEvent(CType(e.Row,EarnTypesDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EarnTypesDataTableRowChanging(Me, New EarnTypesDataTableRowChangeEvent(CType(e.Row,EarnTypesDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EarnTypesDataTableRowDeleted(Me, New EarnTypesDataTableRowChangeEvent(CType(e.Row,EarnTypesDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EarnTypesDataTableRowDeleting(Me, New EarnTypesDataTableRowChangeEvent(CType(e.Row,EarnTypesDataTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEarnTypesDataTableRow(ByVal row As EarnTypesDataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As UserDataSet = New UserDataSet()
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
            attribute2.FixedValue = "EarnTypesDataTableDataTable"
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
    Public Class DedDescDataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableDedDescDataTable As DedDescDataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDedDescDataTable = CType(Me.Table,DedDescDataTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableDedDescDataTable.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'DedDescDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDedDescDataTable.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableDedDescDataTable.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableDedDescDataTable.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EarnTypesDataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableEarnTypesDataTable As EarnTypesDataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEarnTypesDataTable = CType(Me.Table,EarnTypesDataTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEarnTypesDataTable.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsImputed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.IsImputedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsImputed' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.IsImputedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property X401K() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.X401KColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X401K' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.X401KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property X401KCatchUp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.X401KCatchUpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X401KCatchUp' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.X401KCatchUpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property X125() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.X125Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X125' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.X125Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XHSA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.XHSAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XHSA' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.XHSAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XCalcDed1() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.XCalcDed1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XCalcDed1' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.XCalcDed1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XCalcDed2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.XCalcDed2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XCalcDed2' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.XCalcDed2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedNonTaxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.FedNonTaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FedNonTaxable' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedNonTaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedUseFlatRate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.FedUseFlatRateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FedUseFlatRate' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedUseFlatRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedFlatRateMethod() As Integer
            Get
                If Me.IsFedFlatRateMethodNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableEarnTypesDataTable.FedFlatRateMethodColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedFlatRateMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedFlatRate() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.FedFlatRateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FedFlatRate' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedFlatRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedXWH() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.FedXWHColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FedXWH' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedXWHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedXSocSec() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.FedXSocSecColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FedXSocSec' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedXSocSecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FedXMediCare() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.FedXMediCareColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FedXMediCare' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.FedXMediCareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateNonTaxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateNonTaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateNonTaxable' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateNonTaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateUseFlatRate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateUseFlatRateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateUseFlatRate' in table 'EarnTypesDataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateUseFlatRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFlatRateMethod() As Integer
            Get
                If Me.IsStateFlatRateMethodNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableEarnTypesDataTable.StateFlatRateMethodColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateFlatRateMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFlatRate() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateFlatRateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateFlatRate' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateFlatRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateXWH() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateXWHColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateXWH' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateXWHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateXOther1() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateXOther1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateXOther1' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateXOther1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateXOther2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateXOther2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateXOther2' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateXOther2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateXOther3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateXOther3Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateXOther3' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateXOther3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateXOther4() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEarnTypesDataTable.StateXOther4Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateXOther4' in table 'EarnTypesDataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarnTypesDataTable.StateXOther4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableEarnTypesDataTable.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsImputedNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.IsImputedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsImputedNull()
            Me(Me.tableEarnTypesDataTable.IsImputedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsX401KNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.X401KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetX401KNull()
            Me(Me.tableEarnTypesDataTable.X401KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsX401KCatchUpNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.X401KCatchUpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetX401KCatchUpNull()
            Me(Me.tableEarnTypesDataTable.X401KCatchUpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsX125Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.X125Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetX125Null()
            Me(Me.tableEarnTypesDataTable.X125Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXHSANull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.XHSAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXHSANull()
            Me(Me.tableEarnTypesDataTable.XHSAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXCalcDed1Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.XCalcDed1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXCalcDed1Null()
            Me(Me.tableEarnTypesDataTable.XCalcDed1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXCalcDed2Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.XCalcDed2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXCalcDed2Null()
            Me(Me.tableEarnTypesDataTable.XCalcDed2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedNonTaxableNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedNonTaxableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedNonTaxableNull()
            Me(Me.tableEarnTypesDataTable.FedNonTaxableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedUseFlatRateNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedUseFlatRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedUseFlatRateNull()
            Me(Me.tableEarnTypesDataTable.FedUseFlatRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedFlatRateMethodNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedFlatRateMethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedFlatRateMethodNull()
            Me(Me.tableEarnTypesDataTable.FedFlatRateMethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedFlatRateNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedFlatRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedFlatRateNull()
            Me(Me.tableEarnTypesDataTable.FedFlatRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedXWHNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedXWHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedXWHNull()
            Me(Me.tableEarnTypesDataTable.FedXWHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedXSocSecNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedXSocSecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedXSocSecNull()
            Me(Me.tableEarnTypesDataTable.FedXSocSecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFedXMediCareNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.FedXMediCareColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFedXMediCareNull()
            Me(Me.tableEarnTypesDataTable.FedXMediCareColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateNonTaxableNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateNonTaxableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateNonTaxableNull()
            Me(Me.tableEarnTypesDataTable.StateNonTaxableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateUseFlatRateNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateUseFlatRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateUseFlatRateNull()
            Me(Me.tableEarnTypesDataTable.StateUseFlatRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateFlatRateMethodNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateFlatRateMethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateFlatRateMethodNull()
            Me(Me.tableEarnTypesDataTable.StateFlatRateMethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateFlatRateNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateFlatRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateFlatRateNull()
            Me(Me.tableEarnTypesDataTable.StateFlatRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateXWHNull() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateXWHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateXWHNull()
            Me(Me.tableEarnTypesDataTable.StateXWHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateXOther1Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateXOther1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateXOther1Null()
            Me(Me.tableEarnTypesDataTable.StateXOther1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateXOther2Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateXOther2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateXOther2Null()
            Me(Me.tableEarnTypesDataTable.StateXOther2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateXOther3Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateXOther3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateXOther3Null()
            Me(Me.tableEarnTypesDataTable.StateXOther3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateXOther4Null() As Boolean
            Return Me.IsNull(Me.tableEarnTypesDataTable.StateXOther4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateXOther4Null()
            Me(Me.tableEarnTypesDataTable.StateXOther4Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DedDescDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DedDescDataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DedDescDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DedDescDataTableRow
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
    Public Class EarnTypesDataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EarnTypesDataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EarnTypesDataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EarnTypesDataTableRow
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

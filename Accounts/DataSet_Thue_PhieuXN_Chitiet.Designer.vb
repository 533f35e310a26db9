'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet_Thue_PhieuXN_Chitiet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DataSet_Thue_PhieuXN_Chitiet
    Inherits Global.System.Data.DataSet
    
    Private tableThue_Phieu_Xuat_nhap_chitiet As Thue_Phieu_Xuat_nhap_chitietDataTable
    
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
            If (Not (ds.Tables("Thue_Phieu_Xuat_nhap_chitiet")) Is Nothing) Then
                MyBase.Tables.Add(New Thue_Phieu_Xuat_nhap_chitietDataTable(ds.Tables("Thue_Phieu_Xuat_nhap_chitiet")))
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
    Public ReadOnly Property Thue_Phieu_Xuat_nhap_chitiet() As Thue_Phieu_Xuat_nhap_chitietDataTable
        Get
            Return Me.tableThue_Phieu_Xuat_nhap_chitiet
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
        Dim cln As DataSet_Thue_PhieuXN_Chitiet = CType(MyBase.Clone,DataSet_Thue_PhieuXN_Chitiet)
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
            If (Not (ds.Tables("Thue_Phieu_Xuat_nhap_chitiet")) Is Nothing) Then
                MyBase.Tables.Add(New Thue_Phieu_Xuat_nhap_chitietDataTable(ds.Tables("Thue_Phieu_Xuat_nhap_chitiet")))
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
        Me.tableThue_Phieu_Xuat_nhap_chitiet = CType(MyBase.Tables("Thue_Phieu_Xuat_nhap_chitiet"),Thue_Phieu_Xuat_nhap_chitietDataTable)
        If (initTable = true) Then
            If (Not (Me.tableThue_Phieu_Xuat_nhap_chitiet) Is Nothing) Then
                Me.tableThue_Phieu_Xuat_nhap_chitiet.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet_Thue_PhieuXN_Chitiet"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DataSet_Thue_PhieuXN_Chitiet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableThue_Phieu_Xuat_nhap_chitiet = New Thue_Phieu_Xuat_nhap_chitietDataTable()
        MyBase.Tables.Add(Me.tableThue_Phieu_Xuat_nhap_chitiet)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeThue_Phieu_Xuat_nhap_chitiet() As Boolean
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
        Dim ds As DataSet_Thue_PhieuXN_Chitiet = New DataSet_Thue_PhieuXN_Chitiet()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub Thue_Phieu_Xuat_nhap_chitietRowChangeEventHandler(ByVal sender As Object, ByVal e As Thue_Phieu_Xuat_nhap_chitietRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Thue_Phieu_Xuat_nhap_chitietDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnIDSophieu As Global.System.Data.DataColumn
        
        Private columnMasp As Global.System.Data.DataColumn
        
        Private columnSoluong As Global.System.Data.DataColumn
        
        Private columnDongia As Global.System.Data.DataColumn
        
        Private columnThanhtien As Global.System.Data.DataColumn
        
        Private columnGiathanh As Global.System.Data.DataColumn
        
        Private columnKhuyenMai As Global.System.Data.DataColumn
        
        Private columnSTT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Thue_Phieu_Xuat_nhap_chitiet"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDSophieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDSophieu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMasp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoluongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoluong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DongiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDongia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThanhtienColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThanhtien
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GiathanhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiathanh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KhuyenMaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKhuyenMai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTT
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Thue_Phieu_Xuat_nhap_chitietRow
            Get
                Return CType(Me.Rows(index),Thue_Phieu_Xuat_nhap_chitietRow)
            End Get
        End Property
        
        Public Event Thue_Phieu_Xuat_nhap_chitietRowChanging As Thue_Phieu_Xuat_nhap_chitietRowChangeEventHandler
        
        Public Event Thue_Phieu_Xuat_nhap_chitietRowChanged As Thue_Phieu_Xuat_nhap_chitietRowChangeEventHandler
        
        Public Event Thue_Phieu_Xuat_nhap_chitietRowDeleting As Thue_Phieu_Xuat_nhap_chitietRowChangeEventHandler
        
        Public Event Thue_Phieu_Xuat_nhap_chitietRowDeleted As Thue_Phieu_Xuat_nhap_chitietRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddThue_Phieu_Xuat_nhap_chitietRow(ByVal row As Thue_Phieu_Xuat_nhap_chitietRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddThue_Phieu_Xuat_nhap_chitietRow(ByVal IDSophieu As Long, ByVal Masp As String, ByVal Soluong As Long, ByVal Dongia As Double, ByVal Thanhtien As Double, ByVal Giathanh As Double, ByVal KhuyenMai As Boolean, ByVal STT As Integer) As Thue_Phieu_Xuat_nhap_chitietRow
            Dim rowThue_Phieu_Xuat_nhap_chitietRow As Thue_Phieu_Xuat_nhap_chitietRow = CType(Me.NewRow,Thue_Phieu_Xuat_nhap_chitietRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, IDSophieu, Masp, Soluong, Dongia, Thanhtien, Giathanh, KhuyenMai, STT}
            rowThue_Phieu_Xuat_nhap_chitietRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowThue_Phieu_Xuat_nhap_chitietRow)
            Return rowThue_Phieu_Xuat_nhap_chitietRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Long) As Thue_Phieu_Xuat_nhap_chitietRow
            Return CType(Me.Rows.Find(New Object() {ID}),Thue_Phieu_Xuat_nhap_chitietRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Thue_Phieu_Xuat_nhap_chitietDataTable = CType(MyBase.Clone,Thue_Phieu_Xuat_nhap_chitietDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Thue_Phieu_Xuat_nhap_chitietDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDSophieu = MyBase.Columns("IDSophieu")
            Me.columnMasp = MyBase.Columns("Masp")
            Me.columnSoluong = MyBase.Columns("Soluong")
            Me.columnDongia = MyBase.Columns("Dongia")
            Me.columnThanhtien = MyBase.Columns("Thanhtien")
            Me.columnGiathanh = MyBase.Columns("Giathanh")
            Me.columnKhuyenMai = MyBase.Columns("KhuyenMai")
            Me.columnSTT = MyBase.Columns("STT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnIDSophieu = New Global.System.Data.DataColumn("IDSophieu", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDSophieu)
            Me.columnMasp = New Global.System.Data.DataColumn("Masp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMasp)
            Me.columnSoluong = New Global.System.Data.DataColumn("Soluong", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoluong)
            Me.columnDongia = New Global.System.Data.DataColumn("Dongia", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDongia)
            Me.columnThanhtien = New Global.System.Data.DataColumn("Thanhtien", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThanhtien)
            Me.columnGiathanh = New Global.System.Data.DataColumn("Giathanh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiathanh)
            Me.columnKhuyenMai = New Global.System.Data.DataColumn("KhuyenMai", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKhuyenMai)
            Me.columnSTT = New Global.System.Data.DataColumn("STT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTT)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewThue_Phieu_Xuat_nhap_chitietRow() As Thue_Phieu_Xuat_nhap_chitietRow
            Return CType(Me.NewRow,Thue_Phieu_Xuat_nhap_chitietRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Thue_Phieu_Xuat_nhap_chitietRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Thue_Phieu_Xuat_nhap_chitietRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Thue_Phieu_Xuat_nhap_chitietRowChanged(Me, New Thue_Phieu_Xuat_nhap_chitietRowChangeEvent(CType(e.Row,Thue_Phieu_Xuat_nhap_chitietRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Thue_Phieu_Xuat_nhap_chitietRowChanging(Me, New Thue_Phieu_Xuat_nhap_chitietRowChangeEvent(CType(e.Row,Thue_Phieu_Xuat_nhap_chitietRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Thue_Phieu_Xuat_nhap_chitietRowDeleted(Me, New Thue_Phieu_Xuat_nhap_chitietRowChangeEvent(CType(e.Row,Thue_Phieu_Xuat_nhap_chitietRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Thue_Phieu_Xuat_nhap_chitietRowDeleting(Me, New Thue_Phieu_Xuat_nhap_chitietRowChangeEvent(CType(e.Row,Thue_Phieu_Xuat_nhap_chitietRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveThue_Phieu_Xuat_nhap_chitietRow(ByVal row As Thue_Phieu_Xuat_nhap_chitietRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet_Thue_PhieuXN_Chitiet = New DataSet_Thue_PhieuXN_Chitiet()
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
            attribute2.FixedValue = "Thue_Phieu_Xuat_nhap_chitietDataTable"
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
    Public Class Thue_Phieu_Xuat_nhap_chitietRow
        Inherits Global.System.Data.DataRow
        
        Private tableThue_Phieu_Xuat_nhap_chitiet As Thue_Phieu_Xuat_nhap_chitietDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableThue_Phieu_Xuat_nhap_chitiet = CType(Me.Table,Thue_Phieu_Xuat_nhap_chitietDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Long
            Get
                Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.IDColumn),Long)
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDSophieu() As Long
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.IDSophieuColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDSophieu' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.IDSophieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Masp() As String
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.MaspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Masp' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.MaspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Soluong() As Long
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.SoluongColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Soluong' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.SoluongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dongia() As Double
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.DongiaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dongia' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.DongiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Thanhtien() As Double
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.ThanhtienColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Thanhtien' in table 'Thue_Phieu_Xuat_nhap_chitiet' is D"& _
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.ThanhtienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Giathanh() As Double
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.GiathanhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Giathanh' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBN"& _
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.GiathanhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KhuyenMai() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.KhuyenMaiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KhuyenMai' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBN"& _
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.KhuyenMaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.STTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STT' in table 'Thue_Phieu_Xuat_nhap_chitiet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.STTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDSophieuNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.IDSophieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDSophieuNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.IDSophieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaspNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.MaspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaspNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.MaspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoluongNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.SoluongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoluongNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.SoluongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDongiaNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.DongiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDongiaNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.DongiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThanhtienNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.ThanhtienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThanhtienNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.ThanhtienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGiathanhNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.GiathanhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGiathanhNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.GiathanhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKhuyenMaiNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.KhuyenMaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKhuyenMaiNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.KhuyenMaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTTNull() As Boolean
            Return Me.IsNull(Me.tableThue_Phieu_Xuat_nhap_chitiet.STTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTTNull()
            Me(Me.tableThue_Phieu_Xuat_nhap_chitiet.STTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Thue_Phieu_Xuat_nhap_chitietRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Thue_Phieu_Xuat_nhap_chitietRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Thue_Phieu_Xuat_nhap_chitietRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Thue_Phieu_Xuat_nhap_chitietRow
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

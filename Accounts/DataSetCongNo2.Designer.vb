'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetCongNo2"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DataSetCongNo2
    Inherits Global.System.Data.DataSet
    
    Private tableBangtam_congno1 As Bangtam_congno1DataTable
    
    Private tableChi_Tiet_PXN As Chi_Tiet_PXNDataTable
    
    Private tableChi_Tiet_PTC As Chi_Tiet_PTCDataTable
    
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
            If (Not (ds.Tables("Bangtam_congno1")) Is Nothing) Then
                MyBase.Tables.Add(New Bangtam_congno1DataTable(ds.Tables("Bangtam_congno1")))
            End If
            If (Not (ds.Tables("Chi_Tiet_PXN")) Is Nothing) Then
                MyBase.Tables.Add(New Chi_Tiet_PXNDataTable(ds.Tables("Chi_Tiet_PXN")))
            End If
            If (Not (ds.Tables("Chi_Tiet_PTC")) Is Nothing) Then
                MyBase.Tables.Add(New Chi_Tiet_PTCDataTable(ds.Tables("Chi_Tiet_PTC")))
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
    Public ReadOnly Property Bangtam_congno1() As Bangtam_congno1DataTable
        Get
            Return Me.tableBangtam_congno1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Chi_Tiet_PXN() As Chi_Tiet_PXNDataTable
        Get
            Return Me.tableChi_Tiet_PXN
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Chi_Tiet_PTC() As Chi_Tiet_PTCDataTable
        Get
            Return Me.tableChi_Tiet_PTC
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
        Dim cln As DataSetCongNo2 = CType(MyBase.Clone,DataSetCongNo2)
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
            If (Not (ds.Tables("Bangtam_congno1")) Is Nothing) Then
                MyBase.Tables.Add(New Bangtam_congno1DataTable(ds.Tables("Bangtam_congno1")))
            End If
            If (Not (ds.Tables("Chi_Tiet_PXN")) Is Nothing) Then
                MyBase.Tables.Add(New Chi_Tiet_PXNDataTable(ds.Tables("Chi_Tiet_PXN")))
            End If
            If (Not (ds.Tables("Chi_Tiet_PTC")) Is Nothing) Then
                MyBase.Tables.Add(New Chi_Tiet_PTCDataTable(ds.Tables("Chi_Tiet_PTC")))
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
        Me.tableBangtam_congno1 = CType(MyBase.Tables("Bangtam_congno1"),Bangtam_congno1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBangtam_congno1) Is Nothing) Then
                Me.tableBangtam_congno1.InitVars
            End If
        End If
        Me.tableChi_Tiet_PXN = CType(MyBase.Tables("Chi_Tiet_PXN"),Chi_Tiet_PXNDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChi_Tiet_PXN) Is Nothing) Then
                Me.tableChi_Tiet_PXN.InitVars
            End If
        End If
        Me.tableChi_Tiet_PTC = CType(MyBase.Tables("Chi_Tiet_PTC"),Chi_Tiet_PTCDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChi_Tiet_PTC) Is Nothing) Then
                Me.tableChi_Tiet_PTC.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetCongNo2"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DataSetCongNo2.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBangtam_congno1 = New Bangtam_congno1DataTable()
        MyBase.Tables.Add(Me.tableBangtam_congno1)
        Me.tableChi_Tiet_PXN = New Chi_Tiet_PXNDataTable()
        MyBase.Tables.Add(Me.tableChi_Tiet_PXN)
        Me.tableChi_Tiet_PTC = New Chi_Tiet_PTCDataTable()
        MyBase.Tables.Add(Me.tableChi_Tiet_PTC)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBangtam_congno1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeChi_Tiet_PXN() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeChi_Tiet_PTC() As Boolean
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
        Dim ds As DataSetCongNo2 = New DataSetCongNo2()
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
    
    Public Delegate Sub Bangtam_congno1RowChangeEventHandler(ByVal sender As Object, ByVal e As Bangtam_congno1RowChangeEvent)
    
    Public Delegate Sub Chi_Tiet_PXNRowChangeEventHandler(ByVal sender As Object, ByVal e As Chi_Tiet_PXNRowChangeEvent)
    
    Public Delegate Sub Chi_Tiet_PTCRowChangeEventHandler(ByVal sender As Object, ByVal e As Chi_Tiet_PTCRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Bangtam_congno1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnIDPhieu As Global.System.Data.DataColumn
        
        Private columnParentID As Global.System.Data.DataColumn
        
        Private columnNgay As Global.System.Data.DataColumn
        
        Private columnChitiet As Global.System.Data.DataColumn
        
        Private columnSL As Global.System.Data.DataColumn
        
        Private columnDongia As Global.System.Data.DataColumn
        
        Private columnVat As Global.System.Data.DataColumn
        
        Private columnPSNo As Global.System.Data.DataColumn
        
        Private columnPSCo As Global.System.Data.DataColumn
        
        Private columnLoaiPhieu As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Bangtam_congno1"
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
        Public ReadOnly Property IDPhieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDPhieu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NgayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNgay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChitietColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChitiet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DongiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDongia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PSNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PSCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPSCo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoaiPhieuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoaiPhieu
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Bangtam_congno1Row
            Get
                Return CType(Me.Rows(index),Bangtam_congno1Row)
            End Get
        End Property
        
        Public Event Bangtam_congno1RowChanging As Bangtam_congno1RowChangeEventHandler
        
        Public Event Bangtam_congno1RowChanged As Bangtam_congno1RowChangeEventHandler
        
        Public Event Bangtam_congno1RowDeleting As Bangtam_congno1RowChangeEventHandler
        
        Public Event Bangtam_congno1RowDeleted As Bangtam_congno1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBangtam_congno1Row(ByVal row As Bangtam_congno1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBangtam_congno1Row(ByVal IDPhieu As Integer, ByVal ParentID As Integer, ByVal Ngay As Date, ByVal Chitiet As String, ByVal SL As Integer, ByVal Dongia As Double, ByVal Vat As Double, ByVal PSNo As Double, ByVal PSCo As Double, ByVal LoaiPhieu As Boolean) As Bangtam_congno1Row
            Dim rowBangtam_congno1Row As Bangtam_congno1Row = CType(Me.NewRow,Bangtam_congno1Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, IDPhieu, ParentID, Ngay, Chitiet, SL, Dongia, Vat, PSNo, PSCo, LoaiPhieu}
            rowBangtam_congno1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowBangtam_congno1Row)
            Return rowBangtam_congno1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As Bangtam_congno1Row
            Return CType(Me.Rows.Find(New Object() {ID}),Bangtam_congno1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Bangtam_congno1DataTable = CType(MyBase.Clone,Bangtam_congno1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Bangtam_congno1DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDPhieu = MyBase.Columns("IDPhieu")
            Me.columnParentID = MyBase.Columns("ParentID")
            Me.columnNgay = MyBase.Columns("Ngay")
            Me.columnChitiet = MyBase.Columns("Chitiet")
            Me.columnSL = MyBase.Columns("SL")
            Me.columnDongia = MyBase.Columns("Dongia")
            Me.columnVat = MyBase.Columns("Vat")
            Me.columnPSNo = MyBase.Columns("PSNo")
            Me.columnPSCo = MyBase.Columns("PSCo")
            Me.columnLoaiPhieu = MyBase.Columns("LoaiPhieu")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnIDPhieu = New Global.System.Data.DataColumn("IDPhieu", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDPhieu)
            Me.columnParentID = New Global.System.Data.DataColumn("ParentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentID)
            Me.columnNgay = New Global.System.Data.DataColumn("Ngay", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNgay)
            Me.columnChitiet = New Global.System.Data.DataColumn("Chitiet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChitiet)
            Me.columnSL = New Global.System.Data.DataColumn("SL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSL)
            Me.columnDongia = New Global.System.Data.DataColumn("Dongia", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDongia)
            Me.columnVat = New Global.System.Data.DataColumn("Vat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVat)
            Me.columnPSNo = New Global.System.Data.DataColumn("PSNo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSNo)
            Me.columnPSCo = New Global.System.Data.DataColumn("PSCo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSCo)
            Me.columnLoaiPhieu = New Global.System.Data.DataColumn("LoaiPhieu", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoaiPhieu)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBangtam_congno1Row() As Bangtam_congno1Row
            Return CType(Me.NewRow,Bangtam_congno1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Bangtam_congno1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Bangtam_congno1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Bangtam_congno1RowChangedEvent) Is Nothing) Then
                RaiseEvent Bangtam_congno1RowChanged(Me, New Bangtam_congno1RowChangeEvent(CType(e.Row,Bangtam_congno1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Bangtam_congno1RowChangingEvent) Is Nothing) Then
                RaiseEvent Bangtam_congno1RowChanging(Me, New Bangtam_congno1RowChangeEvent(CType(e.Row,Bangtam_congno1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Bangtam_congno1RowDeletedEvent) Is Nothing) Then
                RaiseEvent Bangtam_congno1RowDeleted(Me, New Bangtam_congno1RowChangeEvent(CType(e.Row,Bangtam_congno1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Bangtam_congno1RowDeletingEvent) Is Nothing) Then
                RaiseEvent Bangtam_congno1RowDeleting(Me, New Bangtam_congno1RowChangeEvent(CType(e.Row,Bangtam_congno1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBangtam_congno1Row(ByVal row As Bangtam_congno1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetCongNo2 = New DataSetCongNo2()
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
            attribute2.FixedValue = "Bangtam_congno1DataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Chi_Tiet_PXNDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnIDSophieu As Global.System.Data.DataColumn
        
        Private columnMasp As Global.System.Data.DataColumn
        
        Private columnSoluong As Global.System.Data.DataColumn
        
        Private columnDongia As Global.System.Data.DataColumn
        
        Private columnVAT As Global.System.Data.DataColumn
        
        Private columnKhuyenMai As Global.System.Data.DataColumn
        
        Private columnThanhtien As Global.System.Data.DataColumn
        
        Private columnGiathanh As Global.System.Data.DataColumn
        
        Private columnCDKey As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Chi_Tiet_PXN"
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
        Public ReadOnly Property VATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KhuyenMaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKhuyenMai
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
        Public ReadOnly Property CDKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDKey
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Chi_Tiet_PXNRow
            Get
                Return CType(Me.Rows(index),Chi_Tiet_PXNRow)
            End Get
        End Property
        
        Public Event Chi_Tiet_PXNRowChanging As Chi_Tiet_PXNRowChangeEventHandler
        
        Public Event Chi_Tiet_PXNRowChanged As Chi_Tiet_PXNRowChangeEventHandler
        
        Public Event Chi_Tiet_PXNRowDeleting As Chi_Tiet_PXNRowChangeEventHandler
        
        Public Event Chi_Tiet_PXNRowDeleted As Chi_Tiet_PXNRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddChi_Tiet_PXNRow(ByVal row As Chi_Tiet_PXNRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddChi_Tiet_PXNRow(ByVal IDSophieu As Long, ByVal Masp As String, ByVal Soluong As Long, ByVal Dongia As Double, ByVal VAT As Double, ByVal KhuyenMai As Boolean, ByVal Thanhtien As Double, ByVal Giathanh As Double, ByVal CDKey As String) As Chi_Tiet_PXNRow
            Dim rowChi_Tiet_PXNRow As Chi_Tiet_PXNRow = CType(Me.NewRow,Chi_Tiet_PXNRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, IDSophieu, Masp, Soluong, Dongia, VAT, KhuyenMai, Thanhtien, Giathanh, CDKey}
            rowChi_Tiet_PXNRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowChi_Tiet_PXNRow)
            Return rowChi_Tiet_PXNRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Long) As Chi_Tiet_PXNRow
            Return CType(Me.Rows.Find(New Object() {ID}),Chi_Tiet_PXNRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Chi_Tiet_PXNDataTable = CType(MyBase.Clone,Chi_Tiet_PXNDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Chi_Tiet_PXNDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDSophieu = MyBase.Columns("IDSophieu")
            Me.columnMasp = MyBase.Columns("Masp")
            Me.columnSoluong = MyBase.Columns("Soluong")
            Me.columnDongia = MyBase.Columns("Dongia")
            Me.columnVAT = MyBase.Columns("VAT")
            Me.columnKhuyenMai = MyBase.Columns("KhuyenMai")
            Me.columnThanhtien = MyBase.Columns("Thanhtien")
            Me.columnGiathanh = MyBase.Columns("Giathanh")
            Me.columnCDKey = MyBase.Columns("CDKey")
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
            Me.columnVAT = New Global.System.Data.DataColumn("VAT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT)
            Me.columnKhuyenMai = New Global.System.Data.DataColumn("KhuyenMai", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKhuyenMai)
            Me.columnThanhtien = New Global.System.Data.DataColumn("Thanhtien", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThanhtien)
            Me.columnGiathanh = New Global.System.Data.DataColumn("Giathanh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiathanh)
            Me.columnCDKey = New Global.System.Data.DataColumn("CDKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDKey)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewChi_Tiet_PXNRow() As Chi_Tiet_PXNRow
            Return CType(Me.NewRow,Chi_Tiet_PXNRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Chi_Tiet_PXNRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Chi_Tiet_PXNRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Chi_Tiet_PXNRowChangedEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PXNRowChanged(Me, New Chi_Tiet_PXNRowChangeEvent(CType(e.Row,Chi_Tiet_PXNRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Chi_Tiet_PXNRowChangingEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PXNRowChanging(Me, New Chi_Tiet_PXNRowChangeEvent(CType(e.Row,Chi_Tiet_PXNRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Chi_Tiet_PXNRowDeletedEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PXNRowDeleted(Me, New Chi_Tiet_PXNRowChangeEvent(CType(e.Row,Chi_Tiet_PXNRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Chi_Tiet_PXNRowDeletingEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PXNRowDeleting(Me, New Chi_Tiet_PXNRowChangeEvent(CType(e.Row,Chi_Tiet_PXNRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveChi_Tiet_PXNRow(ByVal row As Chi_Tiet_PXNRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetCongNo2 = New DataSetCongNo2()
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
            attribute2.FixedValue = "Chi_Tiet_PXNDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Chi_Tiet_PTCDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnIDPhieuTC As Global.System.Data.DataColumn
        
        Private columnTKNo As Global.System.Data.DataColumn
        
        Private columnTKCo As Global.System.Data.DataColumn
        
        Private columnMatien As Global.System.Data.DataColumn
        
        Private columnSotien As Global.System.Data.DataColumn
        
        Private columnTygia As Global.System.Data.DataColumn
        
        Private columnQuyDoi As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Chi_Tiet_PTC"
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
        Public ReadOnly Property IDPhieuTCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDPhieuTC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TKNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTKNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TKCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTKCo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MatienColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMatien
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SotienColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSotien
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TygiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTygia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuyDoiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuyDoi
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Chi_Tiet_PTCRow
            Get
                Return CType(Me.Rows(index),Chi_Tiet_PTCRow)
            End Get
        End Property
        
        Public Event Chi_Tiet_PTCRowChanging As Chi_Tiet_PTCRowChangeEventHandler
        
        Public Event Chi_Tiet_PTCRowChanged As Chi_Tiet_PTCRowChangeEventHandler
        
        Public Event Chi_Tiet_PTCRowDeleting As Chi_Tiet_PTCRowChangeEventHandler
        
        Public Event Chi_Tiet_PTCRowDeleted As Chi_Tiet_PTCRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddChi_Tiet_PTCRow(ByVal row As Chi_Tiet_PTCRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddChi_Tiet_PTCRow(ByVal IDPhieuTC As Long, ByVal TKNo As String, ByVal TKCo As String, ByVal Matien As String, ByVal Sotien As Double, ByVal Tygia As Double, ByVal QuyDoi As Double) As Chi_Tiet_PTCRow
            Dim rowChi_Tiet_PTCRow As Chi_Tiet_PTCRow = CType(Me.NewRow,Chi_Tiet_PTCRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, IDPhieuTC, TKNo, TKCo, Matien, Sotien, Tygia, QuyDoi}
            rowChi_Tiet_PTCRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowChi_Tiet_PTCRow)
            Return rowChi_Tiet_PTCRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Long) As Chi_Tiet_PTCRow
            Return CType(Me.Rows.Find(New Object() {ID}),Chi_Tiet_PTCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Chi_Tiet_PTCDataTable = CType(MyBase.Clone,Chi_Tiet_PTCDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Chi_Tiet_PTCDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDPhieuTC = MyBase.Columns("IDPhieuTC")
            Me.columnTKNo = MyBase.Columns("TKNo")
            Me.columnTKCo = MyBase.Columns("TKCo")
            Me.columnMatien = MyBase.Columns("Matien")
            Me.columnSotien = MyBase.Columns("Sotien")
            Me.columnTygia = MyBase.Columns("Tygia")
            Me.columnQuyDoi = MyBase.Columns("QuyDoi")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnIDPhieuTC = New Global.System.Data.DataColumn("IDPhieuTC", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDPhieuTC)
            Me.columnTKNo = New Global.System.Data.DataColumn("TKNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTKNo)
            Me.columnTKCo = New Global.System.Data.DataColumn("TKCo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTKCo)
            Me.columnMatien = New Global.System.Data.DataColumn("Matien", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMatien)
            Me.columnSotien = New Global.System.Data.DataColumn("Sotien", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSotien)
            Me.columnTygia = New Global.System.Data.DataColumn("Tygia", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTygia)
            Me.columnQuyDoi = New Global.System.Data.DataColumn("QuyDoi", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuyDoi)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewChi_Tiet_PTCRow() As Chi_Tiet_PTCRow
            Return CType(Me.NewRow,Chi_Tiet_PTCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Chi_Tiet_PTCRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Chi_Tiet_PTCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Chi_Tiet_PTCRowChangedEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PTCRowChanged(Me, New Chi_Tiet_PTCRowChangeEvent(CType(e.Row,Chi_Tiet_PTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Chi_Tiet_PTCRowChangingEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PTCRowChanging(Me, New Chi_Tiet_PTCRowChangeEvent(CType(e.Row,Chi_Tiet_PTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Chi_Tiet_PTCRowDeletedEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PTCRowDeleted(Me, New Chi_Tiet_PTCRowChangeEvent(CType(e.Row,Chi_Tiet_PTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Chi_Tiet_PTCRowDeletingEvent) Is Nothing) Then
                RaiseEvent Chi_Tiet_PTCRowDeleting(Me, New Chi_Tiet_PTCRowChangeEvent(CType(e.Row,Chi_Tiet_PTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveChi_Tiet_PTCRow(ByVal row As Chi_Tiet_PTCRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetCongNo2 = New DataSetCongNo2()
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
            attribute2.FixedValue = "Chi_Tiet_PTCDataTable"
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
    Public Class Bangtam_congno1Row
        Inherits Global.System.Data.DataRow
        
        Private tableBangtam_congno1 As Bangtam_congno1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBangtam_congno1 = CType(Me.Table,Bangtam_congno1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableBangtam_congno1.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableBangtam_congno1.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDPhieu() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.IDPhieuColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDPhieu' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.IDPhieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.ParentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentID' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.ParentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ngay() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.NgayColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ngay' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.NgayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Chitiet() As String
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.ChitietColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Chitiet' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.ChitietColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.SLColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SL' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.SLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dongia() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.DongiaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dongia' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.DongiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vat() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.VatColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vat' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.VatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PSNo() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.PSNoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSNo' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.PSNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PSCo() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.PSCoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PSCo' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.PSCoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoaiPhieu() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBangtam_congno1.LoaiPhieuColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoaiPhieu' in table 'Bangtam_congno1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBangtam_congno1.LoaiPhieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDPhieuNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.IDPhieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDPhieuNull()
            Me(Me.tableBangtam_congno1.IDPhieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentIDNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.ParentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentIDNull()
            Me(Me.tableBangtam_congno1.ParentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNgayNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.NgayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNgayNull()
            Me(Me.tableBangtam_congno1.NgayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChitietNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.ChitietColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChitietNull()
            Me(Me.tableBangtam_congno1.ChitietColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.SLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLNull()
            Me(Me.tableBangtam_congno1.SLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDongiaNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.DongiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDongiaNull()
            Me(Me.tableBangtam_congno1.DongiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVatNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.VatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVatNull()
            Me(Me.tableBangtam_congno1.VatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPSNoNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.PSNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPSNoNull()
            Me(Me.tableBangtam_congno1.PSNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPSCoNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.PSCoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPSCoNull()
            Me(Me.tableBangtam_congno1.PSCoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoaiPhieuNull() As Boolean
            Return Me.IsNull(Me.tableBangtam_congno1.LoaiPhieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoaiPhieuNull()
            Me(Me.tableBangtam_congno1.LoaiPhieuColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Chi_Tiet_PXNRow
        Inherits Global.System.Data.DataRow
        
        Private tableChi_Tiet_PXN As Chi_Tiet_PXNDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableChi_Tiet_PXN = CType(Me.Table,Chi_Tiet_PXNDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Long
            Get
                Return CType(Me(Me.tableChi_Tiet_PXN.IDColumn),Long)
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDSophieu() As Long
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.IDSophieuColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDSophieu' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.IDSophieuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Masp() As String
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.MaspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Masp' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.MaspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Soluong() As Long
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.SoluongColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Soluong' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.SoluongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dongia() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.DongiaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dongia' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.DongiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.VATColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.VATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KhuyenMai() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.KhuyenMaiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KhuyenMai' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.KhuyenMaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Thanhtien() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.ThanhtienColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Thanhtien' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.ThanhtienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Giathanh() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.GiathanhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Giathanh' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.GiathanhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CDKey() As String
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PXN.CDKeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDKey' in table 'Chi_Tiet_PXN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PXN.CDKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDSophieuNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.IDSophieuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDSophieuNull()
            Me(Me.tableChi_Tiet_PXN.IDSophieuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaspNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.MaspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaspNull()
            Me(Me.tableChi_Tiet_PXN.MaspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoluongNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.SoluongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoluongNull()
            Me(Me.tableChi_Tiet_PXN.SoluongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDongiaNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.DongiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDongiaNull()
            Me(Me.tableChi_Tiet_PXN.DongiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVATNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.VATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVATNull()
            Me(Me.tableChi_Tiet_PXN.VATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKhuyenMaiNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.KhuyenMaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKhuyenMaiNull()
            Me(Me.tableChi_Tiet_PXN.KhuyenMaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThanhtienNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.ThanhtienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThanhtienNull()
            Me(Me.tableChi_Tiet_PXN.ThanhtienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGiathanhNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.GiathanhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGiathanhNull()
            Me(Me.tableChi_Tiet_PXN.GiathanhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCDKeyNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PXN.CDKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCDKeyNull()
            Me(Me.tableChi_Tiet_PXN.CDKeyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Chi_Tiet_PTCRow
        Inherits Global.System.Data.DataRow
        
        Private tableChi_Tiet_PTC As Chi_Tiet_PTCDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableChi_Tiet_PTC = CType(Me.Table,Chi_Tiet_PTCDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Long
            Get
                Return CType(Me(Me.tableChi_Tiet_PTC.IDColumn),Long)
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDPhieuTC() As Long
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.IDPhieuTCColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDPhieuTC' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.IDPhieuTCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TKNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.TKNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TKNo' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.TKNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TKCo() As String
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.TKCoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TKCo' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.TKCoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Matien() As String
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.MatienColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Matien' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.MatienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sotien() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.SotienColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sotien' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.SotienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tygia() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.TygiaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tygia' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.TygiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QuyDoi() As Double
            Get
                Try 
                    Return CType(Me(Me.tableChi_Tiet_PTC.QuyDoiColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuyDoi' in table 'Chi_Tiet_PTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChi_Tiet_PTC.QuyDoiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDPhieuTCNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.IDPhieuTCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDPhieuTCNull()
            Me(Me.tableChi_Tiet_PTC.IDPhieuTCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTKNoNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.TKNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTKNoNull()
            Me(Me.tableChi_Tiet_PTC.TKNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTKCoNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.TKCoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTKCoNull()
            Me(Me.tableChi_Tiet_PTC.TKCoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMatienNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.MatienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMatienNull()
            Me(Me.tableChi_Tiet_PTC.MatienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSotienNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.SotienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSotienNull()
            Me(Me.tableChi_Tiet_PTC.SotienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTygiaNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.TygiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTygiaNull()
            Me(Me.tableChi_Tiet_PTC.TygiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuyDoiNull() As Boolean
            Return Me.IsNull(Me.tableChi_Tiet_PTC.QuyDoiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuyDoiNull()
            Me(Me.tableChi_Tiet_PTC.QuyDoiColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Bangtam_congno1RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Bangtam_congno1Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Bangtam_congno1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Bangtam_congno1Row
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
    Public Class Chi_Tiet_PXNRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Chi_Tiet_PXNRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Chi_Tiet_PXNRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Chi_Tiet_PXNRow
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
    Public Class Chi_Tiet_PTCRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Chi_Tiet_PTCRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Chi_Tiet_PTCRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Chi_Tiet_PTCRow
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

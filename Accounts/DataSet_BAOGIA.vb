''' <summary>
''' The quote lines (CHI_TIET_BAO_GIA) of FRM_BAOGIA_B, with the columns of its SqlDataAdapter1.
''' </summary>
Public Class DataSet_BAOGIA
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSet_BAOGIA"
        Dim t As New DataTable("CHI_TIET_BAO_GIA")
        Dim id As DataColumn = t.Columns.Add("ID", GetType(Long))
        id.AutoIncrement = True
        id.AutoIncrementSeed = -1
        id.AutoIncrementStep = -1
        t.Columns.Add("SOPHIEU", GetType(Long))
        t.Columns.Add("MASP", GetType(String))
        t.Columns.Add("SOLUONG", GetType(Double))
        t.Columns.Add("DONGIA", GetType(Double))
        t.Columns.Add("THANHTIEN", GetType(Double))
        t.Columns.Add("VAT", GetType(Double))
        t.Columns.Add("STT", GetType(Integer))
        t.PrimaryKey = New DataColumn() {id}
        Me.Tables.Add(t)
    End Sub

    ''' <summary>
    ''' The table of that name in Tables (the screen clears Tables and fills it again).
    ''' </summary>
    Public ReadOnly Property CHI_TIET_BAO_GIA() As DataTable
        Get
            Return Me.Tables("CHI_TIET_BAO_GIA")
        End Get
    End Property
End Class

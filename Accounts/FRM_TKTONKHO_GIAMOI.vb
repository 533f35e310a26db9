' Loads a stock-on-hand report from the sp_tinhtonkho stored procedure for a date range, an
' optional warehouse and an optional product group, and shows it in the grid. It can then write
' each row's unit price back to Ton_kho. On load, the form sets the culture, fills the default
' dates and fills both combos. The view button runs Thongke, which fills dt and records which
' warehouse was queried. The print button walks dt and issues one UPDATE per row, limited to that
' recorded warehouse, and does nothing until a report has been loaded.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views
Partial Public Class FRM_TKTONKHO_GIAMOI
    Inherits frm_base

    Dim dt As DataTable
    Private dtv As DataView
    ''' <summary>
    ''' Warehouse code used by the last load, where empty means all warehouses. It is kept apart
    ''' from the combo so that changing the combo after loading does not change which rows the price
    ''' update touches.
    ''' </summary>
    Private makhoDaXem As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub


    Private Sub FRM_TKTONKHO_XN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cul As New Globalization.CultureInfo("en-US")
        Application.CurrentCulture = cul
        ' Changes the date format for the whole application, which also governs how NgaySVr() is
        ' turned into text when btnin_Click builds its UPDATE.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Date_tungay.DateTime = Startdate(NgaySVr)
        Date_denngay.DateTime = Enddate(NgaySVr)
        Call Load_ComboBox("Select makho,Tenkho from kho_hang", cmbkho, CnnKetoan, False)
        Call Load_ComboBox("Select manhom,Tennhom from nhom_SP", cmbnhom, CnnKetoan, False)

    End Sub
    Private Sub Thongke()
        Dim sqlexc As New SqlClient.SqlCommand
        sqlexc.Connection = CnnKetoan
        sqlexc.CommandText = "sp_tinhtonkho"
        sqlexc.CommandType = CommandType.StoredProcedure
        sqlexc.CommandTimeout = 10000
        dt = New DataTable
        Dim tungay As New SqlClient.SqlParameter
        tungay.ParameterName = "@tungay"
        tungay.DbType = DbType.DateTime
        tungay.Direction = ParameterDirection.Input
        tungay.Value = Date_tungay.DateTime
        sqlexc.Parameters.Add(tungay)

        Dim denngay As New SqlClient.SqlParameter
        denngay.ParameterName = "@denngay"
        denngay.DbType = DbType.DateTime
        denngay.Direction = ParameterDirection.Input
        denngay.Value = Date_denngay.DateTime
        sqlexc.Parameters.Add(denngay)
        Dim id As SqlClient.SqlParameter
        id = New SqlClient.SqlParameter
        id.ParameterName = "@makho"
        id.DbType = DbType.String
        id.Direction = ParameterDirection.Input
        ' A combo cleared with the Delete key is sent to the procedure as an empty string, not as
        ' a null.
        If cmbkho.EditValue = "" Then
            id.Value = ""
        Else
            id.Value = cmbkho.EditValue
        End If
        sqlexc.Parameters.Add(id)
        Dim manhom As SqlClient.SqlParameter
        manhom = New SqlClient.SqlParameter
        manhom.ParameterName = "@manhom"
        manhom.DbType = DbType.String
        manhom.Direction = ParameterDirection.Input
        If cmbnhom.EditValue = "" Then
            manhom.Value = ""
        Else
            manhom.Value = cmbnhom.EditValue
        End If
        sqlexc.Parameters.Add(manhom)
        Dim da As SqlDataAdapter
        da = New SqlDataAdapter(sqlexc)
        da.Fill(dt)
        ' Appending "" turns a Nothing selection into an empty string, so makhoDaXem is never
        ' Nothing when it is put into the SQL text.
        makhoDaXem = cmbkho.EditValue & ""
        Me.DataGrid1.DataSource = dt
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Thongke()
    End Sub


    Private Sub cmbkho_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbkho.KeyDown
        If e.KeyCode = Keys.Delete Then cmbkho.EditValue = ""
    End Sub

    Private Sub cmbnhom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhom.KeyDown
        If e.KeyCode = Keys.Delete Then cmbnhom.EditValue = ""
    End Sub
    ''' <summary>
    ''' Moves the from-date to the ngayketchuyen value of the first ket_chuyen row, and moves the
    ''' to-date up to that date if it is blank or earlier. For example, with a carry-over date of
    ''' 01/01 and a to-date of 12/15 in the year before, both dates become 01/01. The table must
    ''' have at least one row.
    ''' </summary>
    Private Sub Xetngay()
        Dim dt As DataTable = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        Dim ngaychungtu As Date = dt.Rows(0)("ngayketchuyen")
        If Date_denngay.Text = "" Or Date_denngay.DateTime.Date < ngaychungtu.Date Then
            Date_denngay.DateTime = ngaychungtu.Date
        End If
        Date_tungay.DateTime = ngaychungtu.Date
    End Sub

    Private Sub btnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnin.Click
        Dim dongia As Double = 0
        If dt Is Nothing Then Exit Sub
        For i As Integer = 0 To dt.Rows.Count - 1
            dongia = 0
            ' A null dongian leaves dongia at 0, so that product's stored price is set to zero.
            If Not IsDBNull(dt.Rows(i)("dongian")) Then dongia = dt.Rows(i)("dongian")
            Dim sSQL As String
            ' makho is the warehouse that was used to load the list; with none, the list covers every
            ' warehouse, and so does the update.
            sSQL = "Update Ton_kho SET dongia =" & dongia & ",ngay='" & NgaySVr() & "' " & _
                        "WHERE  masp = '" & Replace(dt.Rows(i)("masp") & "", "'", "''") & "' AND (makho = '" & Replace(makhoDaXem, "'", "''") & "' OR '" & Replace(makhoDaXem, "'", "''") & "' = '') "
            Command_Exc(sSQL, CnnKetoan)
        Next
        ' Reached only after every row's UPDATE has run.
        MsgBox("Đã cập nhật xong!")
    End Sub
End Class

' Keeps one opening debt amount per customer and shows all of them in a grid built from a join of
' No_Ban_Dau, Don_vi and Khach_hang. Choosing a unit reloads the customer list, choosing a
' customer fills the amount from its stored row, and clicking a grid row fills every field. Add
' sets Flag so that Save inserts through ClsCongNoBanDau.Adddnew; otherwise Save updates the row
' whose ID came from the last grid click. isload is False only between Add and Save or Cancel,
' which stops grid clicks from overwriting a record being typed in. Ctrl key shortcuts call the
' same button handlers.
Imports System.Data.SqlClient

Public Class frmCongNoBanDau
    ''' <summary>
    ''' True after Add, so Save inserts; Edit and a successful Save set it back to False, so Save
    ''' updates.
    ''' </summary>
    Private Flag As Boolean
    ''' <summary>
    ''' ID of the grid row last clicked. Add resets it to 0, and Update receives it to pick the row
    ''' to change.
    ''' </summary>
    Private ID As Short
    Private dtb As DataTable
    ''' <summary>
    ''' When False, GridView1_Click leaves the entry fields alone; only Add sets it False.
    ''' </summary>
    Public isload As Boolean = True
    Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmCongNoBanDau_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Ctrl_QuyenForm(Me)
        Dim dtb As DataTable = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        ' When ket_chuyen has rows, the date defaults to the first row's
        ' ngayketchuyen.
        If dtb.Rows.Count > 0 Then DtpNgay.DateTime = CDate(dtb.Rows(0)("ngayketchuyen")).Date
        Load_ComboBox("SELECT Madv,Tenvt,Tendv From Don_vi order by Tenvt", Me.cmbDonvi, CnnKetoan, False)

        ' Fills the grid after the lookups are loaded, so the grid's madv and makh values have
        ' matching combo entries.
        LoadData()
        GridControl1.Enabled = True
        isload = True

    End Sub

    Private Sub cmbDonvi_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDonvi.EditValueChanged
        'Đối với đơn vị theo lựa chọn
        If cmbDonvi.EditValue <> "" Then
            ' Doubling single quotes keeps an apostrophe in the unit code inside the SQL literal;
            ' appending "" turns a Nothing EditValue into an empty string.
            Load_ComboBox("SELECT Makh,TenKh From Khach_hang WHERE Madv='" & Replace(cmbDonvi.EditValue & "", "'", "''") & "' order by tenkh ASC", Me.cmbMakh, CnnKetoan, False)
        Else
            ' No unit chosen, so customers from every unit are listed.
            Load_ComboBox("SELECT Makh,TenKh From Khach_hang order by tenkh ASC", Me.cmbMakh, CnnKetoan, False)
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click

        Flag = True
        ID = 0
        Clear_Control(Grb)
        ' A new record starts on the date returned by ngay_kc rather than on the stored transfer
        ' date.
        DtpNgay.DateTime = ngay_kc().Date
        Ctrl_Enable(Me, Kieu.Them)
        Me.TxtNoBanDau.Text = ""
        Me.cmbDonvi.Text = ""
        Me.cmbMakh.Text = ""
        Me.cmbDonvi.Focus()
        ' Blocks grid clicks from refilling the cleared fields until Save or Cancel.
        isload = False
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ' CDbl and CDate below read the current culture, so it is switched to en-US first. The
        ' amount box shows thousands separators, so "1,500,000" then parses as 1500000.
        Dim UsCulture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = UsCulture
        ' This pattern applies only while saving; it is set back to dd/MM/yyyy at the end even
        ' when validation fails, but the culture stays en-US.
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If Kiem_Tra() Then
            Dim Str As ClsCongNoBanDau = New ClsCongNoBanDau
            If Flag Then
                ' A True result is reported as a duplicate customer code, so one customer can hold
                ' only one opening balance.
                If Str.Adddnew(CDate(Me.DtpNgay.EditValue), CStr(Me.cmbDonvi.EditValue), CStr(Me.cmbMakh.EditValue), CDbl(Me.TxtNoBanDau.Text), 1) Then
                    MsgBox("Chú ý! Mã khách hàng đã tồn tại", MsgBoxStyle.Critical)
                End If
            Else
                If Str.Update(CStr(Me.cmbDonvi.EditValue), CStr(Me.cmbMakh.EditValue), CDbl(Me.TxtNoBanDau.Text), 2, Me.ID) Then
                    MsgBox("Chú ý! Mã khách hàng đã tồn tại", MsgBoxStyle.Critical)
                End If
            End If
            ' The grid is reloaded even after a duplicate is reported, so it always shows what is
            ' in the table.
            LoadData()
            Ctrl_Enable(Me, Kieu.Capnhat)
            Flag = False
            Me.ErrPro.Clear()
        End If
        ' These two lines run whether or not Kiem_Tra passed, so after a failed save a grid click
        ' fills the fields again.
        GridControl1.Enabled = True
        isload = True
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Checks all three fields instead of stopping at the first gap, so each empty field gets its
    ''' own blinking error icon. It returns False if any field is empty. The icons are cleared only
    ''' after a successful save.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim a As Boolean = True
        If cmbDonvi.Text = "" Then
            a = False
            Me.ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Me.ErrPro.SetError(Me.cmbDonvi, "Trường tên  không để rỗng")
            Me.ErrPro.SetIconAlignment(Me.cmbDonvi, ErrorIconAlignment.MiddleRight)
        End If
        If cmbMakh.Text = "" Then
            a = False
            Me.ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Me.ErrPro.SetError(Me.cmbMakh, "Trường tên tiền tệ không để rỗng")
            Me.ErrPro.SetIconAlignment(Me.cmbMakh, ErrorIconAlignment.MiddleRight)
        End If
        If TxtNoBanDau.Text = "" Then
            a = False
            Me.ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Me.ErrPro.SetError(Me.TxtNoBanDau, "Trường này phải có giá trị")
            Me.ErrPro.SetIconAlignment(Me.TxtNoBanDau, ErrorIconAlignment.MiddleRight)
        End If
        Return a
    End Function
    Private Sub LoadData()
        Dim Dtb As New DataTable
        ' The inner joins hide any No_Ban_Dau row whose madv or makh has no match. ID, makh, madv,
        ' ngay and nobandau are the columns GridView1_Click reads back.
        Dtb = Load_DataTable("SELECT don_vi.tenvt,No_Ban_Dau.ID,No_Ban_Dau.ngay,don_vi.tendv,don_vi.Madv,khach_hang.tenkh,khach_hang.Makh,No_Ban_Dau.nobandau From Khach_hang inner join (No_Ban_Dau inner join Don_vi on No_Ban_Dau.madv=Don_vi.madv)on No_Ban_Dau.makh=khach_hang.makh", CnnKetoan)
        GridControl1.DataSource = Dtb

    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        ' Disabling Grb and restoring isload undoes Add, so grid clicks fill the fields again.
        Grb.Enabled = False
        Ctrl_Enable(Me, Kieu.Huy)
        GridControl1.Enabled = True
        isload = True

    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        ' Edit keeps isload and ID as they are, so Save updates the record last picked in the
        ' grid.
        Flag = False
        Ctrl_Enable(Me, Kieu.Sua)

    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim Str As ClsCongNoBanDau = New ClsCongNoBanDau
        If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Str.Delete(CStr(Me.cmbMakh.EditValue), 3)
            LoadData()
        End If
        Clear_Control(Grb)
    End Sub

    Private Sub btnThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmCongNoBanDau_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Delete clears only a focused lookup editor inside Grb. Other focused controls keep
            ' their values.
            For Each oC As Object In Grb.Controls
                If oC.Focused = True Then
                    If TypeOf (oC) Is DevExpress.XtraEditors.LookUpEdit Then
                        oC.EditValue = ""
                    End If
                End If
            Next
            ''''''''''''''''''''''''''''''''THỰC HIỆN PHIM TẮT '''''''''''''''''''''''
        ElseIf e.Control And e.KeyCode = Keys.U Then
            ' Each shortcut works only while its button is enabled, so shortcuts follow the state
            ' Ctrl_Enable sets.
            If btnHuy.Enabled Then
                btnHuy_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If btnXoa.Enabled Then
                btnXoa_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If btnSua.Enabled Then
                btnSua_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If btnThem.Enabled Then
                btnThem_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If btnCap_nhat.Enabled Then
                btnCap_nhat_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled Then
                ' Calls the handler that is not wired to the button; it closes the form in the
                ' same way.
                btnThoat_Click(sender, e)
            End If
        End If

    End Sub

    Private Sub cmbDonvi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDonvi.KeyDown
        If e.KeyCode = Keys.Delete Then Me.cmbDonvi.EditValue = ""
    End Sub

    Private Sub cmbMakh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMakh.KeyDown
        If e.KeyCode = Keys.Delete Then Me.cmbMakh.EditValue = ""
    End Sub

    Private Sub DtpNgay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpNgay.KeyDown
        If e.KeyCode = Keys.Delete Then Me.DtpNgay.EditValue = ""
    End Sub
    ''' <summary>
    ''' Shared by both lookups. It starts True, so the first focus or click only resets it; after
    ''' that every focus or click opens the dropdown.
    ''' </summary>
    Private foundClick As Boolean = True
    Private Sub cmbDonvi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDonvi.GotFocus
        If foundClick = False Then cmbDonvi.ShowPopup() Else foundClick = False
    End Sub

    Private Sub cmbMakh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMakh.GotFocus
        If foundClick = False Then cmbMakh.ShowPopup() Else foundClick = False
    End Sub

    Private Sub cmbDonvi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDonvi.Click
        If foundClick = False Then sender.ShowPopup() Else foundClick = False
    End Sub

    Private Sub cmbMakh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMakh.Click
        If foundClick = False Then sender.ShowPopup() Else foundClick = False
    End Sub

    Private Sub cmbMakh_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMakh.EditValueChanged
        Dim a As New DataTable
        ' The N prefix sends the customer code as a Unicode literal. If the customer has several
        ' rows, only the first one fills the amount.
        a = Load_DataTable("Select * from No_ban_dau WHERE Makh=N'" & Replace(cmbMakh.EditValue & "", "'", "''") & "'", CnnKetoan)
        If a.Rows.Count > 0 Then
            ' A zero amount formats as "0". Decimals are kept, so 1500.6 shows as "1,500.6".
            TxtNoBanDau.Text = Format(a.Rows(0)("Nobandau"), "#,##0.##########")
        Else
            TxtNoBanDau.Text = ""
        End If
    End Sub

    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        Dim rowHandler As Integer = GridView1.FocusedRowHandle
        ' A negative handle means no data row is focused, so nothing is filled.
        If rowHandler >= 0 Then
            Dim row As DataRow = GridView1.GetDataRow(rowHandler)
            If Not row Is Nothing Then
                If (isload) Then
                    TxtNoBanDau.Text = Format(row("nobandau"), "#,##0.##########").ToString()
                    ' Setting the customer fires cmbMakh_EditValueChanged, which reloads the
                    ' amount from the table. Setting the unit then reloads the customer list
                    ' filtered to that unit.
                    cmbMakh.EditValue = row("makh")
                    ID = CShort(row("ID"))
                    cmbDonvi.EditValue = row("madv")
                    DtpNgay.DateTime = CDate(row("ngay"))
                End If
            End If
        End If
    End Sub
End Class

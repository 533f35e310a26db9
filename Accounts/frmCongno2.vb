' Shows the debt ledger of one customer code (strMakh) for a date range in a DevExpress TreeList,
' with an opening balance, period totals and a closing balance. Callers set TuNgay, Ngay, strMakh
' and ncc before the form loads. LoadData drives every refresh: Nobandau computes the opening
' balance up to the from-date, sp_TonNoChiTiet returns the period's vouchers, and each voucher is
' written into the scratch table Bangtam_congno1 through ClsTam_Cong_No, with item lines for N/X
' vouchers added as child rows. The table is then read back to bind the tree and total its
' top-level rows. Xetngay clamps the dates before each user-triggered reload, and printing and
' drill-down work from the loaded data.
Imports System.Data.OleDb
Imports DevExpress.XtraTreeList
Imports System
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports System.Data
Public Class frmCongno2
    ''' <summary>
    ''' End date of the range, copied into dtpdenNgay on load; TuNgay below fills dtpTungay the same
    ''' way.
    ''' </summary>
    Public Ngay As Date
    Public TuNgay As Date
    Public strMakh As String
    Private strSQL As String
    ''' <summary>
    ''' Reused for three different results: the customer header on load, the stored-procedure rows,
    ''' and finally the rows read back from Bangtam_congno1 that the tree and the report use.
    ''' </summary>
    Private dtbcongno2 As DataTable
    Private Tongno As Double
    Private Tongtra As Double
    Private Sodubandau As Double
    ''' <summary>
    ''' Shared loop counter for LoadData's loops. As an Int16 it holds at most 32767, so those loops
    ''' assume fewer rows than that; m counts top-level rows.
    ''' </summary>
    Private i, m As Int16
    ''' <summary>
    ''' Both are passed to tamCongNo1 for each voucher. IDOutput1 is then placed into the insert
    ''' script as the ParentID of that voucher's item lines.
    ''' </summary>
    Dim IDOutput As Integer
    Dim IDOutput1 As Long
    Dim style As Boolean
    Private fNobd As Double
    ''' <summary>
    ''' When True, the debt and payment captions and the report titles are swapped; the totals
    ''' themselves are computed the same way.
    ''' </summary>
    Public ncc As Boolean = False

    Private Sub frmCongno2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the customer code matches no row, the labels keep their designer text and loading
        ' still goes on.
        Me.TopMost = False

        i = 0
        m = 0
        dtpTungay.DateTime = TuNgay.Date
        dtpdenNgay.DateTime = Ngay.Date

        strSQL = "SELECT Don_Vi.Tendv,Khach_hang.Tenkh,Khach_hang.Tel FROM Don_Vi INNER JOIN Khach_hang ON Don_Vi.Madv =  Khach_hang.Madv WHERE Khach_hang.Makh =@makh"
        dtbcongno2 = Load_DataTableKh(strSQL)
        If dtbcongno2.Rows.Count > 0 Then
            LTendv.Text = dtbcongno2.Rows(0).Item("Tendv")
            LTenkh.Text = dtbcongno2.Rows(0).Item("Tenkh")
            Labtel.Text = dtbcongno2.Rows(0).Item("Tel").ToString()
        End If
        LoadData()
        style = True
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

        ' Columns 8 and 9 are removed outright rather than hidden, so they cannot be shown again
        ' in this form instance.
        TreeList1.Columns.Remove(TreeListColumn9)
        TreeList1.Columns.Remove(TreeListColumn8)
        If ncc = True Then
            TreeListColumn7.Caption = "Tiền nợ"
            TreeListColumn6.Caption = "Tiền trả"
            Label6.Text = "Tổng trả"
            Label7.Text = "Tổng nợ"
        Else
            TreeListColumn7.Caption = "Tiền trả"
            TreeListColumn6.Caption = "Tiền nợ"
            Label6.Text = "Tổng nợ"
            Label7.Text = "Tổng trả"
        End If

    End Sub

    ''' <summary>
    ''' Every query gets all three parameters as NVarChar, whether or not its SQL uses them. A
    ''' Nothing argument becomes an empty string, so a missing customer code matches no rows instead
    ''' of failing the bind.
    ''' </summary>
    Private Function Load_DataTableKh(ByVal sql As String, Optional ByVal ngayKc As String = "", Optional ByVal ngayTu As String = "") As DataTable
        Dim cmdKh As New SqlClient.SqlCommand(sql, CnnKetoan)
        Dim adpKh As SqlClient.SqlDataAdapter
        Dim dtbKh As New DataTable
        cmdKh.Parameters.Add("@makh", SqlDbType.NVarChar).Value = If(strMakh, "")
        cmdKh.Parameters.Add("@ngaykc", SqlDbType.NVarChar).Value = If(ngayKc, "")
        cmdKh.Parameters.Add("@tungay", SqlDbType.NVarChar).Value = If(ngayTu, "")
        adpKh = New SqlClient.SqlDataAdapter(cmdKh)
        adpKh.Fill(dtbKh)
        Return dtbKh
    End Function

    Private Sub LoadData()

        Dim strNgay As String
        Dim Tam_Cong_No As ClsTam_Cong_No

        ' Switches the whole application to en-US with month/day/year dates. Nobandau does the
        ' same, and the text dates it sends to SQL Server depend on this. Only the short-date
        ' pattern is set back to dd/MM/yyyy at the end; the culture stays en-US.
        Dim us As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = us
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Tongno = 0
        Tongtra = 0
        ' Computed before the scratch table is emptied, because it reads only the voucher tables
        ' and not Bangtam_congno1.
        fNobd = Nobandau()

        Dim cmd1 As SqlClient.SqlCommand
        Dim adp As SqlClient.SqlDataAdapter


        ' Empties the whole scratch table with no filter, so it only ever holds the rows of the
        ' latest load.
        Command_Exc("DELETE Bangtam_congno1", CnnKetoan)

        cmd1 = New System.Data.SqlClient.SqlCommand
        cmd1.CommandText = "sp_TonNoChiTiet"
        cmd1.CommandType = CommandType.StoredProcedure
        cmd1.Connection = CnnKetoan

        cmd1.Parameters.Add("@tungay", SqlDbType.DateTime)
        cmd1.Parameters("@tungay").Value = dtpTungay.DateTime

        cmd1.Parameters.Add("@denngay", SqlDbType.DateTime)
        cmd1.Parameters("@denngay").Value = dtpdenNgay.DateTime

        cmd1.Parameters.Add("@makh", SqlDbType.NVarChar)
        cmd1.Parameters("@makh").Value = strMakh

        ' Clear drops the rows but keeps the columns left from earlier fills; Fill then adds any
        ' columns the procedure returns that are missing.
        dtbcongno2.Clear()
        adp = New SqlClient.SqlDataAdapter(cmd1)
        adp.Fill(dtbcongno2)
        Tam_Cong_No = New ClsTam_Cong_No
        If dtbcongno2.Rows.Count > 0 Then
            For i = 0 To dtbcongno2.Rows.Count - 1
                strNgay = dtbcongno2.Rows(i).Item("Sophieu")
                ' The first character of the voucher number is its type prefix; only N and X
                ' vouchers carry item lines.
                strNgay = Mid(strNgay, 1, 1)
                ' Writes one top-level ledger row per voucher. The display text joins the voucher
                ' number and Ngay2 in parentheses, and the reason is wrapped in parentheses.
                Tam_Cong_No.tamCongNo1(dtbcongno2.Rows(i).Item("ID"), dtbcongno2.Rows(i).Item("Loaiphieu"), 0, dtbcongno2.Rows(i).Item("PSCo"), dtbcongno2.Rows(i).Item("PSNo"), dtbcongno2.Rows(i).Item("Sophieu") + " " + "(" + dtbcongno2.Rows(i).Item("Ngay2") + ")", dtbcongno2.Rows(i).Item("Makh"), _
                           dtbcongno2.Rows(i).Item("Ngay"), "(" + dtbcongno2.Rows(i).Item("lydo") + ")", IDOutput, IDOutput1)
                If strNgay = "X" Or strNgay = "N" Then
                    ' Copies the voucher's item lines under the parent row IDOutput1, labelled
                    ' "masp:" then the product name. When _TenNhom_TenSp is True the group name is
                    ' inserted before it.
                    strSQL = "Declare @IDOutput as int set @IDOutput =" & IDOutput1 & " INSERT INTO Bangtam_congno1(IDPhieu,ParentID,Ngay,SL,Dongia,Vat) Select Chi_Tiet_PXN.IDSoPhieu,@IDOutput,cast((San_Pham.masp + ':'+ " + _
                             IIf(_TenNhom_TenSp, "space(1)+ Nhom_SP.Tennhom + ", "") + _
                             "space(1) +San_Pham.TenSP) as nvarchar(200)),Chi_Tiet_PXN.Soluong,Chi_Tiet_PXN.Dongia,Chi_Tiet_PXN.VAT FROM Chi_Tiet_PXN INNER JOIN San_Pham INNER JOIN Nhom_SP ON San_Pham.Manhom = Nhom_SP.Manhom ON Chi_Tiet_PXN.Masp = San_Pham.Masp WHERE IDSoPhieu =" & dtbcongno2.Rows(i).Item("ID")
                    Command_Exc(strSQL, CnnKetoan)
                End If

            Next
        End If

        ' Reads back in Ngay1 order, including the item lines the inserts just added.
        dtbcongno2 = Load_DataTable("Select * from Bangtam_congno1 order by Ngay1 Asc", CnnKetoan)
        TreeList1.DataSource = dtbcongno2
        ' Looks the column up without regard to case and passes its actual name to the tree, which
        ' builds the hierarchy from ParentID.
        TreeList1.ParentFieldName = dtbcongno2.Columns("parentID").ToString()

        If dtbcongno2.Rows.Count > 0 Then
            For i = 0 To dtbcongno2.Rows.Count - 1
                ' Only top-level rows (ParentID 0) are totalled. Item lines repeat amounts already
                ' on their voucher and would otherwise count twice.
                If dtbcongno2.Rows(i).Item("ParentID") = 0 Then
                    Tongno += Val(dtbcongno2.Rows(i).Item("PSNo"))
                    Tongtra += Val(dtbcongno2.Rows(i).Item("PSCo"))
                    m = m + 1
                End If
            Next
        End If

        ' Both branches fill the same boxes with the same values. The closing balance is opening +
        ' debt − payments; for example 1,000,000 + 500,000 − 300,000 gives 1,200,000.
        If ncc = True Then
            ' The "###,###" format turns zero into an empty string, which is why btnIn_Click maps
            ' empty boxes back to 0.
            TxtNo.Text = Format(fNobd, "###,###")
            DateEdit2.DateTime = dtpTungay.DateTime
            TextTongtra.Text = Format(Tongtra, "###,###")
            TextTongno.Text = Format(Tongno, "###,###")
            TextTonno.Text = Format(Val(fNobd) + Val(Tongno) - Val(Tongtra), "###,###")
        Else
            TxtNo.Text = Format(fNobd, "###,###")
            DateEdit2.DateTime = dtpTungay.DateTime
            TextTongno.Text = Format(Tongno, "###,###")
            TextTongtra.Text = Format(Tongtra, "###,###")
            TextTonno.Text = Format(Val(fNobd) + Val(Tongno) - Val(Tongtra), "###,###")
        End If

        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        ' Reloads first, so the report uses the totals and rows for the dates now on screen, after
        ' Xetngay has clamped them.
        Xetngay()
        LoadData()

        Dim frmReport As New frmShowReport
        Dim dtbReport As DataTable

        frmReport.strMadv = LTendv.Text
        If TextTongno.Text = "" Then
            frmReport.Paraval3 = 0
        Else
            ' The text goes to the report with its thousands separators, as displayed.
            frmReport.Paraval3 = TextTongno.Text
        End If
        If TextTongtra.Text = "" Then
            frmReport.Paraval4 = 0
        Else
            frmReport.Paraval4 = TextTongtra.Text
        End If
        If TextTonno.Text = "" Then
            frmReport.DoanhSo = 0
        Else
            frmReport.DoanhSo = TextTonno.Text
        End If
        If fNobd = 0 Then
            frmReport.TienLai = 0
        Else
            frmReport.TienLai = fNobd
        End If
        ' CongNo3 selects the report layout; dtb is the read-back scratch table, including the
        ' item lines.
        frmReport.strBC = frmShowReport.TenBc.CongNo3
        frmReport.dtb = dtbcongno2
        frmReport.NguoiGD = LTenkh.Text
        ' The range runs from the first second of the from-date to the last second of the to-date.
        frmReport.Tngay = dtpTungay.DateTime.Date.AddSeconds(1)
        frmReport.Dngay = dtpdenNgay.DateTime.Date.AddSeconds(86399)

        ' The first row of Ten_menu_baocao supplies the company name, address, phone and web shown
        ' on the report header. At least one row must exist.
        dtbReport = Load_DataTable("Select * from Ten_menu_baocao", CnnKetoan)
        frmReport.Bangchu = dtbReport.Rows(0)("Tenct")
        frmReport.BangchuVND = dtbReport.Rows(0)("Diachi")
        frmReport.Paraval1 = dtbReport.Rows(0)("Tel")
        frmReport.Paraval2 = dtbReport.Rows(0)("Web")
        If ncc = True Then
            frmReport.title1 = "Tổng trả"
            frmReport.title2 = "Tổng nợ"
        Else
            frmReport.title1 = "Tổng nợ"
            frmReport.title2 = "Tổng trả"
        End If
        frmReport.Show()

        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub TreeList1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TreeList1.DoubleClick
        If TreeList1.FocusedNode IsNot Nothing AndAlso Not IsDBNull(TreeList1.FocusedNode.GetValue("Loaiphieu")) Then
            ' The first character of the Ngay value is read as the voucher type. Only rows with
            ' Chitiet 0 open a voucher form, so item lines do nothing on double-click. N and X
            ' open the stock voucher form.
            If (Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "N" Or Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "X") And TreeList1.FocusedNode.GetValue("Chitiet") = 0 Then
                Dim frmXN As New frmPhieuXN
                Dim frm As System.Windows.Forms.Form
                frmXN.frmState = True
                frmXN.congno = True
                frmXN.StartPosition = FormStartPosition.CenterScreen
                frmXN.Top = 50
                frmXN.Left = 215
                frmXN.IDPhieuxuat = TreeList1.FocusedNode.GetValue("IDPhieu")
                If Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "X" Then
                    frmXN.Name = "frmPhieuX"
                    frmXN.Text = "Phiếu xuất kho"
                    frmXN.blnLoaiphieu = False
                Else
                    frmXN.Name = "frmPhieuN"
                    frmXN.Text = "Phiếu nhập kho"
                    frmXN.blnLoaiphieu = True
                End If
                ' If an owned form with the same Name and the same ID is already open, it is
                ' brought forward and the new one is dropped.
                For Each frm In Me.OwnedForms
                    If frm.Name = frmXN.Name AndAlso TypeOf frm Is frmPhieuXN AndAlso CType(frm, frmPhieuXN).IDPhieuxuat = frmXN.IDPhieuxuat Then
                        frm.Activate()
                        Exit Sub
                    End If
                Next
                Me.AddOwnedForm(frmXN)
                frmXN.Show()
            End If
            ' T and C prefixes open the receipt/payment form in the same way.
            If (Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "T" Or Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "C") And TreeList1.FocusedNode.GetValue("Chitiet") = 0 Then
                Dim frmTC As New frmPhieuTC
                Dim frm As System.Windows.Forms.Form
                frmTC.StartPosition = FormStartPosition.CenterScreen
                frmTC.Top = 50
                frmTC.Left = 215
                frmTC.congno = True
                frmTC.IDPhieuTC = TreeList1.FocusedNode.GetValue("IDPhieu")
                ' The second character separates bank ("N") from cash (any other, for example
                ' T000042 or T123456) vouchers.
                If Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "T" And Mid(TreeList1.FocusedNode.GetValue("Ngay"), 2, 1) <> "N" Then
                    frmTC.Name = "frmThuTienMat"
                    frmTC.Text = "Phiếu thu tiền mặt"
                    frmTC.blnLoaiphieu = True
                ElseIf Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 1) = "C" And Mid(TreeList1.FocusedNode.GetValue("Ngay"), 2, 1) <> "N" Then
                    frmTC.Name = "frmChiTienMat"
                    frmTC.Text = "Phiếu chi tiền mặt"
                    frmTC.blnLoaiphieu = False
                ElseIf Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 2) = "TN" Then
                    frmTC.Name = "frmThuTienGui"
                    frmTC.Text = "Phiếu thu tiền gửi"
                    frmTC.blnLoaiphieu = True
                ElseIf Mid(TreeList1.FocusedNode.GetValue("Ngay"), 1, 2) = "CN" Then
                    frmTC.Name = "frmChiTienGui"
                    frmTC.Text = "Phiếu chi tiền gửi"
                    frmTC.blnLoaiphieu = False
                End If
                For Each frm In Me.OwnedForms
                    If frm.Name = frmTC.Name AndAlso TypeOf frm Is frmPhieuTC AndAlso CType(frm, frmPhieuTC).IDPhieuTC = frmTC.IDPhieuTC Then
                        frm.Activate()
                        Exit Sub
                    End If
                Next
                Me.AddOwnedForm(frmTC)
                frmTC.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opening balance before the from-date: the stored opening debt for the customer, plus debts
    ''' minus payments from the carry-forward date up to, but not including, dtpTungay. For example,
    ''' 2,000 stored + 700 debt − 500 paid gives 2,200.
    ''' </summary>
    Private Function Nobandau() As Double
        Dim us As New System.Globalization.CultureInfo("en-US")
        Dim conditionStr As String
        Dim nodes As DataTable
        Dim Nobd As Double
        Dim Tno As Double
        Dim Ttra As Double
        Dim i As Int16
        ' Both dates below are sent as text, so the month/day/year pattern set here fixes the
        ' order of their fields.
        Application.CurrentCulture = us
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Nobd = 0
        conditionStr = "Select SUM(Nobandau)as Nobandau FROM No_ban_dau WHERE Makh =@makh"
        nodes = Load_DataTableKh(conditionStr)
        If nodes.Rows.Count > 0 Then
            If Not IsDBNull(nodes.Rows(0).Item("Nobandau")) Then
                ' SUM yields a null when the customer has no opening row; the null check leaves
                ' Nobd at 0 in that case.
                Nobd = Val(nodes.Rows(0).Item("Nobandau"))
            End If
        End If
        nodes = Load_DataTable("Select * from Ket_chuyen", CnnKetoan)
        ' The first Ket_chuyen row holds the carry-forward date; the table must have at least one
        ' row.
        Dim getDate As Date = CDate(nodes.Rows(0).Item("Ngayketchuyen"))
        ' Four unioned sets with prefixed voucher numbers: receipts T/TN add to PSCo, payments
        ' C/CN add to PSNo, N vouchers add to PSCo and X vouchers add to PSNo. All exclude
        ' cancelled vouchers (Huy = 0). The two cash sets keep only categories with congno = 1 and
        ' bh = 0.
        conditionStr = "select a.IDSophieu as ID,a.makh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,Case when a.tiengui = 0 then 'T'+Right('000000'+ cast(a.Sophieu as nvarchar),6)" _
       & "else 'TN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu ,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo " _
       & "from phieu_thu_chi a inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0  and a.Makh = @makh" _
       & " AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >=@ngaykc" _
       & " AND Ngay <@tungay union " _
       & "select a.IDSophieu as ID,a.makh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,Case when a.tiengui = 0 then 'C'+Right('000000'+ cast(a.Sophieu as nvarchar),6)" _
       & "else 'CN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,0 as PSCo,cast(a.Quydoi as nvarchar) as PSNo " _
       & "from phieu_thu_chi a inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0 and a.Makh = @makh" _
       & " AND a.Huy = 0 AND a.Loaiphieu=0 AND Ngay >=@ngaykc" _
       & " AND Ngay < @tungay union " _
       & "select a.IDPhieuXN as ID,a.makh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,'N'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Maxn FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)+ '    CN:'+cast(a.ngaytt as nvarchar)+ ' Ngày' as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo " _
       & "from phieu_xuat_nhap a WHERE a.Makh = @makh" _
       & " AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >=@ngaykc" _
       & " AND Ngay < @tungay union " _
       & "select a.IDPhieuXN as ID,a.makh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,'X'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Maxn FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)+ '    CN:'+cast(a.ngaytt as nvarchar)+ ' Ngày' as Lydo,a.Loaiphieu, '' as PSCo,a.Quydoi as PSNo " _
       & "from phieu_xuat_nhap a WHERE a.Makh = @makh" _
       & " AND a.Huy = 0 AND a.Loaiphieu=0" & " AND Ngay >=@ngaykc" _
       & " AND Ngay < @tungay order by ngay"
        nodes = Load_DataTableKh(conditionStr, CStr(getDate.Date), CStr(dtpTungay.DateTime.Date))

        If nodes.Rows.Count > 0 Then
            For i = 0 To nodes.Rows.Count - 1
                Tno += nodes.Rows(i).Item("PSNo")
                Ttra += nodes.Rows(i).Item("PSCo")
            Next
        End If
        ' PSNo raises the balance and PSCo lowers it, matching the closing-balance formula in
        ' LoadData.
        Nobd = Nobd + Tno - Ttra
        Return Nobd
    End Function

    Private Sub dtpdenNgay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpdenNgay.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Clearing the field leaves it empty; Xetngay replaces an empty to-date with the
            ' server date on the next reload.
            dtpdenNgay.EditValue = ""
        End If
    End Sub

    Private Sub dtpTungay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTungay.KeyDown
        If e.KeyCode = Keys.Delete Then
            dtpTungay.EditValue = ""
        End If
    End Sub

    Private Sub dtpTungay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTungay.KeyUp
        ' Enter moves to the next field and reloads with the clamped dates.
        If e.KeyCode = Keys.Enter Then
            dtpdenNgay.Focus()
            Xetngay()
            LoadData()
        End If
    End Sub

    Private Sub dtpdenNgay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpdenNgay.KeyUp
        If e.KeyCode = Keys.Enter Then
            btnXem.Focus()
            Xetngay()
            LoadData()
        End If
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Xetngay()
        LoadData()
        ' Reapplies the same captions as the Load handler after each reload.
        If ncc = True Then
            TreeListColumn7.Caption = "Tiền nợ"
            TreeListColumn6.Caption = "Tiền trả"
            Label6.Text = "Tổng trả"
            Label7.Text = "Tổng nợ"
        Else
            TreeListColumn7.Caption = "Tiền trả"
            TreeListColumn6.Caption = "Tiền nợ"
            Label6.Text = "Tổng nợ"
            Label7.Text = "Tổng trả"
        End If

    End Sub
    ''' <summary>
    ''' Moves the from-date up to the carry-forward date when it is empty or earlier. Caps the
    ''' to-date at the server date, and also fills it from the server date when it is empty. A
    ''' from-date after the to-date only raises a message; callers still go on to LoadData.
    ''' </summary>
    Private Sub Xetngay()
        Dim dtbNgay As DataTable
        dtbNgay = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        Dim Ngay As Date
        Ngay = CDate(dtbNgay.Rows(0).Item("ngayketchuyen"))
        If dtpTungay.Text = "" Or dtpTungay.DateTime.Date < Ngay.Date Then
            dtpTungay.DateTime = Ngay.Date
        End If
        If dtpdenNgay.Text = "" Or dtpdenNgay.DateTime.Date > NgaySVr() Then
            dtpdenNgay.DateTime = NgaySVr()
        End If
        If dtpTungay.DateTime.Date > dtpdenNgay.DateTime.Date Then
            MsgBox("Từ ngày không thể lớn hơn đến ngày!")
        End If
    End Sub

    Private Sub btnexc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexc.Click
        ' Previews the tree as displayed, A4 landscape, including whichever nodes are expanded.
        Dim lnkTreeList As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        lnkTreeList.Component = TreeList1
        lnkTreeList.PaperKind = System.Drawing.Printing.PaperKind.A4
        lnkTreeList.Landscape = True
        lnkTreeList.CreateDocument()
        lnkTreeList.ShowPreview()

    End Sub


    Private Sub frmCongno2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Shortcuts reuse the button handlers, and each fires only while its button is enabled:
        ' Ctrl+P prints, Ctrl+F4 closes, Ctrl+Shift+V reloads and Ctrl+Shift+E previews.
        If e.Control And e.KeyCode = Keys.P Then
            If btnIn.Enabled Then btnIn_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled Then btnThoat_Click(sender, e)
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled Then btnXem_Click(sender, e)
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.E Then
            If btnexc.Enabled Then btnexc_Click(sender, e)
        End If
    End Sub


End Class

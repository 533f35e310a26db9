' Lists one unit's vouchers from phieu_thu_chi and phieu_xuat_nhap for a date range, with a
' running balance, optionally narrowed to one contact chosen in cmbKhach_hang. The caller sets
' strMadv, TuNgay and Ngay before the form loads. Load fills the header and contact list, then
' loadData builds a four-part UNION query, gets the balance carried into the start date from
' Tinhnobandau, and walks the rows to fill Tonno and the total boxes. Xetngay clamps the date
' range before each refresh started by a button or the Enter key. Double-clicking a row opens the
' matching voucher form, and btnIn passes the same table and totals to frmShowReport.
Imports System.Globalization
Public Class frmcongno_TH_Donvi
    ''' <summary>
    ''' Unit code used in every query on this form; it must be set before the form loads, because
    ''' Load and loadData read it at once.
    ''' </summary>
    Public strMadv As String
    ''' <summary>
    ''' Result of the last loadData call; it is bound to GrCongno and passed to the report, so both
    ''' show the same rows and Tonno values.
    ''' </summary>
    Dim dtbcongnoDV As DataTable
    Dim stype As Short

    ''' <summary>
    ''' Initial end date, copied into dtpdNgay on Load.
    ''' </summary>
    Public Ngay As Date
    ''' <summary>
    ''' Not read here except to be passed on to frmCongno2 from the contact box's ellipsis button.
    ''' </summary>
    Public ncc As Boolean = False

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '----------------------------
        'Add any initialization after the InitializeComponent() call    
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Hara
    ''' becomes O''Hara; Convert.ToString turns Nothing into an empty string first.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
    
    Private Sub frmcongno_TH_Donvi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The unit name goes into Label6 only when a matching row exists; otherwise the label
        ' keeps its designer text.
        Dim tbdv As DataTable = Load_DataTable("select * from don_vi where madv='" & SqlText(strMadv) & "' ", CnnKetoan)
        If tbdv.Rows.Count > 0 Then
            Label6.Text = tbdv.Rows(0)("TenDv")
        End If
        ' The dates are copied into the pickers before loadData runs, because loadData and
        ' Tinhnobandau read the range from the pickers, not from these fields.
        dtptNgay.DateTime = TuNgay.Date
        dtpdNgay.DateTime = Ngay.Date
        Load_ComboBox("SELECT Makh,TenKh From Khach_hang where Madv=N'" & SqlText(strMadv) & "'", cmbKhach_hang, CnnKetoan, False)

        loadData()
        ' loadData leaves the culture as en-US, so this puts the display pattern back to day-first
        ' after the first load.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Initial start date, copied into dtptNgay on Load.
    ''' </summary>
    Public TuNgay As Date
    ''' <summary>
    ''' Rebuilds the grid and totals from the current pickers and contact. Each of the four UNION
    ''' parts has two variants: one adds a.makh for the chosen contact, and the other covers every
    ''' contact of the unit when EditValue is empty or Nothing.
    ''' </summary>
    Private Sub loadData()
        Dim ci As New CultureInfo("en-US")
        Dim iCongNo, iNoBanDau, iTongno, iTonno As Double
        Dim itRow, itongphieu As Short
        ' Dates are concatenated into the SQL as text, so the culture is switched to en-US with a
        ' month-first pattern first; Tinhnobandau, called next, builds its SQL under the same
        ' setting.
        Application.CurrentCulture = ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        'Tinh nợ ban đầu
        iNoBanDau = Tinhnobandau()
        '-----------------

        Dim strsql As String

        If cmbKhach_hang.EditValue <> "" Then
            ' Part one covers phieu_thu_chi rows with Loaiphieu=1, put in PSNo. Sophieu is a
            ' prefix plus the number padded to six digits, e.g. 42 becomes T000042, or TN000042
            ' when tiengui is nonzero. GrCongno_DoubleClick reads these prefixes to pick a form.
            strsql = "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,Case when a.tiengui = 0 then 'T'+Right('000000'+ cast(a.Sophieu as nvarchar),6) else 'TN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,a.Quydoi as PSNo, '' as PSCo,0 as Tonno from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0  and a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <='" & dtpdNgay.DateTime.Date & "' union "
        Else
            strsql = "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,Case when a.tiengui = 0 then 'T'+Right('000000'+ cast(a.Sophieu as nvarchar),6) else 'TN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,a.Quydoi as PSNo, '' as PSCo,0 as Tonno from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0  and a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <='" & dtpdNgay.DateTime.Date & "' union "
        End If
        If cmbKhach_hang.EditValue <> "" Then
            ' Part two covers phieu_thu_chi rows with Loaiphieu=0, put in PSCo with prefix C or
            ' CN. As in part one, only categories with congno=1 and bh=0 in DM_thu_chi are
            ' included.
            strsql &= "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,Case when a.tiengui = 0 then 'C'+Right('000000'+ cast(a.Sophieu as nvarchar),6) else 'CN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,0 as PSNo,cast(a.Quydoi as nvarchar) as PSCo,0 as Tonno from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0 and a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=0 AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <= '" & dtpdNgay.DateTime.Date & "' union "
        Else
            strsql &= "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,Case when a.tiengui = 0 then 'C'+Right('000000'+ cast(a.Sophieu as nvarchar),6) else 'CN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,0 as PSNo,cast(a.Quydoi as nvarchar) as PSCo,0 as Tonno from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0 and a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=0 AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <= '" & dtpdNgay.DateTime.Date & "' union "
        End If

        If cmbKhach_hang.EditValue <> "" Then
            ' Part three covers phieu_xuat_nhap rows with Loaiphieu=1, prefix N, put in PSNo; Lydo
            ' is the first Tenloai found for the row's Maxn.
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,'N'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu,a.Quydoi as PSNo, '' as PSCo,0 as Tonno from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <= '" & dtpdNgay.DateTime.Date & "' union "
        Else
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,'N'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu,a.Quydoi as PSNo, '' as PSCo,0 as Tonno from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <= '" & dtpdNgay.DateTime.Date & "' union "
        End If

        If cmbKhach_hang.EditValue <> "" Then
            ' Part four covers phieu_xuat_nhap rows with Loaiphieu=0, prefix X, put in PSCo. It
            ' closes the UNION without a trailing union keyword, so it must remain the last part.
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,'X'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu, '' as PSNo,a.Quydoi as PSCo,0 as Tonno from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=0"
            ' Both bounds are inclusive here, while Tinhnobandau stops strictly before the start
            ' date, so no voucher is counted in both the opening balance and the listed rows.
            strsql &= " AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <= '" & dtpdNgay.DateTime.Date & "'"
        Else
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,a.Ngay,'X'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu, '' as PSNo,a.Quydoi as PSCo,0 as Tonno from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=0"
            strsql &= " AND Ngay >='" & dtptNgay.DateTime.Date & "' AND Ngay <= '" & dtpdNgay.DateTime.Date & "'"
        End If

        ' The ORDER BY applies to the whole UNION, and the running balance below depends on that
        ' order. Rows with the same Ngay have no further sort key, so their relative order is not
        ' fixed.
        dtbcongnoDV = Load_DataTable(strsql & " order by ngay   ", CnnKetoan)
        ' Running balance: the first row starts from the opening balance, and each later row
        ' starts from the previous row's Tonno. For example, opening 1,000, then PSCo 500 gives
        ' 1,500, then PSNo 300 gives 1,200.
        For itRow = 0 To dtbcongnoDV.Rows.Count - 1
            If itRow = 0 Then
                dtbcongnoDV.Rows(itRow)("Tonno") = iNoBanDau + dtbcongnoDV.Rows(itRow)("PSCO") - dtbcongnoDV.Rows(itRow)("PSNO")
            Else
                dtbcongnoDV.Rows(itRow)("Tonno") = dtbcongnoDV.Rows(itRow - 1)("Tonno") + dtbcongnoDV.Rows(itRow)("PSCO") - dtbcongnoDV.Rows(itRow)("PSNO")
            End If
        Next
        GrCongno.DataSource = dtbcongnoDV

        ' The totals are summed again from the rows rather than read from the last Tonno, so an
        ' empty result still yields the opening balance.
        iCongNo = 0
        iTongno = 0
        iTonno = 0
        itongphieu = 0
        For itRow = 0 To dtbcongnoDV.Rows.Count - 1

            iCongNo += dtbcongnoDV.Rows(itRow)("PSNo")
            iTongno += dtbcongnoDV.Rows(itRow)("PSCo")
            itongphieu += 1
        Next
        ' With at least one row this equals the last row's Tonno; with no rows it is just the
        ' opening balance.
        iTonno = iNoBanDau + iTongno - iCongNo

        TextTongKH.Text = itongphieu

        ' The "###,###" format prints nothing for zero, so a zero total shows as an empty box.
        ' btnIn relies on this when it maps "" to 0.
        TextNobndau.Text = Format(iNoBanDau, "###,###")

        TextTongno.Text = Format(iTongno, "###,###")
        Texttongtra.Text = Format(iCongNo, "###,###")
        TextTonno.Text = Format(iTonno, "###,###")
        ' Only the short date pattern is restored here; the culture set above stays en-US.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

    End Sub
    ''' <summary>
    ''' Returns the balance carried into the start date. It sums No_ban_dau for the unit (and the
    ''' contact, if one is chosen), then applies every voucher from the Ket_chuyen date up to the
    ''' day before dtptNgay.
    ''' </summary>
    Private Function Tinhnobandau() As Double
        Dim iNoBanDau As Double
        Dim iTongNo, iTongThu, iTongTra As Double
        Dim tb As DataTable
        Dim itRow As Short
        Dim ngayketchuyen As Date
        Dim strsql As String
        If cmbKhach_hang.EditValue <> "" Then
            strsql = "Select SUM(Nobandau)as Nobandau FROM No_ban_dau WHERE madv ='" & SqlText(strMadv) & "' AND makh='" & SqlText(cmbKhach_hang.EditValue) & "'"
        Else
            strsql = "Select SUM(Nobandau)as Nobandau FROM No_ban_dau WHERE madv ='" & SqlText(strMadv) & "'"
        End If
        tb = Load_DataTable(strsql, CnnKetoan)
        If tb.Rows.Count > 0 Then
            ' SUM over no rows returns NULL, and in that case the base stays 0.
            If Not (IsDBNull(tb.Rows(0)("Nobandau"))) Then
                iNoBanDau = tb.Rows(0)("Nobandau")

            End If
        End If

        tb = Load_DataTable("Select * from Ket_chuyen", CnnKetoan)
        ' Reads the first Ket_chuyen row without checking the count, so that table must hold at
        ' least one row.
        ngayketchuyen = tb.Rows(0)("Ngayketchuyen")
        If cmbKhach_hang.EditValue <> "" Then
            ' The column roles are mirrored compared with loadData: Loaiphieu=1 rows go to PSCo
            ' here and to PSNo there. Because the formula below subtracts PSCo, the sign each
            ' voucher type has on the balance is the same in both methods.
            strsql = "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,Case when a.tiengui = 0 then 'T'+Right('000000'+ cast(a.Sophieu as nvarchar),6)else 'TN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu ,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0  and a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay <'" & dtptNgay.DateTime.Date & "' union "
        Else
            strsql = "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,Case when a.tiengui = 0 then 'T'+Right('000000'+ cast(a.Sophieu as nvarchar),6)else 'TN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu ,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0  and a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay <'" & dtptNgay.DateTime.Date & "' union "
        End If

        If cmbKhach_hang.EditValue <> "" Then
            strsql &= "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,Case when a.tiengui = 0 then 'C'+Right('000000'+ cast(a.Sophieu as nvarchar),6)else 'CN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,0 as PSCo,cast(a.Quydoi as nvarchar) as PSNo from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0 and a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=0 AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay < '" & dtptNgay.DateTime.Date & "' union "
        Else
            strsql &= "select a.IDSophieu as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,Case when a.tiengui = 0 then 'C'+Right('000000'+ cast(a.Sophieu as nvarchar),6)else 'CN'+Right('000000'+ cast(a.Sophieu as nvarchar),6) end as Sophieu,a.Matc as Maphieu,a.Ghichu as Lydo,a.Loaiphieu,0 as PSCo,cast(a.Quydoi as nvarchar) as PSNo from phieu_thu_chi a inner join khach_hang on khach_hang.Makh=a.makh inner join DM_thu_chi d on a.matc=d.matc where d.congno=1 and d.bh=0 and a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=0 AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay < '" & dtptNgay.DateTime.Date & "' union "
        End If

        If cmbKhach_hang.EditValue <> "" Then
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,'N'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay < '" & dtptNgay.DateTime.Date & "' union "
        Else
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,'N'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=1 AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay < '" & dtptNgay.DateTime.Date & "' union "
        End If

        If cmbKhach_hang.EditValue <> "" Then
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,'X'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu, '' as PSCo,a.Quydoi as PSNo from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.makh='" & SqlText(cmbKhach_hang.EditValue) & "' AND a.Huy = 0 AND a.Loaiphieu=0"
            ' Ngay here is mm/dd/yyyy text from Convert style 101, so this ORDER BY sorts text.
            ' Only sums are taken below, so the order does not change the result.
            strsql &= " AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay < '" & dtptNgay.DateTime.Date & "' order by ngay"
        Else
            strsql &= "select a.IDPhieuXN as ID,khach_hang.tenkh as Tenkh,a.Loaiphieu,Convert(char(10),a.Ngay,101) as ngay,'X'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu, '' as PSCo,a.Quydoi as PSNo from phieu_xuat_nhap a inner join khach_hang on khach_hang.Makh=a.makh WHERE a.madv = '" & SqlText(strMadv) & "' AND a.Huy = 0 AND a.Loaiphieu=0"
            strsql &= " AND Ngay >='" & ngayketchuyen.Date & "' AND Ngay < '" & dtptNgay.DateTime.Date & "' order by ngay"
        End If

        tb = Load_DataTable(strsql, CnnKetoan)
        iTongTra = 0
        iTongThu = 0
        iTongNo = 0
        If tb.Rows.Count > 0 Then

            For itRow = 0 To tb.Rows.Count - 1
                iTongTra += tb.Rows(itRow)("PSNo")
                iTongThu += tb.Rows(itRow)("PSCo")
            Next
        End If
        ' Example: base 2,000, earlier Loaiphieu=0 vouchers total 700 (PSNo) and Loaiphieu=1
        ' vouchers total 300 (PSCo), giving 2,000 + 700 - 300 = 2,400.
        iTongNo = iNoBanDau + iTongTra - iTongThu

        Return iTongNo
    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub GrCongno_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrCongno.DoubleClick
        ' Negative DevExpress row handles do not point at data rows, so nothing opens when no data
        ' row is focused.
        If GridView1.FocusedRowHandle >= 0 Then
            Dim itRow As DataRow

            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Sophieu")) Then
                Dim sSophieu As String
                Dim itID As Integer
                Dim bLoaiphieu As Boolean
                sSophieu = CType(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Sophieu"), String)
                itID = CType(GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID"), Integer)
                ' Loaiphieu 1 becomes True and 0 becomes False; this flag together with the
                ' Sophieu prefix decides which form name, caption and blnLoaiphieu value are used.
                bLoaiphieu = CType(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Loaiphieu"), Boolean)
                ' The first character of Sophieu tells the two source tables apart: X and N rows
                ' come from phieu_xuat_nhap, and T and C rows come from phieu_thu_chi.
                Select Case Mid(sSophieu, 1, 1)
                    Case "X", "N"
                        Dim f As New frmPhieuXN
                        Dim fc As Form
                        f.StartPosition = FormStartPosition.CenterScreen
                        f.frmState = True
                        If Not bLoaiphieu Then
                            f.Name = "frmPhieuX"
                            f.Text = "Phiếu xuất kho"
                            f.blnLoaiphieu = False
                        Else
                            f.Name = "frmPhieuN"
                            f.Text = "Phiếu nhập kho"
                            f.blnLoaiphieu = True
                        End If
                        f.IDPhieuxuat = itID
                        ' If an owned form with the same Name and the same ID is already open, it
                        ' is brought forward and the new form is never shown.
                        For Each fc In Me.OwnedForms
                            If fc.Name = f.Name AndAlso TypeOf fc Is frmPhieuXN AndAlso CType(fc, frmPhieuXN).IDPhieuxuat = itID Then
                                fc.Activate()
                                Exit Sub
                            End If
                        Next
                        Me.AddOwnedForm(f)
                        f.Show()

                    Case "T", "C"
                        Dim f As New frmPhieuTC
                        Dim fc As Form
                        ' The ID is set before the name checks, because the search for an already
                        ' open form below compares both Name and IDPhieuTC.
                        f.IDPhieuTC = itID
                        f.StartPosition = FormStartPosition.CenterScreen
                        ' The second character separates deposit vouchers (TN/CN) from cash ones.
                        ' Cash vouchers are any T or C number whose second character is not N, for
                        ' example T000042 or T123456.
                        If Mid(sSophieu, 1, 2) = "TN" And bLoaiphieu = True Then
                            f.Name = "frmThuTienGui"
                            f.Text = "Phiếu thu tiền gửi"
                            f.blnLoaiphieu = True
                        End If
                        If Mid(sSophieu, 1, 2) = "CN" And bLoaiphieu = False Then
                            f.Name = "frmChiTienGui"
                            f.Text = "Phiếu chi tiền gửi"
                            f.blnLoaiphieu = False
                        End If
                        If Mid(sSophieu, 1, 1) = "T" And Mid(sSophieu, 2, 1) <> "N" And bLoaiphieu = True Then
                            f.Name = "frmThuTienMat"
                            f.Text = "Phiếu thu tiền mặt"
                            f.blnLoaiphieu = True
                        End If
                        If Mid(sSophieu, 1, 1) = "C" And Mid(sSophieu, 2, 1) <> "N" And bLoaiphieu = False Then
                            f.Name = "frmChiTienMat"
                            f.Text = "Phiếu chi tiền mặt"
                            f.blnLoaiphieu = False
                        End If
                        For Each fc In Me.OwnedForms
                            If fc.Name = f.Name AndAlso TypeOf fc Is frmPhieuTC AndAlso CType(fc, frmPhieuTC).IDPhieuTC = itID Then
                                fc.Activate()
                                Exit Sub
                            End If
                        Next
                        Me.AddOwnedForm(f)
                        f.Show()
                End Select
            End If
            itRow = Nothing
        End If

    End Sub

    Private Sub dtptNgay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtptNgay.KeyDown
        ' Clearing the date makes Xetngay fall back to its default on the next refresh.
        If e.KeyCode = Keys.Delete Then dtptNgay.EditValue = ""
    End Sub

    Private Sub dtpdNgay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpdNgay.KeyDown
        If e.KeyCode = Keys.Delete Then dtpdNgay.EditValue = ""
    End Sub

    Private Sub cmbKhach_hang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhach_hang.KeyDown
        ' An empty contact switches every query to the whole unit.
        If e.KeyCode = Keys.Delete Then cmbKhach_hang.EditValue = ""
    End Sub

    ''' <summary>The "..." button of the contact box opens that contact's debt detail for the same dates.</summary>
    Private Sub cmbKhach_hang_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbKhach_hang.ButtonClick
        If e.Button.Kind <> DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis OrElse SqlText(cmbKhach_hang.EditValue) = "" Then Exit Sub
        ' The detail form gets the contact code and the current picker dates as they are; it does
        ' not go through Xetngay first.
        Dim f As New frmCongno2 With {.strMakh = cmbKhach_hang.EditValue, .TuNgay = dtptNgay.DateTime, .Ngay = dtpdNgay.DateTime, .ncc = ncc}
        Me.AddOwnedForm(f)
        f.Show()
    End Sub

    ''' <summary>
    ''' Refreshes with a clamped range first, so the report gets the same table and totals the grid
    ''' now shows.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim ff As New frmShowReport
        Dim tb As DataTable
        Xetngay()
        loadData()
        ff.strBC = frmShowReport.TenBc.congno_donvi
        ff.dtb = dtbcongnoDV
        tb = Load_DataTable("Select * from Ten_menu_baocao", CnnKetoan)
        ' The first Ten_menu_baocao row fills the report's heading properties in the mapping
        ' shown; the table must have at least one row.
        ff.strMadv = tb.Rows(0)("Tenct")
        ff.strMakh = tb.Rows(0)("Diachi")
        ff.Paraval1 = tb.Rows(0)("Tel")
        ff.Paraval2 = tb.Rows(0)("Web")
        ' The boxes hold "###,###" text, e.g. "1,500", which is converted back to a number under
        ' the en-US culture left by loadData. An empty box, meaning zero, is sent as 0.
        If TextNobndau.Text = "" Then ff.fNobandau = 0 Else ff.fNobandau = TextNobndau.Text
        If TextTongno.Text = "" Then ff.DoanhSo = 0 Else ff.DoanhSo = TextTongno.Text
        If Texttongtra.Text = "" Then ff.Paraval4 = 0 Else ff.Paraval4 = Texttongtra.Text
        If TextTonno.Text = "" Then ff.Paraval3 = 0 Else ff.Paraval3 = TextTonno.Text

        ff.NguoiGD = Label6.Text
        ff.Tngay = dtptNgay.DateTime
        ff.Dngay = dtpdNgay.DateTime
        ff.Show()

    End Sub

    Private Sub dtptNgay_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtptNgay.KeyUp
        ' Enter moves focus to the next field in the order start date, end date, contact box,
        ' print button, and refreshes the data each time.
        If e.KeyCode = Keys.Enter Then
            dtpdNgay.Focus()
            Xetngay()
            loadData()
        End If
    End Sub

    Private Sub dtpdNgay_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpdNgay.KeyUp
        If e.KeyCode = Keys.Enter Then
            cmbKhach_hang.Focus()
            Xetngay()
            loadData()
        End If
    End Sub

    Private Sub cmbKhach_hang_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhach_hang.KeyUp
        If e.KeyCode = Keys.Enter Then
            Xetngay()
            loadData()
            btnIn.Focus()
        End If
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Xetngay()
        loadData()
    End Sub

    ''' <summary>
    ''' Puts the range into bounds before a load. The start date must not be earlier than the first
    ''' Ket_chuyen date, which is also where Tinhnobandau starts counting, and the end date must not
    ''' be later than NgaySVr().
    ''' </summary>
    Private Sub Xetngay()
        Dim tbKetchuyen As DataTable = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        Dim Ngayketchuyen As Date = tbKetchuyen.Rows(0)("ngayketchuyen")
        ' An empty or too-early start date is moved to the carry-forward date, e.g. 01/01 when
        ' Ket_chuyen holds 01/01 and the picker shows an earlier day.
        If dtptNgay.Text = "" Or dtptNgay.DateTime.Date < Ngayketchuyen.Date Then dtptNgay.DateTime = Ngayketchuyen.Date

        If dtpdNgay.Text = "" Or dtpdNgay.DateTime.Date > NgaySVr() Then dtpdNgay.DateTime = NgaySVr()
        ' This only shows a warning; the caller still runs loadData with the reversed range, which
        ' lists no rows.
        If dtptNgay.DateTime.Date > dtpdNgay.DateTime.Date Then MsgBox("Từ ngày không thể lớn hơn đến ngày!")
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts call a button's handler only while that button is enabled: Ctrl+P prints,
    ''' Ctrl+F4 closes, Ctrl+Shift+V refreshes.
    ''' </summary>
    Private Sub frmcongno_TH_Donvi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.P Then
            If btnIn.Enabled Then btnIn_Click(sender, e)
        ElseIf e.Control = True And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled Then btnThoat_Click(sender, e)
        ElseIf e.Control = True And e.Shift = True And e.KeyCode = Keys.V Then
            If btnXem.Enabled Then btnXem_Click(sender, e)
        End If
    End Sub

End Class

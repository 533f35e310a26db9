Imports System.Data.SqlClient
''' <summary>
''' Cash receipt (blnLoaiphieu True) or payment voucher (Phieu_Thu_Chi). IDPhieuTC 0 is a new voucher;
''' otherwise the voucher of that IDSophieu is shown, read-only when congno (opened from a debt
''' screen). Saving goes through clsThuchi (Pro_ThemPhieuTC) and is logged in LS_Phieu_Thu_Chi.
''' </summary>
Public Class frmPhieuTC
    Inherits frm_base

    ''' <summary>
    ''' 0 means a new, unsaved voucher. The caller sets it to open an existing one, and each
    ''' successful save replaces it with the ID that clsThuchi returns.
    ''' </summary>
    Public IDPhieuTC As Long
    ''' <summary>
    ''' True for a receipt, False for a payment. The caller sets it for a new voucher; Load_Data and
    ''' rdbThu_CheckedChanged overwrite it.
    ''' </summary>
    Public blnLoaiphieu As Boolean
    ''' <summary>
    ''' When set, the add, edit, delete and save buttons are all disabled after loading, so the
    ''' voucher can only be viewed or printed.
    ''' </summary>
    Public congno As Boolean
    ''' <summary>
    ''' True while adding and False while editing. It selects mode 0 or 1 for ThemPhieuTC and the
    ''' history note.
    ''' </summary>
    Private blnType As Boolean

    Friend WithEvents Grb As New GroupBox With {.Name = "Grb", .Text = "", .Dock = DockStyle.Top, .Height = 250}
    Friend WithEvents rdbThu As New RadioButton With {.Text = "Phiếu thu", .Left = 120, .Top = 15, .Width = 100}
    Friend WithEvents rdbChi As New RadioButton With {.Text = "Phiếu chi", .Left = 230, .Top = 15, .Width = 100}
    Friend WithEvents chkTiengui As New CheckBox With {.Text = "Tiền gửi ngân hàng", .Left = 350, .Top = 15, .Width = 150}
    Friend WithEvents txtSophieu As New DevExpress.XtraEditors.TextEdit With {.Left = 120, .Top = 45, .Width = 120}
    Friend WithEvents DtpNgay As New DevExpress.XtraEditors.DateEdit With {.Left = 350, .Top = 45, .Width = 150}
    Friend WithEvents cmbMaTC As New DevExpress.XtraEditors.LookUpEdit With {.Left = 120, .Top = 75, .Width = 380}
    Friend WithEvents cmbDonvi As New DevExpress.XtraEditors.LookUpEdit With {.Left = 120, .Top = 105, .Width = 380}
    Friend WithEvents cmbKhachhang As New DevExpress.XtraEditors.LookUpEdit With {.Left = 120, .Top = 135, .Width = 380}
    Friend WithEvents txtSotien As New DevExpress.XtraEditors.TextEdit With {.Left = 120, .Top = 165, .Width = 180}
    Friend WithEvents txtGhichu As New DevExpress.XtraEditors.TextEdit With {.Left = 120, .Top = 195, .Width = 380}
    Friend WithEvents btnThem As New DevExpress.XtraEditors.SimpleButton With {.Name = "btnThem", .Text = "Thêm", .Left = 10, .Top = 265, .Width = 75}
    Friend WithEvents btnSua As New DevExpress.XtraEditors.SimpleButton With {.Name = "btnSua", .Text = "Sửa", .Left = 90, .Top = 265, .Width = 75}
    Friend WithEvents btnCap_nhat As New DevExpress.XtraEditors.SimpleButton With {.Name = "btnCap_nhat", .Text = "Cập nhật", .Left = 170, .Top = 265, .Width = 75}
    Friend WithEvents btnHuy As New DevExpress.XtraEditors.SimpleButton With {.Name = "btnHuy", .Text = "Hủy bỏ", .Left = 250, .Top = 265, .Width = 75}
    Friend WithEvents btnXoa As New DevExpress.XtraEditors.SimpleButton With {.Name = "btnXoa", .Text = "Xóa phiếu", .Left = 330, .Top = 265, .Width = 75}
    Friend WithEvents btnIn As New DevExpress.XtraEditors.SimpleButton With {.Text = "In", .Left = 410, .Top = 265, .Width = 75}
    Friend WithEvents btnThoat As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Left = 490, .Top = 265, .Width = 75}

    Public Sub New()
        MyBase.New()
        Me.Text = "Phiếu thu chi"
        Me.Name = "frmPhieuTC"
        Me.ClientSize = New Size(580, 300)
        ' Labels and their tops are paired by index. Each label sits 3 pixels below its input, for
        ' example 48 for the box at 45.
        Dim nhan() As String = {"Số phiếu", "Lý do", "Đơn vị", "Người giao dịch", "Số tiền", "Ghi chú"}
        Dim tren() As Integer = {48, 78, 108, 138, 168, 198}
        For i As Integer = 0 To nhan.Length - 1
            Grb.Controls.Add(New Label With {.Text = nhan(i), .Left = 10, .Top = tren(i), .Width = 105})
        Next
        Grb.Controls.Add(New Label With {.Text = "Ngày", .Left = 300, .Top = 48, .Width = 45})
        Grb.Controls.AddRange(New Control() {rdbThu, rdbChi, chkTiengui, txtSophieu, DtpNgay, cmbMaTC, cmbDonvi, cmbKhachhang, txtSotien, txtGhichu})
        Me.Controls.Add(Grb)
        Me.Controls.AddRange(New Control() {btnThem, btnSua, btnCap_nhat, btnHuy, btnXoa, btnIn, btnThoat})
        ' The voucher number cannot be typed. It comes from Lay_So_phieu and from the value the
        ' save returns.
        txtSophieu.Properties.ReadOnly = True
    End Sub

    Private Sub frmPhieuTC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Units are loaded first so that Load_Data can select one. Setting cmbDonvi fires
        ' cmbDonvi_EditValueChanged, which fills the customer list before cmbKhachhang is set.
        Load_ComboBox("SELECT Madv,Tendv From Don_vi order by Tendv", cmbDonvi, CnnKetoan, True)
        ' An existing voucher opens in saved state with type and fund locked, since these choices
        ' are only made on a new voucher.
        If IDPhieuTC <> 0 Then
            Ctrl_Enable(Me, Kieu.Capnhat)
            Load_Data()
            rdbThu.Enabled = False
            rdbChi.Enabled = False
            chkTiengui.Enabled = False
        Else
            ' Checking a radio button changes rdbThu's state, which runs rdbThu_CheckedChanged to
            ' load the reasons for that voucher type.
            rdbThu.Checked = blnLoaiphieu
            rdbChi.Checked = Not blnLoaiphieu
            Nhapmoi()
        End If
        ' Applied after the mode setup, so it overrides whatever Ctrl_Enable enabled.
        If congno Then
            btnThem.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnCap_nhat.Enabled = False
        End If
    End Sub

    Private Sub Nhapmoi()
        Ctrl_Enable(Me, Kieu.Them)
        ' blnType is set before anything else, so rdbThu_CheckedChanged keeps renumbering only
        ' while this new voucher is unsaved.
        blnType = True
        IDPhieuTC = 0
        Dim cls As New clsThuchi
        ' The next number depends on the voucher type. The date is the server date from NgaySVr,
        ' not the local clock.
        txtSophieu.Text = cls.Lay_So_phieu(blnLoaiphieu)
        DtpNgay.DateTime = NgaySVr()
        txtSotien.Text = "0"
        txtGhichu.Text = ""
        btnXoa.Enabled = False
        btnIn.Enabled = False
    End Sub

    Private Sub Load_Data()
        Dim cmd As New SqlCommand("SELECT * FROM Phieu_Thu_Chi WHERE IDSophieu = @ID", CnnKetoan)
        cmd.Parameters.AddWithValue("@ID", IDPhieuTC)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        ' If no row matches, the form is left as it was.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        ' A DBNull flag reads as False, so a voucher with no Loaiphieu shows as a payment.
        blnLoaiphieu = Not IsDBNull(r("Loaiphieu")) AndAlso CBool(r("Loaiphieu"))
        rdbThu.Checked = blnLoaiphieu
        rdbChi.Checked = Not blnLoaiphieu
        chkTiengui.Checked = Not IsDBNull(r("Tiengui")) AndAlso CBool(r("Tiengui"))
        txtSophieu.Text = r("Sophieu") & ""
        DtpNgay.EditValue = r("Ngay")
        cmbMaTC.EditValue = r("MaTC") & ""
        cmbDonvi.EditValue = r("Madv") & ""
        cmbKhachhang.EditValue = r("Makh") & ""
        ' Val tolerates empty text and gives 0. With the en-US culture, 1500000 shows as
        ' "1,500,000".
        txtSotien.Text = Format(Val(r("SotienVND") & ""), "###,##0")
        txtGhichu.Text = r("Ghichu") & ""
        ' A cancelled voucher is marked in the title and cannot be edited or cancelled again, but
        ' it can still be printed.
        If Not IsDBNull(r("Huy")) AndAlso CBool(r("Huy")) Then
            Me.Text &= " (đã hủy)"
            btnSua.Enabled = False
            btnXoa.Enabled = False
        End If
    End Sub

    Private Sub rdbThu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbThu.CheckedChanged
        blnLoaiphieu = rdbThu.Checked
        Me.Text = IIf(blnLoaiphieu, "Phiếu thu", "Phiếu chi")
        ' Reasons are filtered by type: Loai 1 for receipts, 0 for payments.
        Load_ComboBox("SELECT MaTC,TenLoaiTC From DM_Thu_Chi WHERE Loai = " & IIf(blnLoaiphieu, 1, 0) & " order by TenLoaiTC", cmbMaTC, CnnKetoan, False)
        ' A voucher that is already saved keeps its number when the type changes; only a new
        ' voucher in add mode is renumbered.
        If IDPhieuTC = 0 AndAlso blnType Then txtSophieu.Text = New clsThuchi().Lay_So_phieu(blnLoaiphieu)
    End Sub

    Private Sub cmbDonvi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDonvi.EditValueChanged
        ' The customer list is limited to the selected unit and is rebuilt each time the unit
        ' changes.
        Dim cmd As New SqlCommand("SELECT Makh,Tenkh From Khach_hang WHERE Madv = @Madv order by Tenkh", CnnKetoan)
        cmd.Parameters.AddWithValue("@Madv", cmbDonvi.EditValue & "")
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        cmbKhachhang.Properties.ValueMember = "Makh"
        cmbKhachhang.Properties.DisplayMember = "Tenkh"
        cmbKhachhang.Properties.DataSource = dt
    End Sub

    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
        ' Thêm unlocks the type and fund controls that loading or saving locked.
        rdbThu.Enabled = True
        rdbChi.Enabled = True
        chkTiengui.Enabled = True
        Nhapmoi()
    End Sub

    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Ctrl_Enable(Me, Kieu.Sua)
        blnType = False
    End Sub

    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Ctrl_Enable(Me, Kieu.Huy)
        ' Cancelling on a saved voucher reloads its stored values from the database. A new voucher
        ' keeps what was typed.
        If IDPhieuTC <> 0 Then Load_Data()
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If cmbMaTC.EditValue & "" = "" Then
            MsgBox("Bạn chưa chọn lý do thu chi.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' StringToDouble reads the formatted amount, so "1,500,000" passes. Zero or a negative
        ' amount is rejected.
        If StringToDouble(txtSotien.Text) <= 0 Then
            MsgBox("Bạn chưa nhập số tiền.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cls As New clsThuchi
        Dim id, so, trung As Integer
        Dim sotien As Double = StringToDouble(txtSotien.Text)
        ' As before the automatic vouchers of frmPhieuXN: a fund with no Ton_quy row on the voucher's
        ' day is carried forward first.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Ton_quy WHERE Maquy = @Maquy AND CONVERT(char(10), Ngay, 101) = CONVERT(char(10), @Ngay, 101)", CnnKetoan)
        ' Only the date part is compared (style 101), so the voucher's time of day does not
        ' matter.
        cmd.Parameters.AddWithValue("@Maquy", Quy())
        cmd.Parameters.AddWithValue("@Ngay", DtpNgay.DateTime)
        ' The Ton_quy carry-forward runs only when this fund has no row for the voucher's day, and
        ' it runs before the voucher is saved.
        If CInt(cmd.ExecuteScalar()) = 0 Then cls.TinhTonQuy(CnnKetoan)
        ' The mode argument is 0 for add and 1 for edit; btnXoa passes 2. The amount is passed
        ' twice. id and so come back as the saved voucher's ID and number.
        If cls.ThemPhieuTC(txtSophieu.Text, blnLoaiphieu, chkTiengui.Checked, cmbMaTC.EditValue, DtpNgay.DateTime, Quy(), cmbKhachhang.EditValue, cmbDonvi.EditValue,
                           0, 1, sotien, sotien, txtGhichu.Text, IIf(blnType, 0, 1), CInt(IDPhieuTC), clsLoginObj.strUsername, clsLoginObj.strUsername,
                           clsLoginObj.strUsername, clsLoginObj.strKhoMacDinh, id, so, trung, CnnKetoan) Then
            IDPhieuTC = id
            txtSophieu.Text = so
            ' The history note is chosen from blnType before blnType is reset below.
            LichSu(IIf(blnType, "Thêm mới", "Sửa phiếu"))
            ' From here on the voucher is saved, so any later save is an edit.
            blnType = False
            Ctrl_Enable(Me, Kieu.Capnhat)
            rdbThu.Enabled = False
            rdbChi.Enabled = False
            chkTiengui.Enabled = False
            btnIn.Enabled = True
        End If
    End Sub

    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' An unsaved voucher has nothing to cancel.
        If IDPhieuTC = 0 Then Exit Sub
        If MsgBox("Bạn có thật sự muốn xoá phiếu này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim cls As New clsThuchi
            Dim id, so, trung As Integer
            Dim sotien As Double = StringToDouble(txtSotien.Text)
            ' Deleting goes through the same call with mode 2. The voucher stays on screen and is
            ' marked cancelled.
            If cls.ThemPhieuTC(txtSophieu.Text, blnLoaiphieu, chkTiengui.Checked, cmbMaTC.EditValue, DtpNgay.DateTime, Quy(), cmbKhachhang.EditValue, cmbDonvi.EditValue,
                               0, 1, sotien, sotien, txtGhichu.Text, 2, CInt(IDPhieuTC), clsLoginObj.strUsername, clsLoginObj.strUsername,
                               clsLoginObj.strUsername, clsLoginObj.strKhoMacDinh, id, so, trung, CnnKetoan) Then
                LichSu("Xóa phiếu")
                Me.Text &= " (đã hủy)"
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The fund of the voucher: bank money (Tiengui) goes to the deposit fund, cash to fund 1TM.
    ''' </summary>
    Private Function Quy() As String
        ' Used by both the Ton_quy check and the save, so both refer to the same fund.
        Return IIf(chkTiengui.Checked, DungChung.QuyTienGui, "1TM")
    End Function

    ''' <summary>
    ''' One history row per add, edit or cancel; history numbers start at 100001.
    ''' </summary>
    Private Sub LichSu(ByVal ghichu As String)
        ' The history number is the table's largest number plus one, or 100001 when the table is
        ' empty. For example, a largest number of 100007 gives 100008.
        Dim cmd As New SqlCommand("INSERT INTO LS_Phieu_Thu_Chi (Sophieu, Sophieuthuchi, Loaiphieu, Ngay, Nguoinhap, Ghichu)" &
                                  " SELECT ISNULL(MAX(Sophieu), 100000) + 1, @So, @Loai, GETDATE(), @User, @Ghichu FROM LS_Phieu_Thu_Chi", CnnKetoan)
        ' CLng requires the voucher number to be numeric text.
        cmd.Parameters.AddWithValue("@So", CLng(txtSophieu.Text))
        cmd.Parameters.AddWithValue("@Loai", blnLoaiphieu)
        cmd.Parameters.AddWithValue("@User", clsLoginObj.strUsername & "")
        cmd.Parameters.AddWithValue("@Ghichu", ghichu)
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub btnIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIn.Click
        ' Only a saved voucher can be printed.
        If IDPhieuTC = 0 Then Exit Sub
        Dim f As New frmShowReport
        f.strBC = frmShowReport.TenBc.PhieuTC
        f.IDPhieuTC = IDPhieuTC.ToString
        f.Title = IIf(blnLoaiphieu, "PHIẾU THU", "PHIẾU CHI")
        f.LoaiPhieuTC = IIf(blnLoaiphieu, "T", "C")
        f.NguoiTC = cmbKhachhang.Text
        f.Nhanvien = clsLoginObj.strUsername
        ' The amount in words is built from the numeric amount, and the same text fills both
        ' wording fields of the report.
        f.Bangchu = DoiSo(CStr(StringToDouble(txtSotien.Text)))
        f.BangchuVND = f.Bangchu
        f.Show()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class

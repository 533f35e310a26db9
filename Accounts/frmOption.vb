' Settings dialog that keeps some options in an XML file beside the application and, for the Admin
' group only, others in the CaiDat database table. On load it fills the fixed and database-backed
' choice lists, reads the XML into the controls, and copies shared global values into the check
' boxes. Saving writes the controls back into the same XML nodes and, for Admin, runs one SQL
' batch and then updates those globals. The _error flag, raised when any XML value cannot be read,
' blocks the form from closing until a save clears it.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Runtime.InteropServices
Imports System.Xml
Imports Common
Imports DevExpress.XtraEditors
Public Class frmOption
    ''' <summary>
    ''' Set by LoadXml whenever a stored value is missing from its list or won't parse as a Boolean;
    ''' FormClosing reads it and cancels the close, and a save resets it.
    ''' </summary>
    Dim _error As Boolean = False
    Dim _dt As New DataTable
    ''' <summary>
    ''' Turned on by the CheckedChanged and SelectedIndexChanged handlers below when the user edits
    ''' one of those settings after loading has finished.
    ''' </summary>
    Public _CloseApp As Boolean = False
    ''' <summary>
    ''' Stays True through LoadData so that the change events fired while controls are filled don't
    ''' count as user edits; Load sets it to False at the end.
    ''' </summary>
    Public _IsLoad As Boolean = True
    ''' <summary>
    ''' The paper-size lists must be filled before LoadData runs, because LoadXml selects items by
    ''' their text and a list with no items would always fall back to index 0 and raise _error.
    ''' </summary>
    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A4 is added first, so it is index 0, which LoadXml uses as the fallback when a stored
        ' value matches no item.
        cmbKhoInPxn.Properties.Items.Add(clsOption.A4)
        cmbKhoInPxn.Properties.Items.Add(clsOption.A5)
        cmbKhoInBillPxn.Properties.Items.Add(clsOption.A4)
        cmbKhoInBillPxn.Properties.Items.Add(clsOption.A5)
        cmbKhoInNhanhPxn.Properties.Items.Add(clsOption.A4)
        cmbKhoInNhanhPxn.Properties.Items.Add(clsOption.A5)

        cmbKhoInPtc.Properties.Items.Add(clsOption.A4)
        cmbKhoInPtc.Properties.Items.Add(clsOption.A5)
        cmbKhoInNhanhPtc.Properties.Items.Add(clsOption.A4)
        cmbKhoInNhanhPtc.Properties.Items.Add(clsOption.A5)

        cmbBaoHanhSuaChua.Properties.Items.Add(clsOption.A4)
        cmbBaoHanhSuaChua.Properties.Items.Add(clsOption.A5)

        ' Tab headers are hidden, so the list box lstb is the only way to move between pages (see
        ' lstb_SelectedIndexChanged).
        XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        ' The first item is selected before any removal, so removing item 1 for a non-Admin user
        ' leaves index 0 selected.
        lstb.SelectedIndex = 0
        If clsLoginObj.strGroup <> "Admin" Then
            lstb.Items.RemoveAt(1)
        End If
        LoadData()
        _IsLoad = False

    End Sub
    ''' <summary>
    ''' Fills the voucher-type lists from the database, loads the XML file, then sets the remaining
    ''' controls from global values. It always returns 0.
    ''' </summary>
    Public Function LoadData() As Integer
        ' Loai 0 rows fill the export list and Loai 1 rows fill the import list. The codes XNB and
        ' NNB are left out, and each list is sorted by name.
        Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 0 AND MaXn <> 'XNB'  order by tenloai", Me.cmbPhieuXuat, CnnKetoan, False)
        Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 1 AND MaXn <> 'NNB' order by tenloai", Me.cmbPhieuNhap, CnnKetoan, False)

        ' A missing settings file only shows a message. The controls that LoadXml would set keep
        ' whatever the Load handler gave them.
        If LoadXml() = False Then
            MessageBox.Show("File không tồn tại", "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        chkHangTonKho.Checked = _TonKhoDuong
        chkHthiCongNo.Checked = _HthiCongNo
        chkXnSoLe.Checked = _XnSoLe
        chkTenSp.Checked = _TenNhom_TenSp
        ' The combo index is one less than the stored digit count; for example, _XnSoLe_SlChuSo =
        ' 2 selects index 1. The save handler writes SelectedIndex + 1 back, so the round trip
        ' gives 2 again.
        cmbSoChuSo.SelectedIndex = _XnSoLe_SlChuSo - 1
        chkthuchi.Checked = _ThuChi
        spngay.Value = _biendo
        Return 0
    End Function
    ''' <summary>
    ''' Copies control values into the elements that already exist in the settings file and saves
    ''' it. Elements that are not present are not created. It returns False without writing anything
    ''' when the file does not exist.
    ''' </summary>
    Public Function WriteXml() As Boolean
        Dim nodelist As XmlNodeList
        Dim doc As New XmlDocument
        Dim node1 As XmlNode
        ' The longer suffix is removed first. For example, C:\App\bin\x86\Debug becomes C:\App,
        ' whereas removing \bin first would leave C:\App\x86\Debug. The result then gets a literal
        ' \\SettingApplication.xml appended, since VB strings do not treat backslash as an escape.
        Dim filePath As String = Application.StartupPath.Replace("\bin\x86\Debug", "").Replace("\bin", "") & "\\SettingApplication.xml"
        If System.IO.File.Exists(filePath) = True Then
            doc.Load(filePath)
            nodelist = doc.DocumentElement.ChildNodes
            ' Only direct children of the root are checked by name, then their children, then the
            ' grandchildren, so a setting has to sit at exactly that depth to be read or written.
            For Each node1 In nodelist
                If node1.Name = clsOption.XuatNhap Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.PhieuXuatNhap Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.TonKhoDuong Then
                                    ' The Boolean is converted to the text True or False, which is
                                    ' the form Boolean.Parse in LoadXml reads back.
                                    nd1.InnerText = chkHangTonKho.Checked
                                End If
                            Next
                        End If
                    Next
                ElseIf node1.Name = clsOption.InAn Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.PhieuXuatNhap Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.KhoIn Then
                                    ' The selected paper size text, A4 or A5, is stored as it is,
                                    ' so LoadXml can reselect it by matching the same item text.
                                    nd1.InnerText = cmbKhoInPxn.SelectedItem
                                ElseIf nd1.Name = clsOption.KhoInBill Then
                                    nd1.InnerText = cmbKhoInBillPxn.SelectedItem
                                ElseIf nd1.Name = clsOption.KhoInNhanh Then
                                    nd1.InnerText = cmbKhoInNhanhPxn.SelectedItem
                                ElseIf nd1.Name = clsOption.HienThiTruocKhiIn Then
                                    nd1.InnerText = chkHienThiTruocKhiInPxn.Checked
                                ElseIf nd1.Name = clsOption.titlenhap Then
                                    nd1.InnerText = txtnhap.Text
                                ElseIf nd1.Name = clsOption.titlexuat Then
                                    nd1.InnerText = txtxuat.Text
                                End If
                            Next
                        ElseIf nd.Name = clsOption.PhieuThuChi Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.KhoIn Then
                                    nd1.InnerText = cmbKhoInPtc.SelectedItem
                                ElseIf nd1.Name = clsOption.KhoInNhanh Then
                                    nd1.InnerText = cmbKhoInNhanhPtc.SelectedItem
                                ElseIf nd1.Name = clsOption.HienThiTruocKhiIn Then
                                    nd1.InnerText = chkHienThiTruocKhiInPtc.Checked
                                End If
                            Next
                        ElseIf nd.Name = clsOption.BaoHanhSuaChua Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.KhoIn Then
                                    nd1.InnerText = cmbBaoHanhSuaChua.SelectedItem
                                End If
                            Next
                        End If
                    Next
                ElseIf node1.Name = clsOption.MaVach Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.LoaiMaVach Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.MaTuSinh Then
                                    nd1.InnerText = chkMaTuSinh.Checked
                                End If
                            Next
                        End If
                    Next
                ElseIf node1.Name = clsOption.NghiepVuXuatNhap Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.NghiepVu Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.NghiepVuXuat Then
                                    ' EditValue holds the code bound to the lookup list, which is
                                    ' MaXn from the query in LoadData. After the Delete key it is
                                    ' an empty string, which is saved as empty text.
                                    nd1.InnerText = cmbPhieuXuat.EditValue
                                End If
                                If nd1.Name = clsOption.NghiepVuNhap Then
                                    nd1.InnerText = cmbPhieuNhap.EditValue
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            doc.Save(filePath)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Walks the same node layout as WriteXml and pushes each value into its control. Bad values
    ''' fall back to a default instead of throwing, and set _error. It returns False only when the
    ''' file does not exist.
    ''' </summary>
    Public Function LoadXml() As Boolean
        Dim nodelist As XmlNodeList
        Dim doc As New XmlDocument
        Dim node1 As XmlNode

        Dim filePath As String = Application.StartupPath.Replace("\bin\x86\Debug", "").Replace("\bin", "") & "\\SettingApplication.xml"
        If System.IO.File.Exists(filePath) = True Then
            doc.Load(filePath)
            nodelist = doc.DocumentElement.ChildNodes
            For Each node1 In nodelist
                If node1.Name = clsOption.XuatNhap Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.PhieuXuatNhap Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.TonKhoDuong Then
                                    Try
                                        ' Boolean.Parse accepts True or False in any letter case.
                                        ' Any other text, including an empty element, lands in the
                                        ' Catch block.
                                        chkHangTonKho.Checked = Boolean.Parse((nd1.InnerText))
                                    Catch ex As Exception
                                        chkHangTonKho.Checked = False
                                        _error = True
                                    End Try
                                End If
                            Next
                        End If
                    Next

                ElseIf node1.Name = clsOption.InAn Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.PhieuXuatNhap Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.KhoIn Then
                                    ' Assigning text that is not one of the list's items leaves
                                    ' SelectedIndex at -1. The next check uses that to switch to
                                    ' the first item, A4, and flag the file as faulty.
                                    cmbKhoInPxn.SelectedItem = nd1.InnerText
                                    If cmbKhoInPxn.SelectedIndex < 0 Then
                                        cmbKhoInPxn.SelectedIndex = 0
                                        _error = True
                                    End If
                                ElseIf nd1.Name = clsOption.KhoInBill Then
                                    cmbKhoInBillPxn.SelectedItem = nd1.InnerText
                                    If cmbKhoInBillPxn.SelectedIndex < 0 Then
                                        cmbKhoInBillPxn.SelectedIndex = 0
                                        _error = True
                                    End If
                                ElseIf nd1.Name = clsOption.KhoInNhanh Then
                                    cmbKhoInNhanhPxn.SelectedItem = nd1.InnerText
                                    If cmbKhoInNhanhPxn.SelectedIndex < 0 Then
                                        cmbKhoInNhanhPxn.SelectedIndex = 0
                                        _error = True
                                    End If
                                ElseIf nd1.Name = clsOption.HienThiTruocKhiIn Then
                                    Try
                                        chkHienThiTruocKhiInPxn.Checked = Boolean.Parse(nd1.InnerText)
                                    Catch ex As Exception
                                        chkHienThiTruocKhiInPxn.Checked = False
                                        _error = True
                                    End Try

                                ElseIf nd1.Name = clsOption.titlenhap Then
                                    ' No validation is done here, so any text, including empty
                                    ' text, is accepted as the title.
                                    txtnhap.Text = nd1.InnerText

                                ElseIf nd1.Name = clsOption.titlexuat Then
                                    txtxuat.Text = nd1.InnerText

                                End If
                            Next
                        ElseIf nd.Name = clsOption.PhieuThuChi Then

                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.KhoIn Then
                                    cmbKhoInPtc.SelectedItem = nd1.InnerText
                                    If cmbKhoInPtc.SelectedIndex < 0 Then
                                        cmbKhoInPtc.SelectedIndex = 0
                                        _error = True
                                    End If
                                ElseIf nd1.Name = clsOption.KhoInNhanh Then
                                    cmbKhoInNhanhPtc.SelectedItem = nd1.InnerText
                                    If cmbKhoInNhanhPtc.SelectedIndex < 0 Then
                                        cmbKhoInNhanhPtc.SelectedIndex = 0
                                        _error = True
                                    End If
                                ElseIf nd1.Name = clsOption.HienThiTruocKhiIn Then
                                    Try
                                        chkHienThiTruocKhiInPtc.Checked = Boolean.Parse(nd1.InnerText)
                                    Catch ex As Exception
                                        chkHienThiTruocKhiInPtc.Checked = False
                                        _error = True
                                    End Try
                                End If
                            Next
                        ElseIf nd.Name = clsOption.BaoHanhSuaChua Then

                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.KhoIn Then
                                    cmbBaoHanhSuaChua.SelectedItem = nd1.InnerText
                                    If cmbBaoHanhSuaChua.SelectedIndex < 0 Then
                                        cmbBaoHanhSuaChua.SelectedIndex = 0
                                        _error = True
                                    End If
                                End If
                            Next
                        End If
                    Next
                ElseIf node1.Name = clsOption.MaVach Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.LoaiMaVach Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.MaTuSinh Then
                                    Try
                                        chkMaTuSinh.Checked = Boolean.Parse(nd1.InnerText)
                                    Catch ex As Exception
                                        chkMaTuSinh.Checked = False
                                        _error = True
                                    End Try
                                End If
                            Next
                        End If
                    Next
                ElseIf node1.Name = clsOption.NghiepVuXuatNhap Then
                    For Each nd As XmlNode In node1.ChildNodes
                        If nd.Name = clsOption.NghiepVu Then
                            For Each nd1 As XmlNode In nd.ChildNodes
                                If nd1.Name = clsOption.NghiepVuXuat Then
                                    ' The code is put in without checking it against the lookup
                                    ' rows, so a code that is no longer in DM_Xuat_Nhap does not
                                    ' set _error.
                                    cmbPhieuXuat.EditValue = nd1.InnerText
                                End If
                                If nd1.Name = clsOption.NghiepVuNhap Then
                                    cmbPhieuNhap.EditValue = nd1.InnerText
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs when btnLuu is clicked. It writes the XML first, and a missing file only shows a
    ''' message. Only an Admin user then goes on to the database batch and the global updates. The
    ''' form closes at the end in either case.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLuu.Click
        ErrPro.Clear()
        If (WriteXml() = False) Then
            MessageBox.Show("Không thể lưu dữ liệu (File không tồn tại.)", "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        If clsLoginObj.strGroup = "Admin" Then
            ' All statements run as one batch in a single ExecuteNonQuery. Each UPDATE changes
            ' only a row that already exists under that Ten, so a missing row is silently skipped.
            Dim s As String = "update CaiDat set GiaTri=@TonKhoDuong where Ten='TonKhoDuong'"
            s = s + " update CaiDat set GiaTri=@HthiCongNo where Ten='HthiCongNo'"
            ' The digit count goes into GhiChu of the XnSoLe row, next to its on/off flag in
            ' GiaTri.
            s = s + " update CaiDat set GiaTri=@XnSoLe,GhiChu=@SoChuSo where Ten='XnSoLe'"
            s = s + " update CaiDat set GiaTri=@TenNhom_TenSp where Ten='TenNhom_TenSp'"
            s = s + " update CaiDat set GiaTri=@ThuChi where Ten='ThuChi'"
            ' biendo is the one setting that is created if missing. An existing row gets only its
            ' GhiChu updated. A new row is inserted with GiaTri 'True', Kieu 0 and the value in
            ' GhiChu.
            s = s + " IF EXISTS (SELECT * FROM CaiDat WHERE ten = N'biendo') BEGIN " & _
                                            " update caidat set Ghichu=@BienDo where Ten = N'biendo' END " & _
                                            "ELSE BEGIN " & _
                                             " insert into CaiDat(Ten,GiaTri,Kieu,GhiChu) " & _
                                             "values(N'biendo','True',0,@BienDo) END "
            Dim cm As New SqlCommand
            cm.CommandText = s
            ' Flags are stored as the text True or False, matching the strings Boolean.ToString
            ' produces.
            cm.Parameters.AddWithValue("@TonKhoDuong", chkHangTonKho.Checked.ToString)
            cm.Parameters.AddWithValue("@HthiCongNo", chkHthiCongNo.Checked.ToString)
            cm.Parameters.AddWithValue("@XnSoLe", chkXnSoLe.Checked.ToString)
            ' Turns the zero-based combo index back into the digit count; for example, index 1 is
            ' stored as "2".
            cm.Parameters.AddWithValue("@SoChuSo", CStr(cmbSoChuSo.SelectedIndex + 1))
            cm.Parameters.AddWithValue("@TenNhom_TenSp", chkTenSp.Checked.ToString)
            cm.Parameters.AddWithValue("@ThuChi", chkthuchi.Checked.ToString)
            cm.Parameters.AddWithValue("@BienDo", CStr(spngay.Value))
            cm.Connection = CnnKetoan
            ' The shared connection is opened only when it is closed or broken, so a connection
            ' already open elsewhere is reused as it is.
            If (CnnKetoan.State = ConnectionState.Broken) Or (CnnKetoan.State = ConnectionState.Closed) Then CnnKetoan.Open()
            cm.ExecuteNonQuery()
            ' The globals are updated only after the batch has run, so later code sees the new
            ' values without reading the table again, and LoadData shows them the next time the
            ' form opens.
            _TonKhoDuong = chkHangTonKho.Checked
            _HthiCongNo = chkHthiCongNo.Checked
            _XnSoLe = chkXnSoLe.Checked
            _TenNhom_TenSp = chkTenSp.Checked
            _ThuChi = chkthuchi.Checked
            _biendo = spngay.Value
        End If
        ' Cleared so that FormClosing lets the save close the form, even if loading had found
        ' faulty values that the save has now overwritten.
        _error = False
        Me.Close()


    End Sub
    ''' <summary>
    ''' These captions must exactly match the text of the items in lstb, because
    ''' lstb_SelectedIndexChanged picks the tab page by comparing item text.
    ''' </summary>
    Dim _TabInAn As String = "In ấn", _TabXuatNhap As String = "Xuất nhập", _TabMaVach As String = "Mã vạch", _TabNghiepVu As String = "Nghiệp vụ xuất nhập"
    ''' <summary>
    ''' If _error is still set from loading, FormClosing cancels this close, so the user has to save
    ''' before leaving.
    ''' </summary>
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The list item's text, not its position, decides the page. This keeps the mapping right after
    ''' Load removes item 1 for non-Admin users.
    ''' </summary>
    Private Sub lstb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstb.SelectedIndexChanged

        If lstb.Items(lstb.SelectedIndex).ToString = _TabInAn Then
            XtraTabControl1.SelectedTabPage = XtraTabPageInAn

        ElseIf lstb.Items(lstb.SelectedIndex).ToString = _TabMaVach Then
            XtraTabControl1.SelectedTabPage = XtraTabPageMaVach
        ElseIf lstb.Items(lstb.SelectedIndex).ToString = _TabNghiepVu Then
            XtraTabControl1.SelectedTabPage = XtraTabPageNvu
        ElseIf lstb.Items(lstb.SelectedIndex).ToString = _TabXuatNhap Then
            XtraTabControl1.SelectedTabPage = XtraTabPageXuatNhap
        End If
    End Sub

    ''' <summary>
    ''' Shows the faulty-file message and cancels the close whenever _error is set. The dialog's
    ''' result is set to the message box result (OK).
    ''' </summary>
    Private Sub frmOption_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If _error = True Then
            Dim result As DialogResult
            result = MessageBox.Show("File cài đặt bị lỗi. Bạn hãy cài đặt lại và lưu lại.", "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = result
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Changes made by the user after loading set _CloseApp; changes made by LoadData while _IsLoad
    ''' is True do not.
    ''' </summary>
    Private Sub chkHangTonKho_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHangTonKho.CheckedChanged
        If _IsLoad = False Then
            _CloseApp = True
        End If
    End Sub

    Private Sub chkXnSoLe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkXnSoLe.CheckedChanged
        If _IsLoad = False Then
            _CloseApp = True
        End If
    End Sub

    Private Sub chkHthiCongNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHthiCongNo.CheckedChanged
        If _IsLoad = False Then
            _CloseApp = True
        End If
    End Sub

    Private Sub chkTenSp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTenSp.CheckedChanged
        If _IsLoad = False Then
            _CloseApp = True
        End If
    End Sub

    Private Sub cmbSoChuSo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSoChuSo.SelectedIndexChanged
        If _IsLoad = False Then
            _CloseApp = True
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the chosen export type to an empty string, and WriteXml then saves that empty
    ''' value.
    ''' </summary>
    Private Sub cmbPhieuXuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPhieuXuat.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbPhieuXuat.EditValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as above for the import type list.
    ''' </summary>
    Private Sub cmbPhieuNhap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPhieuNhap.KeyDown
        If e.KeyCode = Keys.Delete Then _
            cmbPhieuNhap.EditValue = ""
    End Sub

End Class

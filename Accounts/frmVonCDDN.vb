''' <summary>
''' Lists the fixed assets acquired on or before the chosen date, with each asset's accumulated
''' depreciation and remaining value as of that date, and shows three totals. Load_Data runs the
''' query, binds the grid and recomputes the totals. It runs on load, when the date changes and from
''' the view button. Printing passes the table and totals from the most recent load to the report
''' form. Double-clicking a row opens an edit form filled from that row.
''' </summary>
Public Class frmVonCDDN
    Dim check As Boolean
    Dim dtbTscd As New DataTable
    Dim Tongbandau As Double
    Dim TongConlai As Double
    Dim Tongkhauhao As Double

    Private Sub frmVonCDDN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        check = True
        dtpNgay.DateTime = NgaySVr()
        Load_Data()
    End Sub

    Private Sub Load_Data()

        ' The culture and a month-first short date pattern are set before the query is built, so
        ' each date joined into the SQL text is written month first. The day-first pattern is
        ' restored at the end.
        Dim NhanVie As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = NhanVie
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        ' The totals are reset on every load so that repeated loads do not add onto earlier sums.
        Tongbandau = 0
        TongConlai = 0
        Tongkhauhao = 0

        Dim strSQL As String
        ' GiatriKh is GTkhauhao from the ChitietKH row with the highest ID among that asset's rows
        ' dated on or before the chosen date. The remaining value is cost (Nguyengia*Soluong)
        ' minus that figure, and it drops to 0 once it falls below one period's charge. For
        ' example, with Nguyengia 1000, Soluong 2 and TyleKH 5, one period's charge is 100. A
        ' GTkhauhao of 1950 leaves 50, which shows as 0, while 1800 leaves 200. An asset with no
        ' matching ChitietKH row gets null for both columns.
        strSQL = " Select a.ID,a.Mats,a.Noisx,a.Noisudung,a.Sonamsd,a.Tents,a.Ngay,a.Soluong,a.Nguyengia," & _
                 "Cast(a.Tylekh/100 as varchar)+'/T' as Tylekhauhao,(SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) " & _
                 "FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & dtpNgay.DateTime.Date & "')) as GiatriKh,Case When a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =" & _
                 "(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & dtpNgay.DateTime.Date & "')) < a.Nguyengia*a.Soluong*a.TyleKH/100 then 0" & _
                 " else a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =" & _
                 "(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & dtpNgay.DateTime.Date & "')) end as giatriconlai,Ngaykhhet " & _
                 "from Tai_san_co_dinh a WHERE a.Ngay <='" & dtpNgay.DateTime.Date & "'"

        dtbTscd = Load_DataTable(strSQL, CnnKetoan)

        grdData.DataSource = dtbTscd

        If dtbTscd.Rows.Count > 0 Then

            For i As Integer = 0 To dtbTscd.Rows.Count - 1
                ' Rows with null values are skipped, so each one adds nothing to the total it
                ' would have fed.
                If Not IsDBNull(dtbTscd.Rows(i)("soluong")) AndAlso Not IsDBNull(dtbTscd.Rows(i)("Nguyengia")) Then
                    Tongbandau = Tongbandau + dtbTscd.Rows(i)("soluong") * dtbTscd.Rows(i)("Nguyengia")
                End If
                If (Not IsDBNull(dtbTscd.Rows(i)("GiatriKH"))) Then
                    Tongkhauhao = Tongkhauhao + dtbTscd.Rows(i)("GiatriKH")
                End If
                If (Not IsDBNull(dtbTscd.Rows(i)("Giatriconlai"))) Then
                    TongConlai = TongConlai + dtbTscd.Rows(i)("Giatriconlai")
                End If
            Next

        End If
        ' The labels receive the Double totals converted to text, with no number format applied.
        Lblbandau.Text = Tongbandau
        Lblhienthoi.Text = TongConlai
        lblkhauhao.Text = Tongkhauhao

        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

    End Sub

    Private Sub dtpNgay_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpNgay.EditValueChanged
        Load_Data()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim clsF As New frmShowReport
        With clsF
            .strBC = frmShowReport.TenBc.TaisanCD
            .dtb = dtbTscd
            Dim dtb As DataTable
            ' The report header: the plain company details of rpt_loadreports (one row).
            dtb = Load_DataTable("select * from rpt_loadreports ", CnnKetoan)
            ' Appending "" turns a DBNull field into an empty string. Only the first row of the
            ' result is read.
            .strMadv = dtb.Rows(0)("Tenct") & ""
            .strMakh = dtb.Rows(0)("diachi") & ""

            .Paraval1 = dtb.Rows(0)("Tel") & ""
            .Paraval2 = dtb.Rows(0)("Web") & ""

            ' These are the totals from the last Load_Data, the same load that filled dtbTscd.
            .DoanhSo = Tongbandau
            .TienLai = TongConlai
            .fNobandau = Tongkhauhao

            .Show()
        End With
    End Sub

    Private Sub grdData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdData.DoubleClick
        If GridView1.FocusedRowHandle >= 0 Then
            Dim tem As String
            Dim frm As New frmCapNhatTSCD
            tem = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Tylekhauhao")
            ' Drops the trailing "/T" from the rate text. Val and *100 below then undo the
            ' division in the query, so "0.05/T" becomes 5.
            tem = Mid(tem, 1, Len(tem) - 2)
            frm.TxtSoluong.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Soluong")
            frm.txtTents.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Tents")
            frm.txtNguyengia.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Nguyengia")
            frm.txtGiatriKh.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("GiatriKH")
            frm.txtGiatriCL.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Giatriconlai")
            frm.txtKhauhao.EditValue = Val(tem) * 100
            frm.id1 = GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID")
            frm.dtpNgaymua.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("ngay")
            frm.Ngay = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Ngay")
            frm.txtMats.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Mats")
            frm.cmbPhongban.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Noisudung")
            ' Only one of the two fields is filled. A Sonamsd of 0 leaves the months field empty
            ' and keeps the rate; otherwise the months are filled and the rate is cleared.
            If (GridView1.GetDataRow(GridView1.FocusedRowHandle)("Sonamsd") = 0) Then
                frm.txtsothang.EditValue = ""
            Else
                frm.txtsothang.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Sonamsd")
                frm.txtKhauhao.EditValue = ""
            End If

            frm.Show()
        End If
    End Sub

    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        Load_Data()
    End Sub

    Private Sub frmVonCDDN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each shortcut runs its button's handler only while that button is enabled.
        If (e.Control = True And e.KeyCode = Keys.F4) Then
            If (btnThoat.Enabled = True) Then
                btnThoat_Click(sender, e)
            End If
        ElseIf (e.Control = True And e.KeyCode = Keys.P) Then
            If btnIn.Enabled = True Then
                btnIn_Click(sender, e)
            End If
        ElseIf (e.Control = True And e.Shift = True And e.KeyCode = Keys.V) Then
            If btnxem.Enabled = True Then
                btnxem_Click(sender, e)
            End If
        End If
    End Sub

End Class

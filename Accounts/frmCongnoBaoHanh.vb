' Shows, for each Don_vi row, the tbRepair total, the Phieu_thu_chi total and their difference up
' to a chosen date, optionally limited to one Madv and filtered by the sign of that difference.
' Load fills the cmbLoai lookup and the unit combo, then calls Load_Data. The Xem button and Enter
' in each editor run Xetngay and then Load_Data. Load_Data builds one SQL string from correlated
' subqueries, flags each row with loai from phieu_xuat_nhap, binds the grid and recomputes the
' footer totals. GridView1_RowStyle colours rows from that flag.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraCharts
Imports System.Globalization
Public Class frmCongnoBaoHanh
    ''' <summary>
    ''' Full query result from Load_Data, including the added loai column; it is rebuilt on every
    ''' load.
    ''' </summary>
    Private dtbCongno As New DataTable
    ''' <summary>
    ''' Empty copy of dtbCongno's schema that receives only the rows matching strFilter, in Madv
    ''' descending order; it is bound to the grid only when a filter applies.
    ''' </summary>
    Private dtbSelect As DataTable
    Private dtvCongno As DataView
    Private foundClick As Boolean = True
    ''' <summary>
    ''' Count of rows summed into the totals below; it and the three totals are reset at the start
    ''' of each Load_Data.
    ''' </summary>
    Private m As Short
    Private Tongno, Tongtra, Tongton As Double
    Private strFilter As String

    ''' <summary>
    ''' Each of the five lookup rows pairs an ID with the label cmbLoai shows. Load_Data maps ID 1
    ''' to Tonno&gt;0, 2 to Tonno&lt;0, 3 to Tonno=0, 5 to Tonno&lt;&gt;0 and 4 to no filter.
    ''' </summary>
    Private Sub frmCongno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT_loai As New DataTable
        Dim DC1 As New DataColumn, dc As New DataColumn
        Dim DR(4) As DataRow
        DC1.ColumnName = "ID"
        DC1.AllowDBNull = True
        DC1.DataType = System.Type.GetType("System.Double")
        DT_loai.Columns.Add(DC1)
        dc.ColumnName = "Điều kiện lọc"
        dc.AllowDBNull = True
        dc.DataType = System.Type.GetType("System.String")
        DT_loai.Columns.Add(dc)
        DR(0) = DT_loai.NewRow
        DT_loai.Rows.Add(DR(0))
        DT_loai.Rows(0).Item(0) = "1"
        DT_loai.Rows(0).Item(1) = "Dương"
        DR(1) = DT_loai.NewRow
        DT_loai.Rows.Add(DR(1))
        DT_loai.Rows(1).Item(0) = 2
        DT_loai.Rows(1).Item(1) = "Âm"
        DR(2) = DT_loai.NewRow
        DT_loai.Rows.Add(DR(2))
        DT_loai.Rows(2).Item(0) = 3
        DT_loai.Rows(2).Item(1) = "Bằng không"
        DR(3) = DT_loai.NewRow
        DT_loai.Rows.Add(DR(3))
        DT_loai.Rows(3).Item(0) = 4
        DT_loai.Rows(3).Item(1) = "Tất cả"
        DR(4) = DT_loai.NewRow
        DT_loai.Rows.Add(DR(4))
        DT_loai.Rows(4).Item(0) = 5
        DT_loai.Rows(4).Item(1) = "Khác không"

        Me.cmbLoai.Properties.DataSource = DT_loai
        Me.cmbLoai.Properties.ValueMember = DT_loai.Columns(0).ColumnName
        Me.cmbLoai.Properties.DisplayMember = DT_loai.Columns(1).ColumnName
        ' The first load uses the server date without Xetngay's lower bound; only the later
        ' reloads clamp it.
        Me.dtpNgay.DateTime = NgaySVr()
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by tenvt,tendv", Me.cmbdon_vi, CnnKetoan, False)
        Me.cmbdon_vi.EditValue = ""
        Load_Data()
        ' Come back to original setting
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ' Only the grid column is removed, while loai stays in the DataTable, so
        ' GridView1_RowStyle can still read it from each DataRow.
        GridView1.Columns.Remove(colloai)
    End Sub

    Private Sub Load_Data()
        Dim Sql, Sql1, Sql2, Sql3, Sql4, Sql5, Sql6, Sql7 As String
        Dim DT As DataTable, DR As DataRow, DRs() As DataRow, strfind As String
        ' Formate des dates
        Dim cultureVar As New CultureInfo("en-US")
        ' Modify
        Application.CurrentCulture = cultureVar
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' Sets the time to 23:23:59, but the SQL below compares only the MM/dd/yyyy date, so only
        ' the day affects the result.
        dtpNgay.DateTime = New DateTime(dtpNgay.DateTime.Year, dtpNgay.DateTime.Month, dtpNgay.DateTime.Day, 23, 23, 59)

        Tongno = 0
        Tongtra = 0
        Tongton = 0 : m = 0
        ' Correlated subquery on alias a, the outer Don_vi. For each customer it adds the sum of
        ' Sum_Cost to the sum of TienDiChuyen, treating each null sum as 0.
        Sql1 = "SELECT isnull(Sum(Sum_Cost),0) + isnull(Sum(TienDiChuyen),0) " & "FROM tbRepair b " & "WHERE a.Madv=b.CustomerID  AND "
        If dtpNgay.Text <> "" Then
            GenSQL("cast(convert(char(10),b.Create_date,101)as datetime)", Kieukitu.Ngaythang, "<=", "AND", Format(Me.dtpNgay.DateTime, "MM/dd/yyyy"), "", Sql1)
        End If
        ' The base text ends in "AND ", so cutting four characters drops it when no date is set.
        ' With a date, the cut relies on GenSQL leaving the same four-character tail.
        Sql1 = Mid$(Sql1, 1, Len(Sql1) - 4)

        ' Sums Quydoi only for rows with Loaiphieu=1 and Huy=0 whose DM_thu_chi entry has congno=1
        ' and BH=1.
        Sql3 = "SELECT Sum(Quydoi)" & "FROM Phieu_thu_chi b inner join DM_thu_chi d on b.matc=d.matc" & " where d.congno=1 and d.BH=1 " & _
        " and a.Madv=b.Madv " & " and Loaiphieu=1 AND Huy=0 AND "
        If dtpNgay.Text <> "" Then
            GenSQL("cast(convert(char(10),b.Ngay,101)as datetime)", Kieukitu.Ngaythang, "<=", "AND", Format(Me.dtpNgay.DateTime, "MM/dd/yyyy"), "", Sql3)
        End If
        Sql3 = Mid$(Sql3, 1, Len(Sql3) - 4)

        ' Sql1 and Sql3 are embedded several times. Tonno is recomputed as Tongno minus Tongtra,
        ' e.g. 5,000,000 - 3,200,000 = 1,800,000. The WHERE keeps only customers whose Sql1 total
        ' is nonzero.
        Sql = "Select Tenvt,Madv,TenDv,isnull(Hanmucno,0) as Hanmucno, isnull((" & Sql1 & "),0) as Tongno," & "isnull((" & Sql3 & "),0) as Tongtra, isnull((" & Sql1 & "),0) - (isnull((" & Sql3 & "),0))  as Tonno" _
            & " from Don_vi a where "
        Sql = Sql & "isnull((" & Sql1 & "),0)<>0"
        ' An empty cmbdon_vi means all customers; F2 or Delete in that combo resets it to empty.
        If cmbdon_vi.EditValue <> "" Then
            Sql = Sql & " AND "
            GenSQL("a.Madv", Kieukitu.Text, "=", "AND", Me.cmbdon_vi.EditValue, "", Sql)
            Sql = Mid$(Sql, 1, Len(Sql) - 4)
        End If
        dtbCongno = Load_DataTable(Sql, CnnKetoan)
        dtbCongno.Columns.Add("loai")
        For i As Integer = 0 To dtbCongno.Rows.Count - 1
            DT = New DataTable
            ' For each customer, selects non-cancelled slips with thanhtoan=0 and a nonzero
            ' ngaytt; ngay2 is ngay shifted by ngaytt. Single quotes in Madv are doubled before it
            ' is placed in the string.
            Sql = "select ngay,ngay+ngaytt as ngay2 from phieu_xuat_nhap where huy=0 and thanhtoan=0 and ngaytt <> 0 and madv='" & Replace(dtbCongno.Rows(i)("Madv").ToString(), "'", "''") & "'"
            DT = Load_DataTable(Sql, CnnKetoan)
            If DT.Rows.Count > 0 Then
                ' A customer whose Tonno is 0 gets loai 0 whatever its slips are.
                If dtbCongno.Rows(i)("Tonno") = 0 Then
                    dtbCongno.Rows(i)("loai") = 0
                Else
                    ' The scan stops at the first slip whose ngay2 has passed (loai 1) or is today
                    ' (loai 2). A future ngay2 sets 0 and the scan keeps looking. For example,
                    ' slips due tomorrow then yesterday give 0, then 1. There is no ORDER BY, so
                    ' which of a past slip or a today slip decides depends on the returned order.
                    For j As Long = 0 To DT.Rows.Count - 1
                        If Today.Date > DT.Rows(j)("ngay2") Then
                            dtbCongno.Rows(i)("loai") = 1
                            Exit For
                        ElseIf Today.Date = DT.Rows(j)("ngay2") Then
                            dtbCongno.Rows(i)("loai") = 2
                            Exit For
                        Else
                            dtbCongno.Rows(i)("loai") = 0
                        End If
                    Next
                End If
            Else
                dtbCongno.Rows(i)("loai") = 0
            End If
        Next
        dtbSelect = dtbCongno.Clone
        dtbSelect.Rows.Clear()
        ' On first load, or after the value is cleared, nothing is selected, so strFilter is set
        ' empty and the else branch shows every row.
        If Convert.ToString(Me.cmbLoai.EditValue) = "" Then
            strFilter = ""
        ElseIf Me.cmbLoai.EditValue = 1 Then
            strFilter = "Tonno>0"
        ElseIf Me.cmbLoai.EditValue = 2 Then
            strFilter = "Tonno<0"
        ElseIf Me.cmbLoai.EditValue = 3 Then
            strFilter = "Tonno=0"
        ElseIf Me.cmbLoai.EditValue = 4 Then
            strFilter = ""
        ElseIf Me.cmbLoai.EditValue = 5 Then
            strFilter = "Tonno<>0"
        End If


        ' Filtered rows are copied into dtbSelect sorted by Madv descending, while the unfiltered
        ' branch binds dtbCongno in query order.
        If strFilter <> "" Then
            DRs = dtbCongno.Select(strFilter, "Madv Desc")
            For Each DR In DRs
                dtbSelect.ImportRow(DR)
            Next
            grdCong_no.DataSource = dtbSelect
            dtvCongno = dtbSelect.DefaultView
            For i As Short = 0 To dtbSelect.Rows.Count - 1
                ' Rows with Madv "253" stay visible in the grid but are left out of the totals and
                ' of m.
                If dtbSelect.Rows(i).Item("Madv") <> "253" Then ' Khong lay san bay
                    Tongno = Tongno + dtbSelect.Rows(i).Item("Tongno")
                    Tongtra = Tongtra + dtbSelect.Rows(i).Item("Tongtra")
                    Tongton = Tongton + dtbSelect.Rows(i).Item("Tonno")
                    m = m + 1
                End If
            Next i
        Else
            grdCong_no.DataSource = dtbCongno
            dtvCongno = dtbCongno.DefaultView
            For i As Short = 0 To dtbCongno.Rows.Count - 1
                If dtbCongno.Rows(i).Item("Madv") <> "253" Then ' Khong lay san bay
                    Tongno = Tongno + dtbCongno.Rows(i).Item("Tongno")
                    Tongtra = Tongtra + dtbCongno.Rows(i).Item("Tongtra")
                    Tongton = Tongton + dtbCongno.Rows(i).Item("Tonno")
                    m = m + 1
                End If
            Next i
        End If
        ' Under the en-US culture, 1234567 shows as 1,234,567, and a zero total shows as an empty
        ' string because "###,###" has no required digits.
        Me.TextTongno.Text = Format(Val(Tongno), "###,###")
        Me.TextTongtra.Text = Format(Val(Tongtra), "###,###")
        Me.TextTonno.Text = Format(Val(Tongton), "###,###")
        Me.TextTongKH.Text = m
        ' Come back to original setting
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnIn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click

    End Sub

    Private Sub grdCong_no_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCong_no.DoubleClick

    End Sub

    ''' <summary>
    ''' Xetngay runs first so the date is clamped before the query uses it.
    ''' </summary>
    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Xetngay()
        Load_Data()
    End Sub

    Private Sub cmbdon_vi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdon_vi.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            cmbdon_vi.EditValue = ""
        End If
    End Sub

    Private Sub dtpNgay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpNgay.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            dtpNgay.EditValue = ""
        End If
    End Sub

    Private Sub cmbLoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLoai.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            cmbLoai.EditValue = ""
        End If
    End Sub

    Private Sub cmbLoai_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLoai.KeyUp
        If e.KeyCode = Keys.Enter Then
            Xetngay()
            Load_Data()
            cmbdon_vi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to cmbLoai and reloads. The Enter handlers of cmbLoai and cmbdon_vi carry
    ''' the chain on to cmbdon_vi and then btnXem.
    ''' </summary>
    Private Sub dtpNgay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpNgay.KeyUp
        If e.KeyCode = Keys.Enter Then
            cmbLoai.Focus()
            Xetngay()
            Load_Data()
        End If
    End Sub

    ''' <summary>
    ''' Reads ngayketchuyen from the first row of ket_chuyen and raises the picker to that date when
    ''' the picker is empty or earlier. dt.Rows(0) throws if ket_chuyen returns no rows.
    ''' </summary>
    Private Sub Xetngay()
        Dim dt As DataTable
        Dim newDateString As Date
        dt = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        newDateString = dt.Rows(0)("ngayketchuyen")
        If dtpNgay.Text = "" Or dtpNgay.DateTime.Date < newDateString.Date Then
            dtpNgay.DateTime = newDateString.Date
        End If
    End Sub

    Private Sub cmbdon_vi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdon_vi.KeyUp
        If e.KeyCode = Keys.Enter Then
            Xetngay()
            Load_Data()
            Me.btnXem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Negative handles such as group rows have no DataRow, so they are skipped. Loai 1 draws red
    ''' text, loai 2 blue, and any other value keeps the default colour.
    ''' </summary>
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        If (e.RowHandle < 0) Then
            Return
        End If
        If (CType(GridView1.GetDataRow(e.RowHandle), DataRow).Item("loai") = 1) Then
            e.Appearance.ForeColor = Color.Red
        ElseIf (CType(GridView1.GetDataRow(e.RowHandle), DataRow).Item("loai") = 2) Then
            e.Appearance.ForeColor = Color.Blue
        End If
    End Sub
End Class

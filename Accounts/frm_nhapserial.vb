' Lets a user view, generate, pick and save serial numbers for one product (Masp) on one voucher
' (IDPhieuxuat), stored as rows of tbserial. The caller sets the public fields before the form
' shows. Load reads those fields to choose which grid loader fills GridControl1 and which columns
' can be edited. Save reads the same fields again to choose between inserting, updating, replacing
' or deleting tbserial rows, with checks first on most paths. Rows with b_loai = 1 form a pool
' that b_loai = 0 rows draw from, and the pool row's b_tt flag marks whether it is taken.
Imports Connection._db
Imports Common.MdlCommon
Imports DevExpress.XtraEditors
Public Class frm_nhapserial
    Public IDPhieuxuat As Integer
    Public Masp As String
    ''' <summary>
    ''' Sets the mode. True works on pool rows (b_loai = 1) and allows generation. False works on
    ''' b_loai = 0 rows picked from or typed against the pool.
    ''' </summary>
    Public b_loai As Boolean
    ''' <summary>
    ''' Copied into SpinEdit1 on load. check_soluong_xuat reads the spinner, not this field, so
    ''' later edits to the spinner count.
    ''' </summary>
    Public soluong As Double
    ''' <summary>
    ''' When True, Load lists every serial on the voucher, and save deletes them and frees their
    ''' pool rows.
    ''' </summary>
    Public b_xoa As Boolean = False
    ''' <summary>
    ''' Filled by load_serial as a comma-terminated list such as "A1,A2,". It is empty when no
    ''' serial text exists.
    ''' </summary>
    Public Serial As String = ""


    ''' <summary>
    ''' Only in b_loai mode, fills the serial column with consecutive numbers from the start value
    ''' in txtbd. txtbd.Text + i adds numerically because one operand is a number, so a start of 100
    ''' gives rows 0, 1 and 2 the serials 100, 101 and 102.
    ''' </summary>
    Private Sub btngen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngen.Click
        Dim dr As DataRow
        If b_loai = True Then
            ' A non-numeric start value makes this test false and leaves the grid untouched.
            If IsNumeric(txtbd.Text) <> "0" Then
                For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                    dr = GridView1.GetDataRow(i)
                    dr("serial") = txtbd.Text + i
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' load_serial runs first so Serial reflects stored data even if nothing is saved. tb only
    ''' tells whether the voucher already holds rows for this product. That, together with b_xoa and
    ''' b_loai, picks the loader: b_xoa gives loaddata4; b_loai with rows gives loaddata1 and
    ''' disables generation; b_loai without rows gives loaddata; otherwise rows give loaddata3 and
    ''' no rows give loaddata2, with CheckEdit1 offered.
    ''' </summary>
    Private Sub frm_nhapserial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_serial()
        Dim sql As String = "Select * from tbserial where idphieuxn='" & IDPhieuxuat & "' and masp ='" & SqlText(Masp) & "' "
        Dim tb As New DataTable
        tb = Load_DataTable(sql, CnnKetoan)
        SpinEdit1.Value = soluong
        If b_xoa = False Then
            ' With b_loai = 0 and rows already saved, CheckEdit1 is hidden and GridColumn2 is
            ' locked, so the stored-procedure path cannot be switched on.
            If Not b_loai Then
                If tb.Rows.Count > 0 Then
                    loaddata3()
                    CheckEdit1.Visible = False
                    GridColumn2.OptionsColumn.AllowEdit = False
                    GridColumn2.OptionsColumn.AllowFocus = False
                Else
                    loaddata2()
                    CheckEdit1.Visible = True
                    ' Matches CheckEdit1_CheckedChanged: GridColumn2 is editable only while the
                    ' box is ticked.
                    If Not CheckEdit1.Checked Then
                        GridColumn2.OptionsColumn.AllowEdit = False
                        GridColumn2.OptionsColumn.AllowFocus = False
                    Else
                        GridColumn2.OptionsColumn.AllowEdit = True
                    End If

                End If
            Else
                GridColumn5.OptionsColumn.AllowEdit = False
                If tb.Rows.Count > 0 Then
                    txtbd.Enabled = False
                    btngen.Enabled = False
                    loaddata1()
                Else
                    loaddata()
                End If
            End If
        Else
            loaddata4()
            CheckEdit1.Visible = False
            GridColumn2.OptionsColumn.AllowEdit = False
            GridColumn2.OptionsColumn.AllowFocus = False
        End If
    End Sub
    ''' <summary>
    ''' Picks sp_XuatSerial when CheckEdit1 is ticked and sp_NhapSerial otherwise, passing the
    ''' voucher ID and product code to either. btnluu later reads ID, masp and serial from the
    ''' result rows.
    ''' </summary>
    Private Sub loaddata()
        Dim cmd As New SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim tb As New DataTable
        cmd.Connection = CnnKetoan
        If CheckEdit1.Checked = True Then
            cmd.CommandText = "sp_XuatSerial"
        Else
            cmd.CommandText = "sp_NhapSerial"
        End If
        cmd.CommandType = CommandType.StoredProcedure
        Dim para As New SqlClient.SqlParameter
        para.ParameterName = "@IDsophieu"
        ' Sent as a 64-bit integer; widening the Integer cannot lose its value.
        para.DbType = DbType.Int64
        para.Direction = ParameterDirection.Input
        para.Value = IDPhieuxuat
        cmd.Parameters.Add(para)
        Dim para1 As New SqlClient.SqlParameter
        para1.ParameterName = "@ma"
        para1.DbType = DbType.String
        para1.Direction = ParameterDirection.Input
        para1.Value = Masp
        cmd.Parameters.Add(para1)

        da = New SqlClient.SqlDataAdapter(cmd)
        da.Fill(tb)
        ' Columns.Add with only a name creates a String column, so the numbers 1, 2, 3 are stored
        ' as text. Adding it after the fill means the result must not already contain a column
        ' named stt, or Add throws.
        tb.Columns.Add("stt")
        For i As Long = 0 To tb.Rows.Count - 1 Step 1
            tb.Rows(i).Item("stt") = i + 1
        Next
        GridControl1.DataSource = tb

    End Sub
    ''' <summary>
    ''' Shows the rows saved for this voucher and product, with chon taken from b_tt. btnluu's
    ''' b_loai update path rewrites only rows whose chon is False.
    ''' </summary>
    Private Sub loaddata1()
        Dim tb As New DataTable
        Dim sql As String = "select tbserial.ID,tbserial.masp,tensp,serial,b_tt as chon from tbserial inner join san_pham on tbserial.masp= san_pham.masp where Idphieuxn='" & IDPhieuxuat & "' and tbserial.masp='" & SqlText(Masp) & "' "
        tb = Load_DataTable(sql, CnnKetoan)
        tb.Columns.Add("stt")
        For i As Long = 0 To tb.Rows.Count - 1 Step 1
            tb.Rows(i).Item("stt") = i + 1
        Next
        GridControl1.DataSource = tb
    End Sub
    ''' <summary>
    ''' Lists untaken pool rows (b_loai = 1, b_tt = 0) for the product, all unticked. The voucher is
    ''' not filtered, so these rows may belong to any voucher.
    ''' </summary>
    Private Sub loaddata2()
        Dim tb As New DataTable
        Dim sql As String = "select tbserial.ID,tbserial.masp,tensp,serial,cast(0 as bit) as chon from tbserial inner join san_pham on tbserial.masp= san_pham.masp where  tbserial.masp='" & SqlText(Masp) & "' and b_tt = 0 and b_loai=1 "

        tb = Load_DataTable(sql, CnnKetoan)
        tb.Columns.Add("stt")
        For i As Long = 0 To tb.Rows.Count - 1 Step 1
            tb.Rows(i).Item("stt") = i + 1
        Next
        GridControl1.DataSource = tb
    End Sub

    ''' <summary>
    ''' UNION ALL of this voucher's saved rows, ticked, and the untaken pool rows, unticked.
    ''' Reopening therefore shows the current selection next to what is still free.
    ''' </summary>
    Private Sub loaddata3()
        Dim tb As New DataTable
        Dim sql As String = "select tbserial.ID,tbserial.masp,tensp,serial,cast(1 as bit) as chon from tbserial inner join san_pham on tbserial.masp= san_pham.masp where Idphieuxn='" & IDPhieuxuat & "' and tbserial.masp='" & SqlText(Masp) & "'  union all select tbserial.ID,tbserial.masp,tensp,serial,cast(0 as bit) as chon from tbserial inner join san_pham on tbserial.masp= san_pham.masp where  tbserial.masp='" & SqlText(Masp) & "' and b_tt = 0 and b_loai=1 "

        tb = Load_DataTable(sql, CnnKetoan)
        tb.Columns.Add("stt")
        For i As Long = 0 To tb.Rows.Count - 1 Step 1
            tb.Rows(i).Item("stt") = i + 1
        Next
        GridControl1.DataSource = tb
    End Sub
    Private Sub loaddata4()
        Dim tb As New DataTable
        ' Lists every tbserial row on the voucher, of any product and either b_loai, all ticked.
        ' This matches mydelete, which also ignores the product.
        Dim sql As String = "select tbserial.ID,tbserial.masp,tensp,serial,cast(1 as bit) as chon from tbserial inner join san_pham on tbserial.masp= san_pham.masp where Idphieuxn='" & IDPhieuxuat & "' "
        tb = Load_DataTable(sql, CnnKetoan)
        tb.Columns.Add("stt")
        For i As Long = 0 To tb.Rows.Count - 1 Step 1
            tb.Rows(i).Item("stt") = i + 1
        Next
        GridControl1.DataSource = tb
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal: a'b becomes a''b.
    ''' Convert.ToString turns Nothing or DBNull into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Adds one tbserial row for the current voucher. loai is written to b_loai: 1 for pool rows, 0
    ''' for picked rows.
    ''' </summary>
    Private Sub myinsert(ByVal masp As String, ByVal serial As String, ByVal loai As Integer)
        Dim sql As String = "insert into tbserial(idphieuxn,masp,serial,b_loai)values('" & IDPhieuxuat & "','" & SqlText(masp) & "','" & SqlText(serial) & "','" & loai & "')"
        Command_Exc(sql, CnnKetoan)
    End Sub
    ''' <summary>
    ''' Rewrites only the serial text of the row with this ID.
    ''' </summary>
    Private Sub myupdate(ByVal serial As String, ByVal ID As Integer)
        Dim sql As String = "update tbserial set serial='" & SqlText(serial) & "' where ID ='" & ID & "'"
        Command_Exc(sql, CnnKetoan)
    End Sub
    Private Sub mydelete()
        ' Removes rows of the voucher for all products, not only Masp.
        Dim sql As String = "delete tbserial  where IDphieuxn ='" & IDPhieuxuat & "'"
        Command_Exc(sql, CnnKetoan)
    End Sub
    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' tb only decides whether this voucher already has rows for the product, which selects update
    ''' or insert. Validation runs before any write. The first problem ends the method with Exit
    ''' Sub, which also skips the ghichu refresh at the end.
    ''' </summary>
    Private Sub btnluu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnluu.Click
        Dim dr, dr1 As DataRow
        Dim sql As String = "Select * from tbserial where idphieuxn='" & IDPhieuxuat & "' and masp ='" & SqlText(Masp) & "'"
        Dim tb As New DataTable
        tb = Load_DataTable(sql, CnnKetoan)
        If b_xoa = False Then
            If b_loai Then
                If tb.Rows.Count > 0 Then
                    Try
                        ' Compares every pair of grid rows, so n rows cost n(n-1)/2 comparisons,
                        ' and empty serials may repeat. Any exception raised in this scan is
                        ' swallowed and the save continues.
                        For i As Integer = 0 To GridView1.RowCount - 2 Step 1
                            dr = GridView1.GetDataRow(i)
                            For j As Integer = i + 1 To GridView1.RowCount - 1 Step 1
                                dr1 = GridView1.GetDataRow(j)
                                If dr("serial") = dr1("serial") AndAlso dr("serial") <> "" Then
                                    MsgBox("Có serial trùng nhau!")
                                    Exit Sub
                                End If
                            Next
                        Next
                    Catch ex As Exception

                    End Try
                    Try
                        For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                            dr = GridView1.GetDataRow(i)
                            ' check_serial_nhap looks for another active pool row with this
                            ' serial. The row's own ID is excluded so that an unchanged saved
                            ' serial does not clash with itself.
                            If check_serial_nhap(dr("serial"), dr("ID")) Then
                                MsgBox("Serial " & dr("serial") & " đã được sử dụng." & vbNewLine & "Bạn không được sử dụng lại")
                                Exit Sub
                            End If

                        Next
                        For k As Integer = 0 To GridView1.RowCount - 1 Step 1
                            dr = GridView1.GetDataRow(k)
                            ' Rows that loaddata1 marked as taken (b_tt true) keep their serial;
                            ' only free rows are rewritten.
                            If dr("Chon") = False Then
                                myupdate(dr("serial"), dr("ID"))
                            End If
                        Next
                        MsgBox("Cập nhật thành công")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                Else

                    Try
                        ' Same checks as above, but the grid came from the stored procedure, so
                        ' every row is inserted as a new pool row with b_loai = 1.
                        For i As Integer = 0 To GridView1.RowCount - 2 Step 1
                            dr = GridView1.GetDataRow(i)
                            For j As Integer = i + 1 To GridView1.RowCount - 1 Step 1
                                dr1 = GridView1.GetDataRow(j)
                                If dr("serial") = dr1("serial") AndAlso dr("serial") <> "" Then
                                    MsgBox("Có serial trùng nhau!")
                                    Exit Sub
                                End If
                            Next
                        Next
                    Catch ex As Exception

                    End Try
                    Try
                        For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                            dr = GridView1.GetDataRow(i)
                            If check_serial_nhap(dr("serial"), dr("ID")) Then
                                MsgBox("Serial " & dr("serial") & " đã được sử dụng." & vbNewLine & "Bạn không được sử dụng lại")
                                Exit Sub
                            End If

                        Next
                        For k As Integer = 0 To GridView1.RowCount - 1 Step 1
                            dr = GridView1.GetDataRow(k)
                            myinsert(dr("masp"), dr("serial"), 1)
                        Next
                        MsgBox("Cập nhật thành công")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                End If
            Else
                ' With b_loai = 0 and CheckEdit1 ticked, serials are typed in GridColumn2 and
                ' checked against other b_loai = 0 rows through check_serial_xuat. Existing rows
                ' are updated by ID; otherwise all rows are inserted with loai 0.
                If CheckEdit1.Checked = True Then
                    If tb.Rows.Count > 0 Then
                        Try
                            For i As Integer = 0 To GridView1.RowCount - 2 Step 1
                                dr = GridView1.GetDataRow(i)
                                For j As Integer = i + 1 To GridView1.RowCount - 1 Step 1
                                    dr1 = GridView1.GetDataRow(j)
                                    If dr("serial") = dr1("serial") AndAlso dr("serial") <> "" Then
                                        MsgBox("Có serial trùng nhau!")
                                        Exit Sub
                                    End If
                                Next
                            Next
                        Catch ex As Exception

                        End Try
                        Try
                            For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                                dr = GridView1.GetDataRow(i)
                                If check_serial_xuat(dr("serial"), dr("ID")) Then
                                    MsgBox("Serial " & dr("serial") & " đã được sử dụng." & vbNewLine & "Bạn không được sử dụng lại")
                                    Exit Sub
                                End If

                            Next
                            For k As Integer = 0 To GridView1.RowCount - 1 Step 1
                                dr = GridView1.GetDataRow(k)
                                myupdate(dr("serial"), dr("ID"))
                            Next
                            MsgBox("Cập nhật thành công")
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    Else

                        Try
                            For i As Integer = 0 To GridView1.RowCount - 2 Step 1
                                dr = GridView1.GetDataRow(i)
                                For j As Integer = i + 1 To GridView1.RowCount - 1 Step 1
                                    dr1 = GridView1.GetDataRow(j)
                                    If dr("serial") = dr1("serial") AndAlso dr("serial") <> "" Then
                                        MsgBox("Có serial trùng nhau!")
                                        Exit Sub
                                    End If
                                Next
                            Next
                        Catch ex As Exception

                        End Try
                        Try
                            For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                                dr = GridView1.GetDataRow(i)
                                If check_serial_xuat(dr("serial"), dr("ID")) Then
                                    MsgBox("Serial " & dr("serial") & " đã được sử dụng." & vbNewLine & "Bạn không được sử dụng lại")
                                    Exit Sub
                                End If

                            Next
                            For k As Integer = 0 To GridView1.RowCount - 1 Step 1
                                dr = GridView1.GetDataRow(k)
                                myinsert(dr("masp"), dr("serial"), 0)
                            Next
                            MsgBox("Cập nhật thành công")
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End If
                Else
                    ' Without the box, the user ticks pool rows. Ticking more rows than SpinEdit1
                    ' only shows a message and saves nothing, yet the method still falls through
                    ' to the ghichu refresh below.
                    If check_soluong_xuat() Then
                        MsgBox("Số lượng chọn serial nhiều hơn SL cần xuất" & vbNewLine & "Bạn cần kiểm tra lại")
                    Else
                        If tb.Rows.Count > 0 Then
                            ' Deletes the earlier picks for this voucher and product first, so the
                            ' save replaces the selection instead of adding to it.
                            Command_Exc("delete tbserial  where IDphieuxn ='" & IDPhieuxuat & "' and masp='" & SqlText(Masp) & "'", CnnKetoan)
                            For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                                dr = GridView1.GetDataRow(i)
                                If dr("chon") = True Then
                                    myinsert(dr("masp"), dr("serial"), 0)
                                End If
                                ' Sets b_tt on each listed serial's pool row to match its tick, so
                                ' unticking frees the serial for other vouchers. The match uses
                                ' the serial text, not the ID, so every pool row carrying that
                                ' serial changes.
                                Dim sqlup As String = "Update tbserial set b_tt =" & IIf(dr("chon") = True, 1, 0) & " where serial='" & SqlText(dr("serial")) & "' and b_loai=1"
                                Command_Exc(sqlup, CnnKetoan)
                            Next

                        Else
                            For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                                dr = GridView1.GetDataRow(i)
                                If dr("chon") = True Then
                                    myinsert(dr("masp"), dr("serial"), 0)
                                End If
                                Dim sqlup As String = "Update tbserial set b_tt =" & IIf(dr("chon") = True, 1, 0) & " where serial='" & SqlText(dr("serial")) & "' and b_loai=1"
                                Command_Exc(sqlup, CnnKetoan)

                            Next
                        End If
                        MsgBox("Cập nhật thành công")
                    End If
                End If
            End If
        Else
            ' Delete mode removes the voucher's rows, then clears b_tt on the pool row of each
            ' listed serial so loaddata2 offers those serials again.
            mydelete()
            For k As Integer = 0 To GridView1.RowCount - 1 Step 1
                dr = GridView1.GetDataRow(k)
                Dim up As String = "Update tbserial set b_tt = 0 where serial='" & SqlText(dr("serial")) & "' and b_loai=1"
                Command_Exc(up, CnnKetoan)
            Next
        End If
        ' Cleared first because load_serial leaves Serial untouched when no tbserial rows remain.
        ' The rebuilt list is then copied into chi_tiet_pxn.ghichu for this voucher and product.
        Serial = ""
        load_serial()
        Dim sqlUpdate_chitiet As String = "Update chi_tiet_pxn set ghichu=N'" & SqlText(Serial) & "' where IDsophieu=" & IDPhieuxuat & " and masp='" & SqlText(Masp) & "'"
        Command_Exc(sqlUpdate_chitiet, CnnKetoan)
    End Sub
    ''' <summary>
    ''' Returns True when another pool row (b_loai = 1, b_huy = 0) has the same non-empty serial and
    ''' a different ID. It returns False whenever b_loai is False, so it only matters on the b_loai
    ''' paths.
    ''' </summary>
    Private Function check_serial_nhap(ByVal serial As String, ByVal ID As Integer) As Boolean
        check_serial_nhap = False
        If b_loai Then
            Dim tb As New DataTable
            Dim sql As String = "select t.serial from tbserial as t where b_huy=0 and b_loai=1 and t.serial<>'' and t.serial='" & SqlText(serial) & "' and t.ID <> '" & ID & "'"
            tb = Load_DataTable(sql, CnnKetoan)
            If tb.Rows.Count > 0 AndAlso tb.Rows(0).Item("serial") IsNot DBNull.Value Then
                check_serial_nhap = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Same test against issue rows (b_loai = 0). Returns False when b_loai is set.
    ''' </summary>
    Private Function check_serial_xuat(ByVal serial As String, ByVal ID As Integer) As Boolean
        check_serial_xuat = False

        If Not b_loai Then
            Dim tb As New DataTable
            ' Only b_loai = 0 rows are searched, so a serial that exists in the pool does not
            ' count as a clash here.
            Dim sql As String = "select t.serial from tbserial as t where b_huy=0 and b_loai=0 and t.serial<>'' and t.serial='" & SqlText(serial) & "' and t.ID <> '" & ID & "'"
            tb = Load_DataTable(sql, CnnKetoan)
            If tb.Rows.Count > 0 AndAlso tb.Rows(0).Item("serial") IsNot DBNull.Value Then
                check_serial_xuat = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Counts ticked grid rows and returns True when they exceed SpinEdit1.Value. For example, 4
    ''' ticks against 3 fails, while 3 ticks against 3 passes. It returns False whenever b_loai is
    ''' True.
    ''' </summary>
    Private Function check_soluong_xuat() As Boolean
        check_soluong_xuat = False
        Dim sl As Integer = 0
        If Not b_loai Then
            Dim dr As DataRow
            For i As Integer = 0 To GridView1.RowCount - 1 Step 1
                dr = GridView1.GetDataRow(i)
                If dr("chon") = True Then
                    sl += 1
                End If
            Next
            If sl > SpinEdit1.Value Then
                check_soluong_xuat = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Ticking switches to the sp_XuatSerial result, because loaddata reads the now-ticked box, and
    ''' makes GridColumn2 typeable. Unticking returns to the untaken pool list. Either switch binds
    ''' a new table, so unsaved grid edits are dropped.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked Then
            loaddata()
            GridColumn2.OptionsColumn.AllowEdit = True
            GridColumn2.OptionsColumn.AllowFocus = True
        Else
            GridColumn2.OptionsColumn.AllowEdit = False
            loaddata2()

        End If
    End Sub
    ''' <summary>
    ''' Returns the first run of digits as an Integer: i marks the first digit and k the first
    ''' non-digit after it, or the length. For "AB123C", i = 2 and k = 5, so Mid(ChuoiSo, 3, 3)
    ''' gives 123; for "X45", k stays 3 and the result is 45. With no digit, i stays -1 and Mid gets
    ''' start 0, which throws ArgumentException.
    ''' </summary>
    Function TachSo(ByVal ChuoiSo As String) As Integer
        Dim i, k, m As Integer
        i = -1
        k = Len(ChuoiSo)
        For m = 0 To Len(ChuoiSo) - 1
            If i = -1 Then
                If IsNumeric(ChuoiSo.Chars(m)) Then
                    i = m
                    Continue For
                End If
            Else
                If Not IsNumeric(ChuoiSo.Chars(m)) Then
                    k = m
                    Exit For
                End If
            End If
        Next
        TachSo = CInt(Mid(ChuoiSo, i + 1, k - i))

    End Function
    Private Sub load_serial()
        Dim sql As String = ""
        Dim tb As New DataTable
        ' FOR XML PATH('') joins each non-empty serial of this voucher, product and mode with a
        ' trailing comma, so A1 and A2 give "A1,A2,". DISTINCT folds the identical per-row results
        ' into one row.
        sql = "SELECT DISTINCT (SELECT s1.serial +','  FROM tbserial s1 WHERE s1.masp=s2.MaSp and s1.serial<>'' and b_loai=" & IIf(b_loai, 1, 0) & " and s1.IDphieuxn=" & IDPhieuxuat & " and s1.masp='" & SqlText(Masp) & "' FOR XML PATH(''))[Serial] FROM tbserial s2 where s2.IDphieuxn=" & IDPhieuxuat & " and s2.masp='" & SqlText(Masp) & "' "
        tb = Load_DataTable(sql, CnnKetoan)
        ' With no rows, Serial keeps its old value. With rows but no matching serial text, the
        ' subquery yields NULL and Serial becomes empty.
        If tb.Rows.Count > 0 Then
            If tb.Rows(0).Item(0) IsNot DBNull.Value Then
                Serial = tb.Rows(0).Item(0)
            Else
                Serial = ""
            End If

        End If
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' Enter moves focus one row down, so serials can be typed down a column from the keyboard.
        If e.KeyCode = Keys.Enter Then
            Dim in11 As Integer = GridView1.FocusedRowHandle
            GridView1.FocusedRowHandle = in11 + 1
        End If
    End Sub

    Private Sub GridView1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.LostFocus

    End Sub
End Class

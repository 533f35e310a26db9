' Looks up a scanned barcode or serial and shows its stock, warranty and repair status. Loaddata
' sends the barcode, unit, customer and note boxes to the sp_thongtin_serial stored procedure and
' binds the rows to the grid, where rows with an empty masp get a running number and are painted
' red on silver. getngayxuat stores the issue date in date_xuat, getInfo adds the product's
' warranty months to that date, and kiemtra_ttsp reads the latest non-cancelled slip to describe
' where the item is now. laythongtin puts the barcode, without leading zeros, into the mavach
' field that the SQL lookups share, then runs Loaddata, getInfo and kiemtra_ttsp in that order.
Imports Common.CommonFuncs
Imports Common.MdlCommon
Imports System.Data.SqlClient
Public Class frm_BHthongtinsanpham
    Dim mavach As String
    ''' <summary>
    ''' date_xuat is set only by getngayxuat and read by getInfo, so until getngayxuat finds a date
    ''' it keeps the default Date value and getInfo reports the warranty as expired.
    ''' </summary>
    Dim date_bh, date_xuat As Date
    Private Sub Loaddata()
        Dim i As Integer

        Dim com As New SqlClient.SqlCommand
        Dim para_mavach As New SqlClient.SqlParameter
        Dim para_donvi As SqlClient.SqlParameter
        Dim para_nguoigd As SqlClient.SqlParameter
        Dim para_tel_dv As New SqlClient.SqlParameter

        Dim adapter As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        com.Connection = CnnKetoan
        com.CommandText = "sp_thongtin_serial"
        com.CommandType = CommandType.StoredProcedure

        'khai bao cac tham so  
        '----------------------------------------
        para_mavach.ParameterName = "@serial"
        para_mavach.DbType = DbType.String
        para_mavach.Direction = ParameterDirection.Input
        ' Loaddata reads the raw textbox, not the zero-stripped mavach, so "00123" is sent to the
        ' procedure as typed.
        para_mavach.Value = txtmavach.Text
        com.Parameters.Add(para_mavach)
        '----------------------------------------
        para_donvi = New SqlClient.SqlParameter
        para_donvi.ParameterName = "@donvi"
        para_donvi.DbType = DbType.String
        para_donvi.Direction = ParameterDirection.Input
        para_donvi.Value = txtdonvi.Text
        com.Parameters.Add(para_donvi)
        '-----------------------------------------
        para_nguoigd = New SqlClient.SqlParameter
        para_nguoigd.ParameterName = "@khachhang"
        para_nguoigd.DbType = DbType.String
        para_nguoigd.Direction = ParameterDirection.Input
        para_nguoigd.Value = txtnguoigd.Text
        com.Parameters.Add(para_nguoigd)
        '------------------------------------------
        para_tel_dv.ParameterName = "@tel_dv"
        para_tel_dv.DbType = DbType.String
        para_tel_dv.Direction = ParameterDirection.Input
        para_tel_dv.Value = txtghichu.Text
        com.Parameters.Add(para_tel_dv)

        '-----------------------------------------------------
        adapter = New SqlClient.SqlDataAdapter(com)
        adapter.Fill(dt)

        ' The column is added without a type, so it holds text. Only rows whose masp is empty are
        ' numbered, and the numbers follow each other: masp values "", "A1", "" give stt 1, blank,
        ' 2.
        dt.Columns.Add("stt")
        Dim sott As Int16 = 0
        For i = 0 To dt.Rows.Count - 1
            If (dt.Rows(i)("masp") = "") Then
                sott = sott + 1
                dt.Rows(i)("stt") = sott
            End If

        Next
        GridControl1.DataSource = dt
    End Sub
    Private Sub frm_thongtinsanpham_hientai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtmavach.Focus()
    End Sub
    Private Sub getInfo()
        Dim bh As String
        Dim sttrs As String
        ' Single quotes are doubled so the barcode stays one SQL string literal. Only the first
        ' row's bh is used.
        sttrs = "select s.bh from san_pham as s inner join tb_phieuxuatnhap_bacode as t on s.masp=t.masp where t.barcode='" & mavach.Replace("'", "''") & "'"
        Dim dt1 As DataTable = New DataTable
        dt1 = Load_DataTable(sttrs, CnnKetoan)
        If dt1.Rows.Count > 0 Then
            If Not dt1.Rows(0)("bh") Is DBNull.Value Then
                bh = dt1.Rows(0)("bh")

            End If
            Try

                date_bh = date_xuat.AddMonths(Convert.ToDouble(bh))
            Catch ex As Exception
                date_bh = date_xuat.AddMonths(0)
            End Try
            ' The check is strictly earlier than today, so a warranty ending today still shows as
            ' valid.
            If date_bh < Date.Today Then
                txtbh.Text = "Sản phẩm đã hết hạn bảo hành"
            Else
                txtbh.Text = "Sản phẩm được bảo hành đến: " & date_bh.ToString("dd/MM/yyyy")
            End If
        End If
    End Sub
    Private Function getngayxuat() As Boolean
        Dim stt As String
        ' Only slips with huy=0 and loaiphieu=0 are searched, and the first row's ngay becomes
        ' date_xuat. A null ngay keeps the previous date but still returns True.
        stt = "select ngay from phieu_xuat_nhap as p inner join tb_phieuxuatnhap_bacode as t on p.idphieuxn=t.sophieu where huy=0 and p.loaiphieu=0 and t.barcode='" & mavach.Replace("'", "''") & "'"
        Dim dt2 As DataTable = New DataTable
        dt2 = Load_DataTable(stt, CnnKetoan)
        If dt2.Rows.Count > 0 Then
            If Not dt2.Rows(0)("ngay") Is DBNull.Value Then
                date_xuat = dt2.Rows(0)("ngay")
            End If
            Return True
        Else
            MsgBox("Không tìm thấy thông tin xuất hàng")
            Return False
        End If
    End Function
    Private Sub kiemtra_ttsp(ByVal mavach_ As String)
        Dim str As String
        Dim dt3 As DataTable = New DataTable
        ' The subquery takes the highest sophieu among the barcode's non-cancelled slips. The
        ' outer query returns every row for this barcode on that slip.
        str = "select loaiphieu from view_thongtinbaohanh where sophieu=(select max(sophieu)from view_thongtinbaohanh where barcode='" & mavach_.Replace("'", "''") & "' and huy=0) and barcode='" & mavach_.Replace("'", "''") & "' "
        dt3 = Load_DataTable(str, CnnKetoan)
        If dt3.Rows.Count > 0 Then
            ' When the latest slip holds the barcode two or more times, txtttsp keeps its previous
            ' text.
            If dt3.Rows.Count >= 2 Then
            Else
                ' A null loaiphieu also leaves txtttsp unchanged. Values other than 0 to 3 report
                ' that no warranty information was found.
                If Not dt3.Rows(0)("loaiphieu") Is DBNull.Value Then
                    If dt3.Rows(0)("loaiphieu") = 0 Then
                        txtttsp.Text = "Sản phẩm đang được bảo hành tại công ty"
                    ElseIf dt3.Rows(0)("loaiphieu") = 1 Then
                        txtttsp.Text = "Sản phẩm đang được gửi bảo hành tại hãng"
                    ElseIf dt3.Rows(0)("loaiphieu") = 2 Then
                        txtttsp.Text = "Sản phẩm đã bảo hành xong tại hãng. Hiện trong kho bảo hành chờ giao lại cho khách hàng"
                    ElseIf dt3.Rows(0)("loaiphieu") = 3 Then
                        txtttsp.Text = "Sản phẩm đã bảo hành xong và giao lại cho khách hàng"
                    Else
                        txtttsp.Text = "Không tìm thấy thông tin bảo hành"
                    End If
                End If
            End If
        Else
            txtttsp.Text = "Sản phẩm chưa tham gia bảo hành"

        End If
    End Sub
    Private Sub laythongtin()
        Dim i As Int16 = 0
        mavach = txtmavach.Text.Trim
        ' i never changes, so each pass removes the first character while it is "0". The loop
        ' stops while one character is left, so "00123" becomes "123" and "000" becomes "0".
        While (i < mavach.Length - 1)

            If mavach.Substring(i, 1) = "0" Then
                mavach = mavach.Substring(1)
            Else
                Exit While
            End If
        End While
        ' Any exception from the three lookups is swallowed, and the box is still cleared and
        ' refocused for the next scan.
        Try
            If mavach <> "" Then
                Loaddata()
                getInfo()
                kiemtra_ttsp(mavach)
            End If
        Catch ex As Exception

        End Try

        txtmavach.Text = ""
        txtmavach.Focus()
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Only the grid is refreshed here. The warranty and status boxes are not updated.
        Loaddata()
    End Sub
    Private Sub txtmavach_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmavach.KeyUp
        If e.KeyCode = Keys.Enter Then
            Loaddata()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    Private Sub GridView1_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        ' Negative row handles have no DataRow behind them, so GetDataRow is only called for data
        ' rows.
        If e.RowHandle <= -1 Then Return
        If GridView1.GetDataRow(e.RowHandle)("masp") = "" Then
            e.Appearance.ForeColor = Color.Red
            e.Appearance.BackColor = Color.Silver
        End If

    End Sub


End Class

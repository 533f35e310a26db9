' Handles edits in the slip's line-item grid and the lookups behind them: choosing a product fills
' its BH text and unit price, changing quantity can clamp it to stock, and each relevant edit
' recomputes Thanhtien and the form totals. The unit price comes from the Ton_kho table for the
' warehouse selected in CmbKhohang. Which price column is read depends on blnLoaiphieu, on
' cmbLoai_xuat and, for some export slips, on the Capkh level of the unit in scbodvi. Totals and
' form clearing are handed to clsFrmPhieuXN, which receives the whole form.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports VBReport
Imports Common.Common
Imports Common.Language
Imports DataAccess
Partial Public Class frmPhieuXN
    Inherits Accounts.frm_base

    ''' <summary>
    ''' Runs after every committed cell edit and works in a fixed order: first the product check and
    ''' BH, then the stock re-check, then the price, then the quantity clamp, then Thanhtien, and
    ''' last the totals. Each step reads values written by the steps before it.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, _
                        ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) _
                        Handles GridView1.CellValueChanged
        Dim row As System.Data.DataRow = GridView1.GetDataRow(e.RowHandle.ToString)
        ' A product code that is already used on another line is blanked, so BH is then looked up
        ' for an empty code and usually comes back as "".
        If e.Column.FieldName = "Masp" Then
            If Not Check_san_pham(row("Masp"), e.RowHandle) Then
                row("Masp") = ""
            End If
            row("BH") = LayBH(row("Masp"))
        End If
        ' This only applies to an existing line whose ID is found in dtv_PreCTPXN with a different
        ' product than before. For such a line the quantity is checked against stock again for the
        ' new product, and Thanhtien is rebuilt.
        If blnType = False And e.Column.FieldName = "Masp" And blnLoaiphieu = False Then
            Dim rowid As Int32 = GetRowPos(dtv_PreCTPXN, "ID", row("ID"))
            If rowid >= 0 Then
                If dtv_PreCTPXN(rowid)("Masp") <> row("Masp") Then
                    If _TonKhoDuong Then
                        row("Soluong") = Check_Ton(CmbKhohang.EditValue, row("Masp"), row("Soluong"), DtpNgay.DateTime)
                    End If
                    If IsNumeric(row("Soluong")) And IsNumeric(row("Dongia")) Then
                        row("Thanhtien") = row("Soluong") * row("Dongia")
                    End If
                End If
            End If
        End If

        ' For slips where blnLoaiphieu is False, the price column depends on cmbLoai_xuat. For
        ' anything other than XBL, it also depends on the Capkh of the unit chosen in scbodvi.
        ' Capkh 1 to 5 map to the five congty functions, 6 and 7 to the two daily functions, and
        ' any other value falls back to chech_gia.
        If e.Column.FieldName = "Masp" And blnLoaiphieu = False Then
            If cmbLoai_xuat.EditValue = "XBL" Then
                row("Dongia") = chech_gia(row("Masp"), row("Dongia"))
            Else
                Dim dtSp As New DataTable
                Dim strSql As String = "Select Capkh from don_vi Where madv = '" & Replace(scbodvi.EditValue & "", "'", "''") & "'"
                ' When no unit is selected, the price is left as it was. When the unit code
                ' matches no don_vi row, the warning is shown and the price is also left
                ' unchanged.
                If scbodvi.EditValue <> "" Then
                    dtSp = Load_DataTable(strSql, CnnKetoan)
                    If dtSp.Rows.Count > 0 Then
                        If dtSp.Rows(0)("Capkh") = 1 Then
                            row("Dongia") = chech_gia_Congty1(row("Masp"), row("Dongia"))
                        ElseIf dtSp.Rows(0)("Capkh") = 2 Then
                            row("Dongia") = chech_gia_congty2(row("Masp"), row("Dongia"))
                        ElseIf dtSp.Rows(0)("Capkh") = 3 Then
                            row("Dongia") = chech_gia_congty3(row("Masp"), row("Dongia"))
                        ElseIf dtSp.Rows(0)("Capkh") = 4 Then
                            row("Dongia") = chech_gia_congty4(row("Masp"), row("Dongia"))
                        ElseIf dtSp.Rows(0)("Capkh") = 5 Then
                            row("Dongia") = chech_gia_congty5(row("Masp"), row("Dongia"))
                        ElseIf dtSp.Rows(0)("Capkh") = 6 Then
                            row("Dongia") = chech_gia_Dailynoithanh(row("Masp"), row("Dongia"))
                        ElseIf dtSp.Rows(0)("Capkh") = 7 Then
                            row("Dongia") = chech_gia_dailytinh(row("Masp"), row("Dongia"))
                        Else
                            row("Dongia") = chech_gia(row("Masp"), row("Dongia"))
                        End If
                    Else
                        MsgBox("Bạn cần chọn đơn vị trước", MsgBoxStyle.Critical, "BRATEREL...")
                    End If
                End If
            End If
        End If

        ' For slips where blnLoaiphieu is True, an NL slip takes the same price as chech_gia.
        ' Other slips ask the database function through chech_gia_nhap, passing ID_Max.
        If e.Column.FieldName = "Masp" And blnLoaiphieu = True Then
            If cmbLoai_xuat.EditValue = "NL" Then
                row("Dongia") = chech_gia(row("Masp"), row("Dongia"))
            Else
                row("Dongia") = chech_gia_nhap(row("Masp"), ID_Max)
            End If
        End If


        ' When _TonKhoDuong is set, Check_Ton may replace the typed quantity with a different
        ' value, and the Thanhtien step below then uses the replaced quantity.
        If e.Column.FieldName = "Soluong" And blnLoaiphieu = False Then
            If _TonKhoDuong Then
                row("Soluong") = Check_Ton(CmbKhohang.EditValue, row("Masp"), row("Soluong"), DtpNgay.DateTime)
            End If
        End If

        ' Thanhtien is simply quantity times price; VAT and Trietkhau only trigger the
        ' recalculation and are not part of it. For example, Soluong 3 with Dongia 150000 gives
        ' 450000. If either value is not numeric, the old Thanhtien stays.
        If e.Column.FieldName = "Masp" Or e.Column.FieldName = "Soluong" Or e.Column.FieldName = "Dongia" Or e.Column.FieldName = "VAT" Or e.Column.FieldName = "Trietkhau" Then
            If IsNumeric(row("Soluong")) And IsNumeric(row("Dongia")) Then
                row("Thanhtien") = row("Soluong") * row("Dongia")
            End If
        End If
        Try
            For i As Int16 = 0 To GridView1.RowCount - 2
                row("Thanhtien") = row("Soluong") * row("Dongia")
            Next
        Catch ex As Exception

        End Try

        ' The row is committed before TongUSD so that the totals read the values just written.
        GridView1.UpdateCurrentRow()
        TongUSD()


    End Sub
    ''' <summary>
    ''' Returns Chietkhau from the first Ton_kho row for this product and warehouse, or 0 when there
    ''' is no such row.
    ''' </summary>
    Private Function TYLE_CHIETKHAU(ByVal Masp As String, ByVal Makho As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        Dim strsql As String
        strsql = "Select Chietkhau from ton_kho  WHERE Masp =N'" & Replace(Masp, "'", "''") & "' AND Makho  = '" & Replace(Makho, "'", "''") & "'"
        dtCT = Load_DataTable(strsql, CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            Return dtCT.Rows(0)("Chietkhau")
        Else
            Return 0

        End If
    End Function
    ''' <summary>
    ''' Because the query uses isnull(Max(...),0), it returns the largest Giabankhachle among
    ''' matching Ton_kho rows for the product in the selected warehouse, or 0 when none match. The
    ''' seven functions that follow work the same way, each on its own column.
    ''' </summary>
    Private Function chech_gia(ByVal Masp As String, ByVal Giaban As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabankhachle),0) as Giabankhachle from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia = dtCT.Rows(0)("Giabankhachle")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_Congty1(ByVal Masp As String, ByVal Giabanbuon As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabancongtycap1),0) as Giabancongtycap1 from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_Congty1 = dtCT.Rows(0)("Giabancongtycap1")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_congty2(ByVal Masp As String, ByVal Giadaily As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabancongtycap2),0) as Giabancongtycap2 from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_congty2 = dtCT.Rows(0)("Giabancongtycap2")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_congty3(ByVal Masp As String, ByVal Giahuyen As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabancongtycap3),0) as Giabancongtycap3 from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_congty3 = dtCT.Rows(0)("Giabancongtycap3")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_congty4(ByVal Masp As String, ByVal Giahuyen As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabancongtycap4),0) as Giabancongtycap4 from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_congty4 = dtCT.Rows(0)("Giabancongtycap4")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_congty5(ByVal Masp As String, ByVal Giahuyen As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabancongtycap5),0) as Giabancongtycap5  from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_congty5 = dtCT.Rows(0)("Giabancongtycap5")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_Dailynoithanh(ByVal Masp As String, ByVal Giahuyen As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabandailynoithanh),0) as Giabandailynoithanh from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_Dailynoithanh = dtCT.Rows(0)("Giabandailynoithanh")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    Private Function chech_gia_dailytinh(ByVal Masp As String, ByVal Giahuyen As String) As Double
        Dim dtCT As New DataTable
        Dim CTSdt As Object = New Object
        dtCT = Load_DataTable("Select isnull(Max(Giabandailytinh),0) as Giabandailytinh  from Ton_kho WHERE Masp =N'" & Replace(Masp, "'", "''") & "' and makho='" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            chech_gia_dailytinh = dtCT.Rows(0)("Giabandailytinh")
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
    ''' <summary>
    ''' Builds a call to dbo.fn_Dongia with the product, the slip date, the warehouse and the given
    ''' ID, and returns its Dongia, or 0 when the query yields no row.
    ''' </summary>
    Private Function chech_gia_nhap(ByVal Masp As String, ByVal ID As Int32) As Double
        Dim dtCT As New DataTable
        ' The date is turned into text by plain concatenation, so the thread culture is first set
        ' to en-US with an MM/dd/yyyy short date pattern. This setting stays in effect on the
        ' calling thread after the function returns.
        Dim ci As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim CTSdt As Object = New Object
        Dim strsql As String
        strsql &= "Select dbo.fn_Dongia('" & Replace(Masp, "'", "''") & "','" & DtpNgay.DateTime & "','" & Replace(CmbKhohang.EditValue & "", "'", "''") & "'," & ID & ") as Dongia "
        dtCT = Load_DataTable(strsql, CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            Return dtCT.Rows(0)("Dongia")
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Looks up TenBH through the product's BH code, joining Bao_hanh and san_pham on BH=mabh. It
    ''' returns "" when the product or its code has no match.
    ''' </summary>
    Private Function LayBH(ByVal Masp As String) As String
        Dim dtCT As DataTable = Load_DataTable("Select isnull(TenBH,'') as TenBH from Bao_hanh left join san_pham on BH=mabh WHERE Masp =N'" & Replace(Masp, "'", "''") & "'", CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            Return dtCT.Rows(0)("TenBH")
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Hands the recalculation of the form totals to clsFrmPhieuXN.GetUSDTotal, passing this form.
    ''' </summary>
    Private Sub TongUSD()
        Dim clsXuatnhap As New clsFrmPhieuXN
        clsXuatnhap.GetUSDTotal(Me)
        clsXuatnhap = Nothing
    End Sub
    ''' <summary>
    ''' Goes through every grid row except the last one. It returns False when all of those rows are
    ''' KhuyenMai. Otherwise it returns True only when the Thanhtien of the non-KhuyenMai rows adds
    ''' up to 0. For example, with RowCount 4, one KhuyenMai row and two rows at 0 the result is
    ''' True; with those two rows at 200 and 300, the sum is 500 and the result is False.
    ''' </summary>
    Public Function checkTotal() As Boolean
        Dim count As Int32 = 0
        Dim _money As Double = 0
        For i As Int32 = 0 To GridView1.RowCount - 2
            Dim row As DataRowView = GridView1.GetRow(i)
            If row("KhuyenMai") = True Then
                count += 1
            End If
            If row("KhuyenMai") = False Then
                If IsNumeric(row("Thanhtien")) Then
                    _money += Val(row("Thanhtien"))
                End If
            End If
        Next
        If count = GridView1.RowCount - 1 Then
            Return False
        Else
            If _money = 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' The three clear methods each create a clsFrmPhieuXN and pass this form to its matching clear
    ''' routine.
    ''' </summary>
    Public Sub FormClear()
        Dim clsXuatnhap As New clsFrmPhieuXN
        clsXuatnhap.frmXuatnhapClear(Me)
        clsXuatnhap = Nothing
    End Sub
    Public Sub FormClear_XBL()
        Dim clsXuatnhap As New clsFrmPhieuXN
        clsXuatnhap.frmXuatnhapClear_XBL(Me)
        clsXuatnhap = Nothing
    End Sub
    Public Sub FormClear_noibo()
        Dim clsXuatnhap As New clsFrmPhieuXN
        clsXuatnhap.frmClear_noibo(Me)
        clsXuatnhap = Nothing
    End Sub
    ''' <summary>
    ''' Returns False when some other row of dtvCTPXN already holds this product code. The edited
    ''' row is skipped by comparing row references, so re-entering a line's own code is allowed. An
    ''' empty grid always passes.
    ''' </summary>
    Private Function Check_san_pham(ByVal Masp As String, ByVal rowid As Int32) As Boolean
        If GridView1.RowCount = 0 Then Return True

        For i As Int32 = 0 To dtvCTPXN.Count - 1

            If dtvCTPXN(i)("Masp") & "" = Masp And dtvCTPXN(i).Row IsNot GridView1.GetDataRow(rowid) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Returns the quantity that may be issued for a product in a warehouse: either the requested
    ''' amount, or the available stock with a warning when the request is larger. When no Ton_kho
    ''' row exists, it shows a message and returns 0.
    ''' </summary>
    Private Function Check_Ton_kho(ByVal Makho As String, ByVal Masp As String, ByVal Soluong As String) As Double
        Dim dtCT As New DataTable
        Dim dtCT_re As New DataTable
        Dim CTSdt As Object = New Object
        Dim strsql As String
        strsql = "Select * from Ton_kho WHERE Makho=N'" & Replace(Makho, "'", "''") & "' AND Masp =N'" & Replace(Masp, "'", "''") & "'"
        dtCT = Load_DataTable(strsql, CnnKetoan)
        If dtCT.Rows.Count > 0 Then
            ' When IDPhieuxuat is set, the quantity this slip already holds for the product is
            ' added back to Toncuoi before comparing. For example, with Toncuoi 5 and 3 already on
            ' the slip, a request for 10 yields 8.
            If IDPhieuxuat <> 0 Then
                strsql = "SELECT * FROM Chi_Tiet_PXN WHERE IDSophieu =" & IDPhieuxuat & " AND Masp =N'" & Replace(Masp, "'", "''") & "'"
                dtCT_re = Load_DataTable(strsql, CnnKetoan)
                If dtCT_re.Rows.Count > 0 Then
                    If dtCT.Rows(0)("Toncuoi") + dtCT_re.Rows(0)("Soluong") >= Soluong Then
                        Check_Ton_kho = Soluong
                    Else
                        MsgBox("Số lượng mã: " & dtCT.Rows(0)("Masp") & " tồn kho không đủ để xuất", MsgBoxStyle.Critical)
                        Check_Ton_kho = (dtCT.Rows(0)("Toncuoi") + dtCT_re.Rows(0)("Soluong"))

                    End If
                Else
                    If dtCT.Rows(0)("Toncuoi") >= Soluong Then
                        Check_Ton_kho = Soluong
                    Else
                        MsgBox("Số lượng mã: " & dtCT.Rows(0)("Masp") & " tồn kho không đủ để xuất", MsgBoxStyle.Critical)
                        Check_Ton_kho = dtCT.Rows(0)("Toncuoi")

                    End If
                End If
            Else
                If dtCT.Rows(0)("Toncuoi") >= Soluong Then
                    Check_Ton_kho = Soluong
                Else
                    MsgBox("Số lượng mã: " & dtCT.Rows(0)("Masp") & " tồn kho không đủ để xuất", MsgBoxStyle.Critical)
                    Check_Ton_kho = dtCT.Rows(0)("Toncuoi")

                End If
            End If
        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function
End Class

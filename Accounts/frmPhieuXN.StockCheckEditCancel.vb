Imports System.Data.SqlClient

Partial Public Class frmPhieuXN
    Inherits frm_base

#Region "Ham - Thu tuc"

#Region "Kiem tra ton kho"

    ''' <summary>
    ''' Works out how much of the requested quantity can be issued from the warehouse on the given
    ''' date. It calls sp_checktonkho for the closing stock (Toncuoi). If the request fits, it
    ''' returns the request; if not, it shows a message and returns what is available. If the
    ''' procedure returns no row, it shows a message and never assigns a result, so the Double
    ''' default of 0 comes back.
    ''' </summary>
    Private Function Check_Ton(ByVal Makho As String, ByVal Masp As String, ByVal Soluong As String, ByVal ngay As Date) As Double
        Dim cmd As New SqlCommand
        Dim dta As SqlDataAdapter
        Dim dtbKhoTon As New DataTable
        Dim dtbCTPXNNhieuLan As DataTable
        Dim strhtml As String
        cmd.Connection = CnnKetoan

        ' The long timeout gives the stock procedure time to finish before the command gives up.
        cmd.CommandText = "sp_checktonkho"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 10000

        Dim p As SqlParameter = New SqlParameter()
        p.ParameterName = "@ngay"
        p.DbType = DbType.DateTime
        p.Direction = ParameterDirection.Input
        p.Value = ngay
        cmd.Parameters.Add(p)

        Dim param As New SqlParameter
        param.ParameterName = "@makho"
        param.DbType = DbType.String
        param.Direction = ParameterDirection.Input
        param.Value = Makho
        cmd.Parameters.Add(param)

        Dim param2 As New SqlParameter
        param2.ParameterName = "@masp"
        param2.DbType = DbType.String
        param2.Direction = ParameterDirection.Input
        param2.Value = Masp
        cmd.Parameters.Add(param2)

        dta = New SqlDataAdapter(cmd)
        dta.Fill(dtbKhoTon)

        Dim aa As Object
        aa = New Object
        If dtbKhoTon.Rows.Count > 0 Then
            ' A slip that is already saved (IDPhieuxuat not 0) has its own recorded quantity for
            ' this product added back to stock. Editing therefore does not count the slip's
            ' earlier issue against itself. For example, Toncuoi 5 plus 3 already on the slip
            ' makes 8 available: a request of 7 returns 7, and a request of 10 shows the message
            ' and returns 8.
            If IDPhieuxuat <> 0 Then
                strhtml = "SELECT ISNULL(sum(Soluong),0)  as Soluong FROM Chi_Tiet_PXN WHERE IDSophieu =" & IDPhieuxuat & " AND Masp =N'" & Replace(Masp, "'", "''") & "'"
                dtbCTPXNNhieuLan = Load_DataTable(strhtml, CnnKetoan)
                If dtbCTPXNNhieuLan.Rows.Count > 0 Then
                    ' Soluong is a String, so this comparison and the return below rely on
                    ' late-bound conversion to a number.
                    If dtbKhoTon.Rows(0).Item("Toncuoi") + dtbCTPXNNhieuLan.Rows(0).Item("Soluong") >= Soluong Then
                        Check_Ton = Soluong
                    Else
                        MsgBox("Số lượng mã: " & dtbKhoTon.Rows(0).Item("Masp") & " tồn kho không đủ để xuất", MsgBoxStyle.Critical)
                        Check_Ton = dtbKhoTon.Rows(0).Item("Toncuoi") + dtbCTPXNNhieuLan.Rows(0).Item("Soluong")
                    End If

                Else
                    If dtbKhoTon.Rows(0).Item("Toncuoi") >= Soluong Then
                        Check_Ton = Soluong
                    Else
                        MsgBox("Số lượng mã: " & dtbKhoTon.Rows(0).Item("Masp") & " tồn kho không đủ để xuất", MsgBoxStyle.Critical)
                        Check_Ton = dtbKhoTon.Rows(0).Item("Toncuoi")
                    End If
                End If
            Else

                If dtbKhoTon.Rows(0).Item("Toncuoi") >= Soluong Then
                    Check_Ton = Soluong
                Else
                    MsgBox("Số lượng mã: " & dtbKhoTon.Rows(0).Item("Masp") & " tồn kho không đủ để xuất", MsgBoxStyle.Critical)
                    Check_Ton = dtbKhoTon.Rows(0).Item("Toncuoi")
                End If

            End If

        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If
    End Function

#End Region


    ''' <summary>
    ''' Runs when the source warehouse changes. It reloads the warehouse data when frmState is
    ''' False, refills the destination list without the chosen warehouse, and rebinds the grid to
    ''' the detail rows of the current slip.
    ''' </summary>
    Private Sub CmbKhohang_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbKhohang.EditValueChanged

        Dim LoaiXuat As String
        Dim TenKho As String
        Dim dtbCtpxnSua As DataTable
        Dim dtbTemp As DataTable
        Dim dtbTemp1 As DataTable
        Dim dtvTemp As DataView


        ' The designer connection is pointed at the same database as CnnKetoan before any adapter
        ' work.
        SqlConnection1.ConnectionString = CnnKetoan.ConnectionString

        dtbCtpxnSua = New DataTable
        dtbTemp = New DataTable
        dtbTemp1 = New DataTable
        dtvTemp = New DataView

        If frmState = False Then
            load_kho(dtpNgay.DateTime, CmbKhohang.EditValue)
        End If

        dtvCTPXN = DtsCtxn11.Tables(0).DefaultView
        ' Leaving out the selected warehouse stops a transfer from going to the warehouse it came
        ' from.
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang WHERE MaKho <>'" & CmbKhohang.EditValue & "' order by Tenkho", CbmKho, CnnKetoan, False)
        txtGhichu.Text = ""

        'load len gridview chi tiet phieu xu
        DtsCtxn11.Clear()
        SqlDataAdapter1.SelectCommand.CommandText = "SELECT * FROM Chi_Tiet_PXN WHERE IDSophieu=" & IDPhieuxuat & ""
        ' All four adapter commands share CnnKetoan, so a later Update writes to the same database
        ' the rows were read from.
        SqlDataAdapter1.SelectCommand.Connection = CnnKetoan
        SqlDataAdapter1.InsertCommand.Connection = CnnKetoan
        SqlDataAdapter1.UpdateCommand.Connection = CnnKetoan
        SqlDataAdapter1.DeleteCommand.Connection = CnnKetoan
        SqlDataAdapter1.Fill(DtsCtxn11)
        grdDinh_khoan.DataSource = DtsCtxn11.Tables(0)


    End Sub

    ''' <summary>
    ''' Opens the dropdown when the control gets focus, unless foundClick is set. In that case the
    ''' flag is reset and the popup is skipped this one time. The next two handlers follow the same
    ''' pattern.
    ''' </summary>
    Private Sub cmbLoai_xuat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLoai_xuat.GotFocus
        If foundClick = False Then
            sender.ShowPopup()
        Else
            foundClick = False
        End If

    End Sub

    Private Sub CmbKhohang_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKhohang.GotFocus
        If foundClick = False Then
            CmbKhohang.ShowPopup()
        Else
            foundClick = False
        End If
    End Sub

    Private Sub CbmKho_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbmKho.GotFocus
        If foundClick = False Then
            CbmKho.ShowPopup()
        Else
            foundClick = False
        End If
    End Sub

    ''' <summary>
    ''' Reformats the exchange rate or settlement amount when it loses focus, but only if the text
    ''' is numeric.
    ''' </summary>
    Private Sub txtTygia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuyet_toan.LostFocus, txtTygia.LostFocus
        If sender Is txtTygia Then
            If IsNumeric(txtTygia.EditValue) = True Then
                ' Commas are stripped first because Val stops at the first comma, so Val("1,234")
                ' would give 1. After stripping, "1,234.5" becomes 1234.5 and is shown again as
                ' "1,234.5". The count of -1 replaces every comma.
                txtTygia.EditValue = Replace(txtTygia.EditValue, ",", "", , -1)


                txtTygia.EditValue = Format(Val(txtTygia.Text), "###,###.##")
            End If
        Else
            If IsNumeric(txtQuyet_toan.EditValue) = True Then
                txtQuyet_toan.EditValue = Replace(txtQuyet_toan.EditValue, ",", "", , -1)


                ' The settlement amount keeps up to four decimals, while the exchange rate keeps
                ' two.
                txtQuyet_toan.EditValue = Format(Val(txtQuyet_toan.EditValue), "###,###.####")
            End If
        End If

    End Sub


    ''' <summary>
    ''' Changes the labels and fields to fit the issue type.
    ''' </summary>
    Private Sub cmbLoai_xuat_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoai_xuat.EditValueChanged
        BoQuaDK = True
        ' For XNB, a slip that is already saved shows only one warehouse and turns off Edit. A new
        ' slip shows both source and destination warehouses.
        If cmbLoai_xuat.EditValue = "XNB" Then
            If IDPhieuxuat <> 0 Then


                Label8.Text = "Kho hàng"
                Label3.Visible = False
                CbmKho.Visible = False
                btnSua.Enabled = False

            Else
                Label3.Text = "Đến kho"
                Label8.Text = "Từ kho"
                Label3.Visible = True
                CbmKho.Visible = True


            End If

        Else
            Label8.Text = "Kho hàng"
            Label3.Visible = False
            CbmKho.Visible = False
            txtGhichu.Text = ""


        End If

        ' For TTC, TC and NL, payment terms are turned on with default term "07", nothing paid,
        ' and the whole settlement still owed. For every other type the term is "00" and the
        ' amount is treated as fully paid.
        If cmbLoai_xuat.EditValue = "TTC" Or cmbLoai_xuat.EditValue = "TC" Or cmbLoai_xuat.EditValue = "NL" Then
            cmbNgayTT.Enabled = True
            Load_ComboBox("SELECT Ma,Songay From Thoi_gian_TT order by Songay", cmbNgayTT, CnnKetoan, False)
            cmbNgayTT.EditValue = "07"
            txtTienTt.Enabled = True
            txtTienTt.Text = "0"
            txtConNo.Text = txtQuyet_toan.Text
        Else
            cmbNgayTT.Enabled = False
            Load_ComboBox("SELECT Ma,Songay From Thoi_gian_TT order by Songay", cmbNgayTT, CnnKetoan, False)
            cmbNgayTT.EditValue = "00"
            txtTienTt.Enabled = False
            txtTienTt.Text = txtQuyet_toan.Text
            txtConNo.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Puts the form into edit mode. It enables the input groups and grid, and turns off the print
    ''' buttons so nothing is printed mid-edit.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Ctrl_Enable(Me, Kieu.Sua)
        isload = False

        grdDinh_khoan.Enabled = True
        txtGhichu.Enabled = True

        btnIn.Enabled = False
        btnInCongNo.Enabled = False
        btninsrl.Enabled = False

        btnInVat.Enabled = False
        CmbNVBH.Enabled = False
        GroupBH.Enabled = True
        GroupBox2.Enabled = True
        GroupBox4.Enabled = True
        GroupBox1.Enabled = False
        btnInBill.Enabled = False


        ' An XBL slip cannot change its type while being edited.
        If cmbLoai_xuat.EditValue = "XBL" Then
            cmbLoai_xuat.Enabled = False
        Else
            cmbLoai_xuat.Enabled = True

        End If
        blnType = False
        StypeSUA = True
        GROUMAVACH.Enabled = True
        scbodvi.Focus()


        ' Called last, after blnType and StypeSUA have been set for editing.
        Pre_CTPXNLLoad()
    End Sub

    ''' <summary>
    ''' Cancels the edit: it clears the form through clsFrmPhieuXN, then reloads the slip's detail
    ''' rows from the database. Unsaved grid changes are thrown away and the error marks are
    ''' cleared.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Dim obj As New clsFrmPhieuXN
        obj.frmXuatnhapClear(Me)
        obj.DonotSave(Me)

        DtsCtxn11.Clear()
        SqlDataAdapter1.SelectCommand.CommandText = "SELECT * FROM Chi_Tiet_PXN WHERE IDSophieu=" & IDPhieuxuat & ""
        SqlDataAdapter1.Fill(DtsCtxn11)
        grdDinh_khoan.DataSource = DtsCtxn11.Tables(0)

        ErrPro.Clear()

    End Sub
#End Region


End Class

' Shows stock rows for a warehouse and lets the user edit and save their selling prices. Each row
' joins stock to product, product group and warranty. Load fills the warehouse and group pickers,
' then loaddata binds all stock and selects the first warehouse. Changing either picker reruns the
' query, filtered by warehouse and optionally by group, into the shared dtbsp table. The grid and
' the print report both read that table. The save button writes each grid row's eight price
' columns back to Ton_kho for the chosen warehouse.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.SqlClient
Imports System.Globalization
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports System.Drawing.Printing
Imports System.Drawing
Imports Braterel
Public Class frmTonkhodauky_banle
    ''' <summary>
    ''' Stays False until Load finishes, so cmbnhom_EditValueChanged skips the reloads fired while
    ''' the pickers are being filled.
    ''' </summary>
    Dim Flag As Boolean = False
    Dim Ngay As Date
    Dim style As Boolean
    ''' <summary>
    ''' Holds the table most recently bound to Lsv, and btnin_Click hands it to the report, so
    ''' printing reflects the current filter.
    ''' </summary>
    Dim dtbsp As New DataTable
    Dim foundclick As Boolean = True
    Private Sub frmTonkhodauky_banle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The closing-stock column uses the application-wide number format rather than a format
        ' fixed in the designer.
        GridView1.Columns("Toncuoi").DisplayFormat.FormatString = GetFormatNumber()
        Load_ComboBox("Select makho,Tenkho from kho_hang order by tenkho", cmbkho, CnnKetoan, False)
        Load_ComboBox("Select manhom,Tennhom from nhom_SP order by Tennhom", cmbnhom, CnnKetoan, False)
        loaddata()
        Flag = True
    End Sub
    Private Sub loaddata()
        Dim dts As New DataTable
        ' When _TenNhom_TenSp is on, the tensp column becomes the group name, a space, then the
        ' product name. Rows are sorted by closing stock, largest first.
        dtbsp = Load_DataTable("select b.tenbh,san_pham.donvt,San_pham.Masp,San_pham.Manhom,Nhom_SP.TenNhom," + IIf(_TenNhom_TenSp, "Nhom_SP.TenNhom + ' ' +", "") + " San_pham.tensp tensp,Ton_kho.Toncuoi,Ton_kho.Dongia,Ton_kho.id,Ton_kho.Giabandailynoithanh,Ton_kho.Giabandailytinh,Ton_kho.Giabancongtycap1,Ton_kho.Giabancongtycap2,Ton_kho.Giabancongtycap3,Ton_kho.Giabancongtycap4,Ton_kho.Giabancongtycap5,Ton_kho.Giabankhachle from Ton_kho INNER JOIN San_pham ON Ton_kho.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom left join bao_hanh b on San_pham.bh=b.mabh order by ton_kho.toncuoi desc", CnnKetoan)
        Lsv.DataSource = dtbsp
        ' dtbsp is reused here for the one-row warehouse lookup. Setting cmbkho.EditValue below
        ' raises cmbkho_EditValueChanged, which reloads dtbsp with stock for that warehouse only.
        dtbsp = Load_DataTable("SElect top 1 makho from kho_hang ", CnnKetoan)
        If dtbsp.Rows.Count > 0 Then
            cmbkho.EditValue = dtbsp.Rows(0)("makho")
        End If
    End Sub


    Private Sub cmbnhom_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbnhom.EditValueChanged
        If Flag = True Then
            ' A warehouse is required. An empty group adds no group condition, so clearing the
            ' group shows all groups in that warehouse.
            If cmbkho.EditValue <> "" Then
                ' Single quotes are doubled so picker values stay inside their SQL string
                ' literals. For example, a code of A'1 becomes 'A''1'.
                dtbsp = Load_DataTable("select b.tenbh,san_pham.donvt,San_pham.Masp,San_pham.Manhom,Nhom_SP.TenNhom," + IIf(_TenNhom_TenSp, "Nhom_SP.TenNhom + ' ' +", "") + " San_pham.tensp tensp,Ton_kho.Toncuoi,Ton_kho.Dongia,Ton_kho.id,Ton_kho.Giabandailynoithanh,Ton_kho.Giabandailytinh,Ton_kho.Giabancongtycap1,Ton_kho.Giabancongtycap2,Ton_kho.Giabancongtycap3,Ton_kho.Giabancongtycap4,Ton_kho.Giabancongtycap5,Ton_kho.Giabankhachle from Ton_kho INNER JOIN San_pham ON Ton_kho.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom left join bao_hanh b on San_pham.bh=b.mabh WHERE   Ton_kho.Makho ='" & Replace(cmbkho.EditValue & "", "'", "''") & "' " & IIf(cmbnhom.EditValue & "" = "", "", "AND San_pham.MaNhom ='" & Replace(cmbnhom.EditValue & "", "'", "''") & "'") & "   ", CnnKetoan)
                Lsv.DataSource = dtbsp
            Else
                MsgBox("Chưa chọn kho hàng nào!")

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False and blinks an error icon beside the warehouse picker when no warehouse text is
    ''' present. The save routine relies on this check so every UPDATE has a warehouse in its WHERE
    ''' clause.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Kiem_Tra = True
        If cmbkho.Text = "" Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = 1
            ErrPro.SetError(cmbkho, "Nhập vào kho nào?")
            ErrPro.SetIconAlignment(cmbkho, ErrorIconAlignment.MiddleRight)
        End If
    End Function

    Private Sub cmbkho_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbkho.EditValueChanged
        ' Unlike the group handler, this one has no Flag guard, so it also runs during Load when
        ' loaddata selects the first warehouse.
        If cmbnhom.EditValue <> "" Then

            dtbsp = Load_DataTable("select b.tenbh,san_pham.donvt,San_pham.Masp,San_pham.Manhom,Nhom_SP.TenNhom ," + IIf(_TenNhom_TenSp, "Nhom_SP.TenNhom + ' ' +", "") + " San_pham.tensp tensp,Ton_kho.Toncuoi,Ton_kho.Dongia,Ton_kho.id,Ton_kho.Giabandailynoithanh,Ton_kho.Giabandailytinh,Ton_kho.Giabancongtycap1,Ton_kho.Giabancongtycap2,Ton_kho.Giabancongtycap3,Ton_kho.Giabancongtycap4,Ton_kho.Giabancongtycap5,Ton_kho.Giabankhachle from Ton_kho INNER JOIN San_pham ON Ton_kho.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom left join bao_hanh b on San_pham.bh=b.mabh WHERE  Ton_kho.Makho ='" & Replace(cmbkho.EditValue & "", "'", "''") & "' AND San_pham.MaNhom ='" & Replace(cmbnhom.EditValue & "", "'", "''") & "' ", CnnKetoan)
            Lsv.DataSource = dtbsp
        Else
            dtbsp = Load_DataTable("select b.tenbh,san_pham.donvt,San_pham.Masp,San_pham.Manhom,Nhom_SP.TenNhom," + IIf(_TenNhom_TenSp, "Nhom_SP.TenNhom + ' ' +", "") + " San_pham.tensp tensp,Ton_kho.Toncuoi,Ton_kho.Dongia,Ton_kho.id,Ton_kho.Giabandailynoithanh,Ton_kho.Giabandailytinh,Ton_kho.Giabancongtycap1,Ton_kho.Giabancongtycap2,Ton_kho.Giabancongtycap3,Ton_kho.Giabancongtycap4,Ton_kho.Giabancongtycap5,Ton_kho.Giabankhachle from Ton_kho INNER JOIN San_pham ON Ton_kho.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom left join bao_hanh b on San_pham.bh=b.mabh WHERE   Ton_kho.Makho ='" & Replace(cmbkho.EditValue & "", "'", "''") & "' ", CnnKetoan)
            Lsv.DataSource = dtbsp
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' This local Flag hides the form-level field, so saving never changes the Load guard.
        Dim Flag As Boolean = Kiem_Tra()
        If Flag = True Then
            Dim sql As String
            Dim Giabanxuong, Giabandailynoithanh, Giabandailytinh, Giabancongtycap1, Giabancongtycap2, Giabancongtycap3, Giabancongtycap4, Giabancongtycap5 As Double
            Dim rep As Boolean
            Giabanxuong = 0
            Giabandailynoithanh = 0
            Giabandailytinh = 0
            Giabancongtycap1 = 0
            Giabancongtycap2 = 0
            Giabancongtycap3 = 0
            Giabancongtycap4 = 0
            Giabancongtycap5 = 0
            ' Walks the grid view's data rows, so the rows saved are the rows the view currently
            ' exposes, not necessarily every row in dtbsp.
            For i As Integer = 0 To GridView1.DataRowCount - 1
                ' Prices are reset to 0 for every row, so a null cell is saved as 0 instead of the
                ' previous row's value.
                Giabanxuong = 0
                Giabandailynoithanh = 0
                Giabandailytinh = 0
                Giabancongtycap1 = 0
                Giabancongtycap2 = 0
                Giabancongtycap3 = 0
                Giabancongtycap4 = 0
                Giabancongtycap5 = 0
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabankhachle"))
                If rep = True Then
                    ' The retail price column Giabankhachle is read into the variable Giabanxuong
                    ' and written back to Giabankhachle.
                    Giabanxuong = GridView1.GetDataRow(i)("Giabankhachle")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabandailynoithanh"))
                If rep = True Then
                    Giabandailynoithanh = GridView1.GetDataRow(i)("Giabandailynoithanh")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabandailytinh"))
                If rep = True Then
                    Giabandailytinh = GridView1.GetDataRow(i)("Giabandailytinh")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabancongtycap1"))
                If rep = True Then
                    Giabancongtycap1 = GridView1.GetDataRow(i)("Giabancongtycap1")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabancongtycap2"))
                If rep = True Then
                    Giabancongtycap2 = GridView1.GetDataRow(i)("Giabancongtycap2")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabancongtycap3"))
                If rep = True Then
                    Giabancongtycap3 = GridView1.GetDataRow(i)("Giabancongtycap3")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabancongtycap4"))
                If rep = True Then
                    Giabancongtycap4 = GridView1.GetDataRow(i)("Giabancongtycap4")
                End If
                rep = Not IsDBNull(GridView1.GetDataRow(i)("Giabancongtycap5"))
                If rep = True Then
                    Giabancongtycap5 = GridView1.GetDataRow(i)("Giabancongtycap5")
                End If

                ' Invariant culture keeps a dot as the decimal separator whatever the machine
                ' locale, so 12500.5 is sent as 12500.5 and not 12500,5. Each row becomes one
                ' UPDATE, matched on product code and the selected warehouse.
                sql = "Update Ton_kho SET Giabankhachle =" & Giabanxuong.ToString(CultureInfo.InvariantCulture) & ",Giabandailynoithanh =" & Giabandailynoithanh.ToString(CultureInfo.InvariantCulture) & ",Giabandailytinh =" & Giabandailytinh.ToString(CultureInfo.InvariantCulture) & ",Giabancongtycap1 =" & Giabancongtycap1.ToString(CultureInfo.InvariantCulture) & ",Giabancongtycap2 =" & Giabancongtycap2.ToString(CultureInfo.InvariantCulture) & ",Giabancongtycap3 =" & Giabancongtycap3.ToString(CultureInfo.InvariantCulture) & ",Giabancongtycap4 =" & Giabancongtycap4.ToString(CultureInfo.InvariantCulture) & ",Giabancongtycap5 =" & Giabancongtycap5.ToString(CultureInfo.InvariantCulture) & " WHERE  masp = '" & Replace(GridView1.GetDataRow(i)("masp") & "", "'", "''") & "' AND makho = '" & Replace(cmbkho.EditValue & "", "'", "''") & "' "
                Command_Exc(sql, CnnKetoan)
            Next
            MsgBox("Đã cập nhật xong!")
        End If

    End Sub

    Private Sub frmTonkhodauky_banle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Delete clears whichever lookup picker in GroupBox3 has focus. Clearing the group
            ' this way fires its change handler and drops the group filter.
            For Each ctl In GroupBox3.Controls
                If ctl.Focused = True Then
                    If TypeOf (ctl) Is DevExpress.XtraEditors.LookUpEdit Then
                        ctl.EditValue = ""
                    End If
                End If
            Next
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If btnin.Enabled Then btnin_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If SimpleButton4.Enabled Then SimpleButton4_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If SimpleButton3.Enabled Then
                SimpleButton3_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub btnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnin.Click

        ' The report gets the same DataTable instance that is bound to the grid, including any
        ' price edits not yet saved.
        Dim srp As New frmShowReport
        srp.strBC = frmShowReport.TenBc.baogiatonghop
        srp.dtb = dtbsp
        srp.Show()

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Exports the grid itself rather than dtbsp, so the preview follows the grid's visible
        ' columns, sorting and filtering.
        Dim link As New PrintableComponentLink(New PrintingSystem())
        link.Component = Me.Lsv

        ' Specify the link's paper kind.
        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        link.PaperKind = Printing.PaperKind.A4
        link.Landscape = False

        ' Build a document.
        link.CreateDocument()

        ' Look at its pages and content.
        link.ShowPreview()
    End Sub
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        ' Draws the title as a 500 by 35 brick with no page number (PageInfo.None). It is centred
        ' both ways, auto-widened and set in 17-point Arial.
        Dim pageInfoBrick As DevExpress.XtraPrinting.PageInfoBrick() = New DevExpress.XtraPrinting.PageInfoBrick(0) {}
        pageInfoBrick(0) = e.Graph.DrawPageInfo(PageInfo.None, "BẢNG GIÁ BÁN LẺ", Color.Black, New RectangleF(0, 0, 500, 35), BorderSide.None)

        Dim pib As DevExpress.XtraPrinting.PageInfoBrick() = pageInfoBrick
        With pib(0)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
            ' The cast to TextBrick is needed because the font is set on the TextBrick type rather
            ' than on PageInfoBrick's declared type.
            CType(pib(0), TextBrick).Font = New Font("Arial", 17)
        End With
    End Sub

    Private Sub cmbnhom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhom.KeyDown
        ' Clearing the group here raises cmbnhom_EditValueChanged, which reloads the warehouse's
        ' stock without a group filter.
        If cmbnhom.EditValue <> "" Then
            If e.KeyCode = Keys.Delete Then
                cmbnhom.EditValue = ""
            End If
        End If
    End Sub
End Class

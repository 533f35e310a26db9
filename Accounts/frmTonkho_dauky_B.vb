' Lets the user review and edit the opening stock quantity, unit price and VAT held in
' Ton_khoBackUp for one warehouse, optionally narrowed to one product group. The warehouse and
' group lookups each re-query the rows, and the result is held in dtbsp, which is both the grid's
' data source and what the save reads. Saving writes every ticked (TT) row back to Ton_khoBackUp
' by id, then copies its price into Ton_kho for the same product and warehouse. The grid can also
' be previewed for printing under a title header.
Imports System.Globalization
Imports DevExpress.XtraGrid.Views.Base
Public Class frmTonkho_dauky_B
    ''' <summary>
    ''' Stays False until the form load has finished, so that cmbnhom_EditValueChanged ignores group
    ''' changes made while the combos are being filled.
    ''' </summary>
    Dim Flag As Boolean = False
    Dim Ngay As Date
    Dim style As Boolean
    ''' <summary>
    ''' Holds the rows currently bound to the grid; each filter handler replaces it, and the save
    ''' loops read the ticked rows from it.
    ''' </summary>
    Dim dtbsp As New DataTable
    Private foundclick As Boolean = True
    Private Sub frmTonkhodauky_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Toncuoi and Dongia use the number format returned by GetFormatNumber.
        GridView1.Columns("Toncuoi").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("Dongia").DisplayFormat.FormatString = GetFormatNumber()
        Load_ComboBox("Select makho,Tenkho from kho_hang order by tenkho", cmbkho, CnnKetoan, False)
        Load_ComboBox("Select manhom,Tennhom from nhom_SP order by Tennhom", cmbnhom, CnnKetoan, False)
        loaddata()
        Flag = True
    End Sub
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal; for example, O'Ha
    ''' becomes O''Ha.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
    Private Sub loaddata()
        Dim dt As New DataTable
        ' TT is a bit column that starts at 0 and serves as the tick box marking rows to save.
        ' When _TenNhom_TenSp is True, tensp is the group name, a space, then the product name.
        dtbsp = Load_DataTable("select San_pham.Masp,TT=cast(0 as bit),San_pham.Manhom," _
                     & IIf(_TenNhom_TenSp = True, "Nhom_SP.TenNhom + ' ' +", "") _
                     & "San_pham.tensp as tensp,Ton_khoBackUp.Toncuoi,Ton_khoBackUp.Dongia,Ton_khoBackUp.Vat,Ton_khoBackUp.id from Ton_khoBackUp INNER JOIN San_pham ON Ton_khoBackUp.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom  ", CnnKetoan)
        GridControl1.DataSource = dtbsp

        ' dtbsp is reused here for a one-row warehouse list. Setting cmbkho.EditValue raises
        ' cmbkho_EditValueChanged, which puts the warehouse-filtered rows back into dtbsp and the
        ' grid.
        dtbsp = Load_DataTable("SElect top 1 makho from kho_hang ", CnnKetoan)
        If dtbsp.Rows.Count > 0 Then cmbkho.EditValue = dtbsp.Rows(0)("makho")
    End Sub
    Private Sub cmbnhom_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbnhom.EditValueChanged
        If Flag Then
            ' A group change is only applied once a warehouse is chosen. If the group is empty,
            ' the MaNhom condition is left out, so all groups of that warehouse are shown.
            If cmbkho.EditValue <> "" Then
                dtbsp = Load_DataTable("select San_pham.Masp,TT=cast(0 as bit),San_pham.Manhom," _
                         & IIf(_TenNhom_TenSp = True, "Nhom_SP.TenNhom + ' ' +", "") _
                         & " San_pham.tensp as tensp,Ton_khoBackUp.Toncuoi,Ton_khoBackUp.Dongia,Ton_khoBackUp.Vat,Ton_khoBackUp.id from Ton_khoBackUp INNER JOIN San_pham ON Ton_khoBackUp.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom WHERE   Ton_khoBackUp.Makho ='" & SqlText(cmbkho.EditValue) & "' " & IIf(cmbnhom.EditValue & "" = "", "", "AND San_pham.MaNhom ='" & SqlText(cmbnhom.EditValue) & "'"), CnnKetoan)
                GridControl1.DataSource = dtbsp
            Else : MsgBox("Chưa chọn kho hàng nào!")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns False and shows a blinking error icon beside cmbkho when no warehouse text is set;
    ''' otherwise it clears that icon.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim ok As Boolean = True
        '--------------------------------------------------------------------------------------
        If cmbkho.Text = "" Then
            ok = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(cmbkho, "Nhập vào kho nào?")
            ErrPro.SetIconAlignment(cmbkho, ErrorIconAlignment.MiddleRight)
        Else
            ErrPro.SetError(cmbkho, "")
        End If
        Return ok
    End Function

    Private Sub cmbkho_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbkho.EditValueChanged
        ' This handler does not check Flag, so it also runs during loaddata. It filters by both
        ' warehouse and group when a group is chosen, and by warehouse alone when none is.
        If cmbnhom.EditValue <> "" Then
            dtbsp = Load_DataTable("select San_pham.Masp,TT=cast(0 as bit),San_pham.Manhom," _
                   & IIf(_TenNhom_TenSp = True, "Nhom_SP.TenNhom + ' ' +", "") _
                   & " San_pham.tensp as tensp,Ton_khoBackUp.Toncuoi,Ton_khoBackUp.Dongia,Ton_khoBackUp.Vat,Ton_khoBackUp.id from Ton_khoBackUp INNER JOIN San_pham ON Ton_khoBackUp.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom WHERE  Ton_khoBackUp.Makho ='" & SqlText(cmbkho.EditValue) & "' AND San_pham.MaNhom ='" & SqlText(cmbnhom.EditValue) & "'", CnnKetoan)
            GridControl1.DataSource = dtbsp
        Else
            dtbsp = Load_DataTable("select San_pham.Masp,TT=cast(0 as bit),San_pham.Manhom," _
                    & IIf(_TenNhom_TenSp = True, "Nhom_SP.TenNhom + ' ' +", "") _
                    & " San_pham.tensp as tensp,Ton_khoBackUp.Toncuoi,Ton_khoBackUp.Dongia,Ton_khoBackUp.Vat,Ton_khoBackUp.id from Ton_khoBackUp INNER JOIN San_pham ON Ton_khoBackUp.Masp = San_pham.Masp INNER JOIN Nhom_SP ON San_pham.MaNhom = Nhom_SP.MaNhom WHERE   Ton_khoBackUp.Makho ='" & SqlText(cmbkho.EditValue) & "'", CnnKetoan)
            GridControl1.DataSource = dtbsp
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Dim d As Date
        Dim dt As DataTable
        ' The application culture is switched to en-US with a month/day/year short date. This
        ' makes d and the numbers print in that form when they are joined into the SQL text below.
        Dim US As New CultureInfo("en-US")
        Application.CurrentCulture = US
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' Only the first ket_chuyen row is used. If the table is empty, d is left unset and the
        ' ngay assignment is left out of sql1.
        dt = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        If dt.Rows.Count > 0 Then
            d = dt.Rows(0)("ngayketchuyen")
        End If
        Dim Sql As String
        If Kiem_Tra() Then
            For i As Integer = 0 To dtbsp.Rows.Count - 1
                If dtbsp.Rows(i)("TT") = True Then
                    ' The first pass updates the backup row by its id. The "0" written before VAT
                    ' makes an empty VAT value become 0.
                    Sql = "Update Ton_khoBackUp SET Toncuoi =" & dtbsp.Rows(i)("Toncuoi") & ", Dongia =" & dtbsp.Rows(i)("Dongia") & ", Vat =0" & dtbsp.Rows(i)("VAT") & " WHERE ID =" & dtbsp.Rows(i)("ID") & ""
                    Command_Exc(Sql, CnnKetoan)
                End If
            Next
            Dim sql1 As String
            ' The second pass runs only after every backup row has been written. It matches
            ' Ton_kho on product and warehouse, not on id.
            For i As Integer = 0 To dtbsp.Rows.Count - 1
                If dtbsp.Rows(i)("TT") = True Then
                    ' Only Ton_kho rows whose Ngay, with the time removed by style 101, is on or
                    ' before the server date, or is NULL, get the new price. Their Ngay is set to
                    ' the closing date when ket_chuyen has one.
                    sql1 = "Update Ton_kho SET  Dongia =" & dtbsp.Rows(i)("Dongia") & If(dt.Rows.Count > 0, ",ngay= '" & d & "'", "") & " WHERE  masp = '" & SqlText(dtbsp.Rows(i)("Masp")) & "' and makho = '" & SqlText(cmbkho.EditValue) & "'  and (cast(convert(char(10),Ngay,101)as datetime)<='" & NgaySVr() & "' or Ngay is NULL)"
                    Command_Exc(sql1, CnnKetoan)
                End If
            Next
            MsgBox("Đã cập nhật xong!")
        End If

    End Sub

    Private Sub frmTonkhodauky_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Delete clears only a focused LookUpEdit inside GroupBox3. For the warehouse or group
        ' lookup, that re-runs its filter handler.
        If e.KeyCode = Keys.Delete Then
            For Each ctrl As Object In GroupBox3.Controls
                If ctrl.Focused = True Then
                    If TypeOf (ctrl) Is DevExpress.XtraEditors.LookUpEdit Then
                        ctrl.EditValue = ""
                    End If
                End If
            Next
        End If
        ' Ctrl+S saves and Ctrl+F4 closes, each only while its button is enabled.
        If e.Control And e.KeyCode = Keys.S Then
            If SimpleButton4.Enabled = True Then SimpleButton4_Click(sender, e)
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.F4 Then
            If SimpleButton3.Enabled = True Then SimpleButton3_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub GridView1_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If e.Column.FieldName = "Toncuoi" Then
            ' An empty cell is stored as 0; other values keep what was entered.
            If IsDBNull(e.Value) OrElse Convert.ToString(e.Value) = String.Empty Then GridView1.GetDataRow(GridView1.FocusedRowHandle)("Toncuoi") = 0
        End If
    End Sub

#Region "Xuất ra Excel"
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The grid is printed through a new printing system on A4 portrait, and a preview is
        ' shown. Link_CreateMarginalHeaderArea adds the title to the page header.
        Dim Link As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        Link.Component = GridControl1
        AddHandler Link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        Link.PaperKind = System.Drawing.Printing.PaperKind.A4
        Link.Landscape = False
        Link.CreateDocument()
        Link.ShowPreview()
    End Sub
    Sub Link_CreateMarginalHeaderArea( _
   ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Dim pageInfoBrick As DevExpress.XtraPrinting.PageInfoBrick()
        ' The title is drawn as a page-info brick with PageInfo.None, so only the fixed text
        ' appears. It is centred in a 500 by 35 rectangle, and AutoWidth lets it widen to fit the
        ' 17-point font.
        pageInfoBrick = New DevExpress.XtraPrinting.PageInfoBrick(0) _
          {e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, _
         "BẢNG KÊ TỒN KHO ĐẦU KỲ", Color.Black, _
          New RectangleF(0, 0, 500, 35), DevExpress.XtraPrinting.BorderSide.None)}
        With pageInfoBrick(0)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
            .Font = New System.Drawing.Font("Arial", 17)
        End With
    End Sub
#End Region
End Class

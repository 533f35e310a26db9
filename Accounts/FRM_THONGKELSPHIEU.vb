' Looks up a slip number in one of two history tables and opens a detail form for the chosen
' result row. The XN_TC field is set from RadioButton1 on load and whenever it changes. It decides
' which table the search queries and which detail form a double-click creates. The search fills
' GridControl1. A double-click reads the focused row's SophieuLS value and shows the detail form
' as a form owned by this one.
Imports System.Globalization
Public Class FRM_THONGKELSPHIEU
    ''' <summary>
    ''' 0 selects LS_Phieu_Xuat_Nhap and FRM_THONGKELSPHIEU_CT; any other value selects
    ''' LS_Phieu_Thu_Chi and FRM_THONGKE_LSTC.
    ''' </summary>
    Public XN_TC As Int16
    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        Dim dtChung As New DataTable
        Dim sql As String

        If txtsophieu.Text.Trim = "" Then
            MessageBox.Show("Chưa nhập phiếu cần tìm", "Thông báo")
        Else
            ' The text goes unquoted into the WHERE clause, so only input that passes IsNumeric
            ' reaches the query.
            If IsNumeric(txtsophieu.Text.Trim) = True Then
                If XN_TC = 0 Then
                    ' Each query returns the table's own number as SophieuLS and the searched
                    ' number as Sophieu, newest first. This lets the double-click handler read
                    ' SophieuLS whichever table was searched.
                    sql = "SELECT sophieu [SophieuLS],[SophieuXN][Sophieu],[Loaiphieu],[Ngay],[Nguoinhap],[Ghichu]" _
                        & "FROM [LS_Phieu_Xuat_Nhap]where SophieuXN=" & txtsophieu.Text.Trim & " order by sophieu desc"
                Else
                    sql = "SELECT sophieu [SophieuLS],[Sophieuthuchi][Sophieu],[Loaiphieu],[Ngay],[Nguoinhap],[Ghichu]" _
                        & "FROM [LS_Phieu_Thu_Chi]where Sophieuthuchi=" & txtsophieu.Text.Trim & " order by sophieu desc"
                End If

                dtChung = Load_DataTable(sql, CnnKetoan)
                GridControl1.DataSource = dtChung
            Else
                MessageBox.Show("Số phiếu nhập không đúng. Số phiếu là số!", "Thông báo")
            End If
        End If
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        Dim FRM_CT
        Dim oldCulture As CultureInfo = Application.CurrentCulture
        Dim aCulture As New CultureInfo("en-US")
        ' The culture is switched to en-US with MM/dd/yyyy while the detail form is created and
        ' shown, then the previous culture is restored after Show.
        Application.CurrentCulture = aCulture
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim dr As DataRowView = CType(GridView1.GetRow(GridView1.FocusedRowHandle), DataRowView)

        Try
            If XN_TC = 0 Then
                ' Nothing opens when no row is focused, the auto-filter row is focused, or the row
                ' is new. The culture is restored before every early exit.
                If dr Is Nothing OrElse GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle OrElse dr.IsNew Then
                    Application.CurrentCulture = oldCulture
                    Exit Sub
                End If
                FRM_CT = New FRM_THONGKELSPHIEU_CT
                If Not dr Is Nothing Then
                    If GridView1.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.AutoFilterRowHandle Then
                        If Not dr.IsNew Then
                            FRM_CT.SophieuLSXN = dr.Item("SophieuLS")
                            ' A True LoaiPhieu gives the Name frmPhieuN; anything else gives
                            ' frmPhieuX. The owned-form loop below matches on this Name.
                            If dr.Item("LoaiPhieu") = True Then
                                FRM_CT.Name = "frmPhieuN"
                                FRM_CT.Text = "Phiếu nhập kho"
                            Else
                                FRM_CT.Name = "frmPhieuX"
                                FRM_CT.Text = "Phiếu xuất kho"
                            End If
                        End If
                    End If
                End If
            Else
                FRM_CT = New FRM_THONGKE_LSTC
                ' With no focused row, dr is Nothing and dr.Item throws. The Catch then restores
                ' the culture and exits without showing a form.
                FRM_CT.SophieuLSTC = dr.Item("SophieuLS")
            End If

        Catch ex As Exception
            Application.CurrentCulture = oldCulture
            Exit Sub
        End Try

        FRM_CT.StartPosition = FormStartPosition.CenterScreen
        ' An owned form whose Name equals the new form's Name is activated instead of showing the
        ' new instance.
        For Each frm As Form In Me.OwnedForms
            If frm.Name = FRM_CT.Name Then
                frm.Activate()
                Application.CurrentCulture = oldCulture
                Exit Sub
            End If
        Next
        Me.AddOwnedForm(FRM_CT)
        FRM_CT.Show()
        Application.CurrentCulture = oldCulture
    End Sub

    Private Sub FRM_THONGKELSPHIEU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If RadioButton1.Checked = True Then
            XN_TC = 0
        Else
            XN_TC = 1
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            XN_TC = 0
        Else
            XN_TC = 1
        End If
    End Sub

    Private Sub FRM_THONGKELSPHIEU_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Shift+V runs the search only while btnxem is enabled.
        If e.Control = True And e.Shift = True And e.KeyCode = Keys.V Then
            If btnxem.Enabled = True Then btnxem_Click(sender, e)

        End If
    End Sub

    Private Sub SimpleButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton_Close.Click
        Me.Close()

    End Sub
End Class

Imports System.Data.SqlClient
''' <summary>
''' One history entry of a cash voucher (the counterpart of FRM_THONGKELSPHIEU_CT): who did what and
''' when, beside the voucher as it stands now.
''' </summary>
Public Class FRM_THONGKE_LSTC
    Inherits frm_base

    ''' <summary>
    ''' Load reads SophieuLSTC once to pick the history rows, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Public SophieuLSTC As Int64
    Friend WithEvents GridControl1 As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Friend WithEvents GridView1 As New DevExpress.XtraGrid.Views.Grid.GridView

    Public Sub New()
        MyBase.New()
        Me.Name = "FRM_THONGKE_LSTC"
        Me.Text = "Lịch sử phiếu thu chi"
        Me.ClientSize = New Size(760, 200)
        GridControl1.MainView = GridView1
        GridView1.OptionsBehavior.Editable = False
        Me.Controls.Add(GridControl1)
    End Sub

    Private Sub FRM_THONGKE_LSTC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The LEFT JOIN keeps a history row even when no voucher matches it, and the voucher
        ' columns then come back as DBNull. A voucher is joined only if it has the same Loaiphieu
        ' and its Tiengui is null or 0.
        Dim cmd As New SqlCommand("SELECT l.Sophieuthuchi AS Sophieu, l.Ngay AS Ngaylam, l.Nguoinhap, l.Ghichu AS Thaotac, p.Ngay, p.MaTC, p.Madv, p.Makh," &
                                  " p.SotienVND, p.Ghichu, p.Huy FROM LS_Phieu_Thu_Chi l LEFT JOIN Phieu_Thu_Chi p ON p.Sophieu = l.Sophieuthuchi" &
                                  " AND p.Loaiphieu = l.Loaiphieu AND ISNULL(p.Tiengui, 0) = 0 WHERE l.Sophieu = @So", CnnKetoan)
        cmd.Parameters.AddWithValue("@So", SophieuLSTC)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        ' Only the first row's number goes into the title, so 1234 gives "... số 1234". The plain
        ' title stays when there are no rows or the number is DBNull.
        If dt.Rows.Count > 0 Then Me.Text = IIf(dt.Rows(0)("Sophieu") Is DBNull.Value, Me.Text, "Lịch sử phiếu thu chi số " & dt.Rows(0)("Sophieu"))
        GridControl1.DataSource = dt
    End Sub
End Class

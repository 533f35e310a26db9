''' <summary>
''' Shows totals for a chosen date range from the accounting database. It sums cash and bank amounts
''' from Phieu_thu_chi, and Quydoi values from Phieu_Xuat_Nhap. Load sets both date pickers to the
''' server date and calls loaddata, which runs Thuchi and then Xuatnhap; the view button and
''' Ctrl+Shift+V rerun that same pair. While each query method builds its date filter, it switches
''' the application culture to en-US with an MM/dd/yyyy short date pattern, and afterwards it sets
''' the short date pattern to dd/MM/yyyy. Each total is written to a text box with thousands
''' separators.
''' </summary>
Public Class FRM_QLDTHANGNGAY

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Holds the rows loaded by the last Thuchi call and is replaced on every reload.
    ''' </summary>
    Dim dtbTkTC As New DataTable
    Dim Foundchek As Boolean = True
    Dim ThuUSD, ChiUSD, ThuVND, ChiVND As Double
    Dim ThuVND_tiengui, ChiVND_tiengui As Double
    Dim k As Integer

    Private foundClick As Boolean = True
    Private Style As Boolean = False
    Private Sub FRM_QLDTHANGNGAY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        date_tungay.DateTime = NgaySVr()
        Date_denngay.DateTime = NgaySVr()
        date_tungay.Enabled = True
        Date_denngay.Enabled = True
        loaddata()
    End Sub

    Private Sub loaddata()
        Thuchi()
        Xuatnhap()
    End Sub
    Private Sub Thuchi()
        Dim j As Integer
        Dim ci As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim Sql As String
        Sql = "SELECT Loaiphieu,Tiengui,Ngay,Huy,"
        Sql += "SotienUSD,Tygia,SotienVND,Quydoi"
        Sql += " FROM Phieu_thu_chi where Huy = 0 AND "
        If date_tungay.Text <> "" And Date_denngay.Text <> "" Then
            ' The date column is cut to its MM/dd/yyyy day text and cast back to datetime, so the
            ' time of day is dropped and rows from anywhere on the end date still fall inside
            ' BETWEEN.
            GenSQL("CAST(CONVERT(char(10),Phieu_thu_chi.Ngay,101) as datetime)", Kieukitu.Ngaythang, "BETWEEN", "AND", Format(date_tungay.DateTime, "MM/dd/yyyy"), Format(Date_denngay.DateTime, "MM/dd/yyyy"), Sql)
        End If
        If Not Sql = "" Then
            ' Removes the last four characters; with no date filter this strips the trailing "AND
            ' " after "Huy = 0 ", which leaves a valid WHERE clause.
            Sql = Mid(Sql, 1, Len(Sql) - 4)
        End If
        dtbTkTC = Load_DataTable(Sql & " order by sophieu", CnnKetoan)

        ' The sums restart from zero on every call, so repeated clicks do not accumulate.
        ThuUSD = 0 : ThuVND = 0 : ChiUSD = 0 : ChiVND = 0 : ThuVND_tiengui = 0 : ChiVND_tiengui = 0
        k = 0
        For j = 0 To dtbTkTC.Rows.Count - 1
            If dtbTkTC.Rows(j).Item("Huy") = 0 Then
                ' Loaiphieu True adds SotienVND to the Thu sums and False to the Chi sums; within
                ' each, Tiengui True picks the _tiengui (bank) sum and otherwise the cash sum.
                If dtbTkTC.Rows(j).Item("Loaiphieu") = True Then
                    If dtbTkTC.Rows(j).Item("Tiengui") = True Then
                        ThuVND_tiengui = ThuVND_tiengui + dtbTkTC.Rows(j).Item("SotienVND")
                    Else
                        ThuVND = ThuVND + dtbTkTC.Rows(j).Item("SotienVND")
                    End If
                Else
                    If dtbTkTC.Rows(j).Item("Tiengui") = True Then
                        ChiVND_tiengui = ChiVND_tiengui + dtbTkTC.Rows(j).Item("SotienVND")
                    Else
                        ChiVND = ChiVND + dtbTkTC.Rows(j).Item("SotienVND")
                    End If
                End If
            End If
            k = k + 1
        Next j
        ' With the en-US culture, "###,###" shows 1234567 as "1,234,567", and a zero total shows
        ' as an empty box.
        txtThutienmat.Text = Format(ThuVND, "###,###")
        TxtChitienmat.Text = Format(ChiVND, "###,###")
        txtthunganhang.Text = Format(ThuVND_tiengui, "###,###")
        txtchinganhang.Text = Format(ChiVND_tiengui, "###,###")
        ' Only the short date pattern is changed back; the application culture stays en-US.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

    End Sub
    Private Sub Xuatnhap()
        Dim j As Integer
        Dim ci As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim dtbTk As New DataTable
        Dim Sql As String
        Sql = "Select Ngay,Quydoi,LoaiPhieu "
        Sql += " from Phieu_Xuat_Nhap where Huy = 0 AND "
        If date_tungay.Text <> "" And Date_denngay.Text <> "" Then
            GenSQL("CAST(CONVERT(char(10),Phieu_Xuat_Nhap.Ngay,101) as datetime)", Kieukitu.Ngaythang, "BETWEEN", "AND", Format(date_tungay.DateTime, "MM/dd/yyyy"), Format(Date_denngay.DateTime, "MM/dd/yyyy"), Sql)
        End If
        If Not Sql = "" Then
            Sql = Mid(Sql, 1, Len(Sql) - 4)
        End If
        dtbTk = Load_DataTable(Sql, MdlCommon.CnnKetoan)
        ' These locals shadow the form fields of the same names, so the totals from Thuchi are not
        ' overwritten.
        Dim ThuVND, ChiVND As Double
        ThuVND = 0 : ChiVND = 0
        k = 0
        For j = 0 To dtbTk.Rows.Count - 1
            ' LoaiPhieu True adds Quydoi to the TxtNhaphang total and False adds it to
            ' txtXuatbanle.
            If dtbTk.Rows(j).Item("LoaiPhieu") = True Then
                ThuVND = ThuVND + dtbTk.Rows(j).Item("QuyDoi")
            Else
                ChiVND = ChiVND + dtbTk.Rows(j).Item("QuyDoi")
            End If
        Next j
        TxtNhaphang.Text = Format(ThuVND, "###,###")
        txtXuatbanle.Text = Format(ChiVND, "###,###")
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub BtnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnXem.Click
        loaddata()
    End Sub


    Private Sub FRM_QLDTHANGNGAY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+F4 closes the form. Ctrl+Shift+V reloads the totals through the view button's
        ' handler, but only while that button is enabled.
        If e.Control And e.KeyCode = Keys.F4 Then
            Me.Close()
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If Me.BtnXem.Enabled Then
                BtnXem_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
End Class

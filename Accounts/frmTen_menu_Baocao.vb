' Maintains a single company-information record: the stored fields are decrypted into the form on
' load, and on save they are re-encrypted into Ten_menu_Baocao and also copied as plain text into
' rpt_loadreports. LoadData runs from the Load handler. Saving runs btnCap_nhat_Click, then
' Kiem_Tra, then KiemTraNgay when _CheckDangKy is set, and finally myInsert. A logo picked through
' the file dialog is scaled to a fixed size, kept in Picture_anh, and turned into bytes when
' saved. The cls field is the one Encryption64 helper used for both reading and writing.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Public Class frmTen_menu_Baocao

    ''' <summary>
    ''' Holds the rows read by LoadData; only row 0 is ever used.
    ''' </summary>
    Dim dtb As DataTable
    Dim cls As New Encryption64
    ''' <summary>
    ''' Set by btnCap_nhat_Click to the result of the last KiemTraNgay call; it stays False until a
    ''' save runs that check.
    ''' </summary>
    Public _DangKy As Boolean = False
#Region "Khai bao bien"
#End Region


    Private Sub frmTen_menu_Baocao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()

        txtviettat.Focus()
    End Sub

    ''' <summary>
    ''' Reads the whole table but shows only the first row. With no rows, the text boxes are left as
    ''' they are and only the placeholder picture from the application folder is loaded.
    ''' </summary>
    Private Sub LoadData()
        dtb = Load_DataTable("SELECT * From Ten_menu_Baocao", CnnKetoan)
        If dtb.Rows.Count > 0 Then
            ' These four columns are read without a DBNull check, so they must hold text. VT and
            ' TKnganhang below may be NULL and then show as empty.
            txtTenct.Text = cls.DecryptFromBase64String(dtb.Rows(0)("Tenct"), "VERIFICATION_CODE_PLACEHOLDER")
            txtDiachi.Text = cls.DecryptFromBase64String(dtb.Rows(0)("diachi"), "VERIFICATION_CODE_PLACEHOLDER")
            TxtTel.Text = cls.DecryptFromBase64String(dtb.Rows(0)("Tel"), "VERIFICATION_CODE_PLACEHOLDER")
            TxtFax.Text = cls.DecryptFromBase64String(dtb.Rows(0)("Web"), "VERIFICATION_CODE_PLACEHOLDER")
            If dtb.Rows(0)("VT") IsNot System.DBNull.Value Then
                txtviettat.Text = cls.DecryptFromBase64String(dtb.Rows(0)("VT"), "SECRET_KEY_PLACEHOLDER")
            Else
                txtviettat.Text = ""
            End If
            If dtb.Rows(0)("TKnganhang") IsNot System.DBNull.Value Then
                MemoEdit1.Text = cls.DecryptFromBase64String(dtb.Rows(0)("TKnganhang"), "SECRET_KEY_PLACEHOLDER")
            Else
                MemoEdit1.Text = ""
            End If
            load_Image()
        Else
            Picture_anh.Image = Image.FromFile(AppDomain.CurrentDomain.BaseDirectory & "noimage.jpg")
        End If

    End Sub

    ''' <summary>
    ''' Both checks always run, so an empty name and a wrong confirmation code are reported
    ''' together. The result is False if either check fails.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        '-----------------------------
        Kiem_Tra = True
        '-----------------------------
        If txtTenct.Text = "" Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTenct, "Trường mã tiền tệ không để rỗng")
            ErrPro.SetIconAlignment(txtTenct, ErrorIconAlignment.MiddleRight)
        End If
        '--------------------------------------
        If txtmaxacnhan.Text.ToUpper <> "VERIFICATION_CODE_PLACEHOLDER" Then
            Kiem_Tra = False
            MsgBox("Mã xác nhận không đúng!", MsgBoxStyle.Critical, "BRATEREL.....")
        End If
        '--------------------------------------
    End Function

    ''' <summary>
    ''' The delete runs as its own command before the batch, so the table holds at most the row
    ''' written here. The INSERT lists values by position, so their order must follow the table's
    ''' column order.
    ''' </summary>
    Private Sub myInsert(ByVal image As Byte())
        Dim str As String
        str = "Delete Ten_menu_Baocao"
        Command_Exc(str, CnnKetoan)
        str = "INSERT INTO Ten_menu_Baocao Values(N'" & cls.EncryptToBase64String(txtTenct.Text, txtmaxacnhan.Text.ToUpper) & "',N'" & cls.EncryptToBase64String(txtDiachi.Text, txtmaxacnhan.Text.ToUpper) & "',N'" & cls.EncryptToBase64String(TxtTel.Text, txtmaxacnhan.Text.ToUpper) & "',N'" & cls.EncryptToBase64String(TxtFax.Text, txtmaxacnhan.Text.ToUpper) & "',@Image,N'" & cls.EncryptToBase64String(txtviettat.Text, txtmaxacnhan.Text.ToUpper) & "',N'" & cls.EncryptToBase64String(MemoEdit1.Text, txtmaxacnhan.Text.ToUpper) & "') "
        ' This UPDATE has no WHERE clause, so it writes the plain trimmed values to every row of
        ' rpt_loadreports. The bank text is not trimmed.
        str = str + " update rpt_loadreports set vt=@vt,tenct=@tenct,diachi=@diachi,tel=@tel,web=@web,Logo=@Image2,nganhang=@nganhang"
        Dim sqlCom As New SqlCommand(str, CnnKetoan)
        ' The same byte array is bound twice: once for the encrypted table and once as the report
        ' logo.
        sqlCom.Parameters.Add("@Image", image)
        sqlCom.Parameters.Add("@Image2", image)
        sqlCom.Parameters.AddWithValue("@vt", txtviettat.Text.Trim)
        sqlCom.Parameters.AddWithValue("@tenct", txtTenct.Text.Trim)
        sqlCom.Parameters.AddWithValue("@diachi", txtDiachi.Text.Trim)
        sqlCom.Parameters.AddWithValue("@tel", TxtTel.Text.Trim)
        sqlCom.Parameters.AddWithValue("@web", TxtFax.Text.Trim)
        sqlCom.Parameters.AddWithValue("@nganhang", MemoEdit1.Text)
        sqlCom.ExecuteNonQuery()
        MsgBox("Đã cập nhật thành công!")
    End Sub

    Public _CheckDangKy As Boolean = True
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If Kiem_Tra() Then
            Dim ic As New ImageConverter
            Dim img As Byte() = ic.ConvertTo(Picture_anh.Image, GetType(Byte()))
            ' _CheckDangKy is public and True by default, so a caller can skip the registration
            ' check before showing the form.
            If _CheckDangKy Then
                _DangKy = KiemTraNgay()
                If _DangKy = False Then
                    MessageBox.Show("Key không hợp lệ hoặc key đã hết hạn", "Đăng ký", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            myInsert(img)
        End If
    End Sub


    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If MsgBox("Bạn có thật sự muốn xoá thông tin về công ty này không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim str As String
            str = "Delete Ten_menu_Baocao"
            Command_Exc(str, CnnKetoan)
            txtTenct.Text = ""
            txtDiachi.Text = ""
            TxtTel.Text = ""
            TxtFax.Text = ""
            MsgBox("Thông tin về công ty đã được xoá.")
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The local cls here is a clsImage object and hides the Encryption64 field. Its display bytes
    ''' are turned back into an Image by ImageConverter.
    ''' </summary>
    Public Sub load_Image()
        Dim ic As New ImageConverter
        Dim cls As New clsImage
        Dim img As Image
        img = ic.ConvertFrom(cls.display)
        Picture_anh.Image = img
    End Sub

    ''' <summary>
    ''' Clicking the picture and clicking the button both open the same dialog.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Picture_anh.Click, SimpleButton1.Click
        With OpenFileDialog1
            .InitialDirectory = "C:\Anh"
            .Filter = "JPEG(*.jpg) |*.jpg|  All files|*.*"
            ' Index 2 selects "All files" as the default filter.
            .FilterIndex = 2
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With Picture_anh
                ' The source image is disposed after it has been copied into a new bitmap, so the
                ' chosen file is not kept locked by Image.FromFile.
                Using src As Image = Image.FromFile(OpenFileDialog1.FileName)
                    .Image = ResizeImage(src)
                End Using
                .BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
            End With
            lblFilepathMP.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Always scales to 373x192 without keeping the aspect ratio. For example, a 746x192 image is
    ''' squeezed to half its width.
    ''' </summary>
    Public Shared Function ResizeImage(ByVal InputImage As Image) As Image

        '### Set required size here..
        Dim Size As New Size(373, 192)
        Return New Bitmap(InputImage, Size)
    End Function

    Private Sub frmTen_menu_Baocao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+S saves and Ctrl+F4 closes, but only while the matching button is enabled.
        If (e.Control And e.KeyCode = Keys.S) Then
            If btnCap_nhat.Enabled Then btnCap_nhat_Click(sender, e)
        ElseIf (e.Control And e.KeyCode = Keys.F4) Then
            If btnThoat.Enabled Then btnThoat_Click(sender, e)
        End If
    End Sub
#Region "Kiem Tra So Ngay"
    ''' <summary>
    ''' DATEDIFF counts days since Ngayketchuyen, and a NULL date becomes 1000, which is above every
    ''' limit below. The limit depends on the upper-cased abbreviation: with "TC" and 20 days the
    ''' check fails, because 20 &gt; 14. An abbreviation not listed here always passes.
    ''' </summary>
    Function KiemTraNgay() As Boolean
        Dim dte As New DataTable
        Dim dt As New DataTable
        Dim dtb As New DataTable
        dte = Load_DataTable("select isnull(DATEDIFF(dd,Ngayketchuyen,getdate()),1000) from Ket_chuyen", CnnKetoan)
        If dte.Rows.Count > 0 Then
            If txtviettat.Text.ToUpper = "TC" Then
                If dte.Rows(0).Item(0) > 14 Then
                    Return False
                End If
            End If
            If txtviettat.Text.ToUpper = "BRATEREL" Then
                If dte.Rows(0).Item(0) > 22 Then
                    Return False
                End If
            End If
            If txtviettat.Text.ToUpper = "BRATEREL.VN" Then
                If dte.Rows(0).Item(0) > 37 Then
                    Return False
                End If
            End If
            If txtviettat.Text.ToUpper = "" Then
                If dte.Rows(0).Item(0) > 127 Then
                    Return False
                End If
            End If
            If txtviettat.Text.ToUpper = "PMDEMO" Then
                If dte.Rows(0).Item(0) > 372 Then
                    Return False
                End If
            End If
        Else
            MsgBox("Không tìm thấy thông tin đăng ký sử dụng phần mềmVui lòng liên hệ với chúng tôi để được hỗ trợ." & vbCrLf & vbCrLf & _
                   "CÔNG TY TNHH TM VÀ PT CÔNG NGHỆ PHẦN MỀM BRATEREL" & vbCrLf & _
                   "P100, tầng 1, Tòa nhà Mẫu - Quận Mẫu - Thành phố Mẫu" & vbCrLf & _
                   "ĐT: (00) 00000000 - Fax: (00) 00000001 - Hotline:0900 000 000", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "THÔNG BÁO!")
            ' Application.Exit asks the application to close, but control still reaches the Return
            ' below.
            Application.Exit()
        End If
        Return True


    End Function

#End Region
End Class

''' <summary>
''' Shared helpers that show modal message boxes, each putting a fixed Vietnamese line, a line
''' break, and then the caller's text. Helpers that return Integer always return 0 and drop the
''' button the user pressed. Helpers that return DialogResult pass the user's Yes or No back so the
''' caller can branch on it. The class inherits Form, but every member is Shared, so no instance is
''' needed.
''' </summary>
Public Class ThongBao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offers Abort, Retry and Ignore, yet the choice is discarded, so a caller cannot tell a retry
    ''' from an abort.
    ''' </summary>
    Public Shared Function LoiDuLieu(ByVal thongbao As String) As Integer
        MessageBox.Show("Dữ liệu không hợp lệ." + vbCrLf + thongbao, "Lỗi dữ liệu.", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
        Return (0)
    End Function
    Public Shared Function CapNhatThanhCong(ByVal thongbao As String) As Integer
        MessageBox.Show("Cập nhật dữ liệu thành công." + vbCrLf + thongbao, "Cập nhật dữ liệu.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return (0)
    End Function
    Public Shared Function CapNhatThatBai(ByVal thongbao As String) As Integer
        MessageBox.Show("Cập nhật dữ liệu thất bại." + vbCrLf + thongbao, "Cập nhật dữ liệu.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return (0)
    End Function
    Public Shared Function ThaoTacThatBai(ByVal thongbao As String) As Integer
        MessageBox.Show("Thao tác thất bại." + vbCrLf + thongbao, "Thao tác thất bại.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return (0)
    End Function
    ''' <summary>
    ''' The caller should compare the result with DialogResult.Yes, since only Yes and No can come
    ''' back.
    ''' </summary>
    Public Shared Function ThongBaoYesNo(ByVal thongbao As String) As DialogResult
        Return (MessageBox.Show("Bạn có muốn tiếp tục hay không?" + vbCrLf + thongbao, "Thông báo.", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
    End Function
    ''' <summary>
    ''' OK and Cancel are offered, but the result is ignored and 0 is returned either way.
    ''' </summary>
    Public Shared Function SuaPhieuThuChi(ByVal thongbao As String) As Integer
        MessageBox.Show("Bạn phải sửa lại phiếu thu chi tương ứng." + vbCrLf + thongbao, "Cảnh báo.", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Return (0)
    End Function
    Public Shared Function XoaPhieu(ByVal thongbao As String) As DialogResult
        Return (MessageBox.Show("Bạn có muốn xóa phiếu này không?" + vbCrLf + thongbao, "Cảnh báo.", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
    End Function
	''' <summary>
	''' Adds a second fixed condition line before the caller's text, giving three lines when
	''' thongbao is not empty.
	''' </summary>
	Public Shared Function KetThuc(ByVal thongbao As String) As DialogResult
		Return (MessageBox.Show("Bạn có muốn kết thúc phiếu này không?" + vbCrLf + "(Chỉ thực hiện khi đã giao hàng và đã thanh toán đầy đủ.)" + vbCrLf + thongbao, "Cảnh báo.", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
	End Function
	''' <summary>
	''' Uses the error icon and always returns 0, like LoiDuLieu.
	''' </summary>
	Public Shared Function KhongCoQuyen(ByVal thongbao As String) As Integer
        MessageBox.Show("Thao tác không được cấp quyền thực hiện." + vbCrLf + thongbao, "Thao tác thất bại.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return (0)
	End Function
End Class

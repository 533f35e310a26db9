''' <summary>
''' Plain field holder of one customer-care slip: the columns of PhieuChamSocKh that the slip screen
''' binds, which are the parameters of the PhieuChamSocKh procedures.
''' </summary>
Public Class PhieuChamSocKhDto
    Public _MaPhieuChamSocKh As String
    Public _NvChamSoc As String
    Public _MaDonVi As String
    Public _MaKhachHang As String
    Public _MaCongViec As String
    Public _NgayLap As Date
    Public _NgayChamSoc As Date
    Public _HoanThanh As String
    Public _NoiDung As String
    Public _KetQua As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' A DBNull text column gives "".
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        _MaPhieuChamSocKh = dr.Item("MaPhieuChamSocKh").ToString
        _NvChamSoc = dr.Item("NvChamSoc").ToString
        _MaDonVi = dr.Item("MaDonVi").ToString
        _MaKhachHang = dr.Item("MaKhachHang").ToString
        _MaCongViec = dr.Item("MaCongViec").ToString
        _NgayLap = CType(dr.Item("NgayLap"), DateTime)
        _NgayChamSoc = CType(dr.Item("NgayChamSoc"), DateTime)
        _HoanThanh = dr.Item("HoanThanh").ToString
        _NoiDung = dr.Item("NoiDung").ToString
        _KetQua = dr.Item("KetQua").ToString
    End Sub
End Class

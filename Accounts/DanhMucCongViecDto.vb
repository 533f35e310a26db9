''' <summary>
''' Holds one record as public fields that DanhMucCongViecBll reads directly into stored procedure
''' parameters. Its constructors start empty, fill from arguments in field order, or copy from a
''' DataRow whose columns carry the same names. It has no validation or behaviour of its own.
''' </summary>
Public Class DanhMucCongViecDto
    Public _IdCongViec As Integer
    Public _MaCongViec As String
    Public _NguoiLap As String
    Public _NgayLap As Date
    Public _TuNgay As Date
    Public _Denngay As Date
    Public _TieuDe As String
    Public _NoiDung As String
    Public _Huy As Boolean
    Public _KetThuc As Boolean

  ''' <summary>
  ''' Leaves fields at their defaults (0, Nothing, Date.MinValue, False), so callers set only the
  ''' fields the Bll method they call actually reads.
  ''' </summary>
  Public Sub New()

    End Sub
    Public Sub New(ByVal IdCongViec As Integer, ByVal MaCongViec As String, ByVal NguoiLap As String, ByVal NgayLap As Date, ByVal TuNgay As Date, ByVal Denngay As Date, ByVal TieuDe As String, ByVal NoiDung As String, ByVal Huy As Boolean, ByVal KetThuc As Boolean)
        _IdCongViec = IdCongViec
        _MaCongViec = MaCongViec
        _NguoiLap = NguoiLap
        _NgayLap = NgayLap
        _TuNgay = TuNgay
        _Denngay = Denngay
        _TieuDe = TieuDe
        _NoiDung = NoiDung
        _Huy = Huy
        _KetThuc = KetThuc
    End Sub
    ''' <summary>
    ''' Column names must match exactly. CType on a DBNull column throws InvalidCastException, so
    ''' every listed column must hold a value in the row.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)
        _IdCongViec = CType(dr.Item("IdCongViec"), Integer)
        _MaCongViec = CType(dr.Item("MaCongViec"), String)
        _NguoiLap = CType(dr.Item("NguoiLap"), String)
        _NgayLap = CType(dr.Item("NgayLap"), DateTime)
        _TuNgay = CType(dr.Item("TuNgay"), DateTime)
        _Denngay = CType(dr.Item("Denngay"), DateTime)
        _TieuDe = CType(dr.Item("TieuDe"), String)
        _NoiDung = CType(dr.Item("NoiDung"), String)
        _Huy = CType(dr.Item("Huy"), Boolean)
        _KetThuc = CType(dr.Item("KetThuc"), Boolean)
    End Sub
End Class

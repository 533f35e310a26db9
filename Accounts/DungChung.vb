''' <summary>
''' Holds Shared constants and helpers: message texts, default values, number formats, parsing of
''' typed numbers, a DataTable lookup, and rights checks for the logged-in user. The rights checks
''' query Nhom_Quyen and Nguoi_Su_Dung through Load_DataTable on CnnKetoan. The public fields are
''' Shared and writable, so they act as program-wide settings that any code can reassign. The codes
''' "10" and "11" stored in KhoMienBac and KhoMienNam are also written as literals in CheckQuyen,
''' GetMaKho_ThongKe and GetThuchi, so changing a code means changing every place.
''' </summary>
Public Class DungChung
    ''' <summary>
    ''' Values are numbered explicitly, so anything stored or compared as an integer keeps its
    ''' meaning if members are reordered.
    ''' </summary>
    Public Enum KieuCapNhat
        NhapMoi = 0
        Sua = 1
        Xoa = 2
        Luu = 3
        BoQua = 4
        Khac = 5
    End Enum
    ''' <summary>
    ''' Members take the implicit values 0, 1 and 2 in order, and GetMaKho_ThongKe maps each one to
    ''' a SQL fragment.
    ''' </summary>
    Public Enum ChiNhanh
        TatCa
        MienBac
        MienNam
    End Enum
    Public Shared MsNullComboBox As String = "Giá trị không hợp lệ. Hãy chọn một giá trị."
    Public Shared MsNullTextBox As String = "Giá trị không hợp lệ. Hãy nhập dữ liệu."
    Public Shared MsNullId As String = "Số phiếu không hợp lệ. (Phiếu rỗng hoặc sai số phiếu)"
    Public Shared MsInvalidNumber As String = "Giá trị không hợp lệ.(Dữ liệu không phải là kiểu số)"
    Public Shared MsInvalidText As String = "Giá trị không hợp lệ.(Dữ liệu không phải là kiểu chữ)"
    Public Shared MsInvalidDatetime As String = "Giá trị không hợp lệ.(Dữ liệu không phải là kiểu ngày tháng)"
    Public Shared MsOutofdata As String = "Giá trị không hợp lệ.(Dữ liệu vượt quá giá trị cho phép)"
    Public Shared NullString As String = ""
    Public Shared NullInteger As Integer = 0
    ''' <summary>
    ''' The string is converted to a Date when the class is first used.
    ''' </summary>
    Public Shared NullDatetime As Date = "1/1/1900"
    Public Shared NullDouble As Double = 0
    Public Shared NullBoolean As Boolean = False
    Public Shared FormatNumber As String = "###,###"
    Public Shared FormatDecimal As String = "###,###.##"
    Public Shared KhoMienNam As String = "11"
    Public Shared KhoMienBac As String = "10"
    Public Shared QuyTienGui As String = "QTG"

    Public Shared SqlReturnInteger_Error As Integer = -1

    ''' <summary>
    ''' Captured once from the current culture at first use, so later culture changes do not reach
    ''' this field.
    ''' </summary>
    Public Shared CultureInfo As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture

    ''' <summary>
    ''' IsNumeric accepts decimals and values beyond Integer range that TryParse then rejects, so
    ''' they fall to the same 0 as text. For example, "1,234" gives 1234, while "12.5", "3000000000"
    ''' and "abc" give 0.
    ''' </summary>
    Public Shared Function GetNumber(ByVal number As String) As Integer
        If IsNumeric(number) Then
            Dim result As Integer
            If Integer.TryParse(Replace(number, ",", ""), result) Then
                Return result
            End If
            Return 0
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Commas are stripped before parsing, so "1,234.5" gives 1234.5, and non-numeric text gives 0.
    ''' </summary>
    Public Shared Function GetDecimal(ByVal number As String) As Double
        If IsNumeric(number) Then
            Return Double.Parse(Replace(number, ",", ""))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns column getrow of the first row whose searchrow column equals searchvalue, or Nothing
    ''' when no row matches. The filter stays set on dt.DefaultView after return, so anything
    ''' reading that view sees only the matching rows.
    ''' </summary>
    Public Shared Function GetValueLookUpEdit(ByVal dt As DataTable, ByVal getrow As String, ByVal searchrow As String, ByVal searchvalue As String) As Object
        Dim dv As DataView
        dv = dt.DefaultView
        ' Doubling single quotes keeps a value such as it's inside the quoted literal of the
        ' filter expression.
        dv.RowFilter = searchrow & "='" & Replace(searchvalue, "'", "''") & "'"
        If dv.Count > 0 Then
            Return dv.Item(0)(getrow)
        End If
        Return Nothing
    End Function
    Public Shared Function CheckUnicode(ByVal str As String) As Boolean
        Return True
    End Function
    Public Shared Function CheckFormatId() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns Quyen_Form from the Nhom_Quyen row for the current user's group and the given name,
    ''' or an empty string when there is no such row.
    ''' </summary>
    Public Shared Function GetPhanQuyen(ByVal name As String) As String
        Dim dt As New DataTable
        Dim str As String = ""
        dt = Load_DataTable("select * from Nhom_Quyen where Ma_nhom='" & Replace(clsLoginObj.strGroup, "'", "''") & "' and Ma_Cn='" & Replace(name, "'", "''") & "'", CnnKetoan)

        If dt.Rows.Count > 0 Then
            str = dt.Rows(0).Item("Quyen_Form")
        End If
        Return str
    End Function
    Public Shared Function CheckQuyen(ByVal makho As String) As Boolean
        Dim result As Boolean = True
        ' Admin always gets True. For anyone else, makho "10" or "11" passes only when it equals
        ' the user's Khohang, and other codes pass whenever Khohang is non-empty. For example,
        ' with Khohang "10", makho "10" gives True, "11" gives False and "12" gives True; with
        ' Khohang "12", makho "10" gives False.
        If clsLoginObj.strGroup <> "Admin" Then
            ' ISNULL turns a NULL Khohang into '' so the comparisons below see a string instead of
            ' DBNull.
            Dim dt As DataTable = Load_DataTable("select ISNULL(Khohang,'') from Nguoi_Su_Dung where Username='" & Replace(clsLoginObj.strUsername, "'", "''") & "'", CnnKetoan)
            If dt.Rows.Count = 0 Then
                result = False
            Else
                If dt.Rows(0).Item(0) = "" Then
                    result = False
                ElseIf makho = "10" And dt.Rows(0).Item(0) = "11" Then
                    result = False
                ElseIf makho = "11" And dt.Rows(0).Item(0) = "10" Then
                    result = False
                ElseIf (makho = "10" Or makho = "11") And (dt.Rows(0).Item(0) <> "11" And dt.Rows(0).Item(0) <> "10") Then
                    result = False
                End If
            End If
            ' This runs after the Khohang tests, so an empty or Nothing makho is refused for every
            ' non-Admin user even when those tests passed.
            If makho Is Nothing Or makho = "" Then
                result = False
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Returns SQL text in parentheses. TatCa gives a list holding only the empty string, MienBac
    ''' gives a subquery of every Kho_Hang code except '11', and MienNam gives the single code '11'.
    ''' Any other integer cast to the enum gives an empty string.
    ''' </summary>
    Public Shared Function GetMaKho_ThongKe(ByVal chinhanh As ChiNhanh) As String
        Dim chuoi As String = ""
        If chinhanh = ChiNhanh.TatCa Then
            chuoi = "('')"
        ElseIf chinhanh = ChiNhanh.MienBac Then
            chuoi = "(select Makho from Kho_Hang where Makho<>'11')"
        ElseIf chinhanh = ChiNhanh.MienNam Then
            chuoi = "('11')"
        End If
        Return chuoi
    End Function
    ''' <summary>
    ''' For "matc", makho "11" maps to QuyTienGui and every other makho to "1TM". For "ghichu" or
    ''' any other thongtin, the result is the empty string whatever makho is.
    ''' </summary>
    Public Shared Function GetThuchi(ByVal makho As String, ByVal thongtin As String) As String
        Dim result As String = ""
        If thongtin = "matc" Then
            If makho = "11" Then
                result = QuyTienGui
            Else
                result = "1TM"
            End If
        End If
        If thongtin = "ghichu" Then
            If makho = "10" Then
                result = ""
            End If
            If makho = "11" Then
                result = ""
            End If
        End If
        Return result
    End Function
End Class

Imports System.Data.SqlClient
Imports System.Globalization

Namespace Common
    ''' <summary>
    ''' The shared connection, the logged-in user, the options of table CaiDat and the helpers that
    ''' the screens call. It lives in Accounts.Common so that both MdlCommon.X and Common.MdlCommon.X
    ''' reach it; the project imports Accounts.Common, so its members are also used unqualified.
    ''' </summary>
    Public Module MdlCommon
        Public Enum Kieu
            Them
            Sua
            Huy
            Capnhat
        End Enum
        Public Enum Kieukitu
            Ngay
            Ngaythang
            Text
        End Enum

        ''' <summary>
        ''' The one connection of the program. The start sets its ConnectionString and opens it.
        ''' </summary>
        Public CnnKetoan As New SqlConnection
        Public clsLoginObj As New clsLogin

        ''' <summary>
        ''' Logon values given to the Crystal reports and to the database creation (TaoCSDL), read from
        ''' the settings by the start.
        ''' </summary>
        Public P_Server As String = ""
        Public P_Database As String = ""
        Public P_Username As String = ""
        Public P_Password As String = ""

        ''' <summary>
        ''' Options of table CaiDat, loaded by the start and changed by frmOption.
        ''' </summary>
        Public _TonKhoDuong As Boolean = False
        Public _HthiCongNo As Boolean = False
        Public _XnSoLe As Boolean = False
        Public _XnSoLe_SlChuSo As Integer = 2
        Public _TenNhom_TenSp As Boolean = False
        Public _ThuChi As Boolean = False
        Public _biendo As Decimal = 90

        Private Sub OpenConnection(ByVal cnn As SqlConnection)
            If (cnn.State = ConnectionState.Broken) Or (cnn.State = ConnectionState.Closed) Then
                cnn.Open()
            End If
        End Sub

        ''' <summary>
        ''' Runs a query and returns its rows. On an error the message is shown and the table is
        ''' empty.
        ''' </summary>
        Public Function Load_DataTable(ByVal sql As String, ByVal cnn As SqlConnection) As DataTable
            Dim dt As New DataTable
            Try
                OpenConnection(cnn)
                Dim da As New SqlDataAdapter(sql, cnn)
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Return dt
        End Function

        ''' <summary>
        ''' Runs a statement. Returns 0 when it ran and 1 when it failed (the message is shown).
        ''' </summary>
        Public Function Command_Exc(ByVal sql As String, ByVal cnn As SqlConnection) As Integer
            Try
                OpenConnection(cnn)
                Dim cmd As New SqlCommand(sql, cnn)
                cmd.ExecuteNonQuery()
                Return 0
            Catch ex As Exception
                MsgBox(ex.Message)
                Return 1
            End Try
        End Function

        ''' <summary>
        ''' The server's date and time; the computer's if the server cannot be asked.
        ''' </summary>
        Public Function NgaySVr() As Date
            Try
                OpenConnection(CnnKetoan)
                Dim cmd As New SqlCommand("SELECT GETDATE()", CnnKetoan)
                Return CDate(cmd.ExecuteScalar())
            Catch ex As Exception
                Return Date.Now
            End Try
        End Function

        ''' <summary>
        ''' First day of the month of d.
        ''' </summary>
        Public Function Startdate(ByVal d As Date) As Date
            Return New Date(d.Year, d.Month, 1)
        End Function

        ''' <summary>
        ''' Last day of the month of d.
        ''' </summary>
        Public Function Enddate(ByVal d As Date) As Date
            Return Startdate(d).AddMonths(1).AddDays(-1)
        End Function

        ''' <summary>
        ''' Display format of quantities: whole numbers, or with _XnSoLe_SlChuSo decimals when the
        ''' option _XnSoLe is on.
        ''' </summary>
        Public Function GetFormatNumber() As String
            If _XnSoLe And _XnSoLe_SlChuSo > 0 Then
                Return "###,##0." & New String("#"c, _XnSoLe_SlChuSo)
            End If
            Return "###,###"
        End Function

        ''' <summary>
        ''' Takes the thousands separators and spaces out of a formatted number, "1,250,000" gives
        ''' "1250000". Empty text gives "0".
        ''' </summary>
        Public Function Chuanhoa(ByVal s As String) As String
            Dim r As String = (s & "").Replace(",", "").Replace(" ", "")
            If r = "" Then r = "0"
            Return r
        End Function

        ''' <summary>
        ''' A number from text or a database value; commas are removed. Empty, DBNull or non-numeric
        ''' values give 0.
        ''' </summary>
        Public Function StringToDouble(ByVal v As Object) As Double
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            Dim s As String = v.ToString().Replace(",", "").Trim()
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
            Return 0
        End Function

        ''' <summary>
        ''' A code may hold only letters A-Z, digits and the characters _ - . (no spaces, no accents).
        ''' </summary>
        Public Function CheckFormatId(ByVal code As String) As Boolean
            If code Is Nothing OrElse code = "" Then Return False
            For Each c As Char In code
                If Not ((c >= "A"c And c <= "Z"c) Or (c >= "a"c And c <= "z"c) Or (c >= "0"c And c <= "9"c) Or c = "_"c Or c = "-"c Or c = "."c) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Index in dv of the first row whose column col equals value, or -1.
        ''' </summary>
        Public Function GetRowPos(ByVal dv As DataView, ByVal col As String, ByVal value As Object) As Integer
            If dv Is Nothing Then Return -1
            For i As Integer = 0 To dv.Count - 1
                If dv(i)(col).Equals(value) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Folder of the .rpt files, ending with the path separator so a file name can be appended.
        ''' </summary>
        Public Function GetReportPath() As String
            Return IO.Path.Combine(Application.StartupPath, "Reports") & IO.Path.DirectorySeparatorChar
        End Function

        ''' <summary>
        ''' The latest USD/VND rate kept in Hach_toan_von_DN, or 1 when there is none.
        ''' </summary>
        Public Function GetTyGiaUSDVND() As Double
            Dim dt As DataTable = Load_DataTable("SELECT TOP 1 Tygia FROM Hach_toan_von_DN WHERE Tygia > 0 ORDER BY Ngay DESC", CnnKetoan)
            If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0)) Then Return CDbl(dt.Rows(0)(0))
            Return 1
        End Function

        ''' <summary>
        ''' The closing date (first row of Ket_chuyen), or the first day of the server's month when
        ''' none is set.
        ''' </summary>
        Public Function ngay_kc() As Date
            Dim dt As DataTable = Load_DataTable("SELECT Ngayketchuyen FROM Ket_chuyen", CnnKetoan)
            If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0)) Then Return CDate(dt.Rows(0)(0))
            Return Startdate(NgaySVr())
        End Function

        ''' <summary>
        ''' Appends "field op value conj " (or "field BETWEEN v1 AND v2 conj ") to sql. Text values
        ''' are quoted; Ngay values are dates written as MM/dd/yyyy; Ngaythang values are already
        ''' formatted date text. Callers cut the trailing "AND " off the finished text.
        ''' </summary>
        Public Sub GenSQL(ByVal field As String, ByVal kind As Kieukitu, ByVal op As String, ByVal conj As String, ByVal v1 As Object, ByVal v2 As Object, ByRef sql As String)
            Dim s As String = field & " " & op & " " & SqlValue(kind, v1)
            If op.Trim().ToUpper() = "BETWEEN" Then
                s &= " AND " & SqlValue(kind, v2)
            End If
            sql &= s & " " & conj & " "
        End Sub

        Private Function SqlValue(ByVal kind As Kieukitu, ByVal v As Object) As String
            If kind = Kieukitu.Ngay Then
                Return "'" & Format(CDate(v), "MM/dd/yyyy") & "'"
            ElseIf kind = Kieukitu.Ngaythang Then
                Return "'" & (v & "").Replace("'", "''") & "'"
            End If
            Return "N'" & (v & "").Replace("'", "''") & "'"
        End Function

        ''' <summary>
        ''' The amount in Vietnamese words followed by "đồng", e.g. "1250000" gives "Một triệu hai
        ''' trăm năm mươi nghìn đồng". Callers cut the last four characters ("đồng") off when they
        ''' append their own ending. Only the part before a decimal point is read; text that is not a
        ''' number gives "".
        ''' </summary>
        Public Function DoiSo(ByVal s As String) As String
            Dim digits As String = (s & "").Replace(",", "").Replace(" ", "")
            If digits.IndexOf("."c) >= 0 Then digits = digits.Substring(0, digits.IndexOf("."c))
            Dim am As Boolean = digits.StartsWith("-")
            If am Then digits = digits.Substring(1)
            If digits = "" Then Return ""
            For Each c As Char In digits
                If c < "0"c Or c > "9"c Then Return ""
            Next
            digits = digits.TrimStart("0"c)
            If digits = "" Then Return "Không đồng"

            Dim groups As New List(Of String)
            While digits.Length > 0
                Dim n As Integer = Math.Min(3, digits.Length)
                groups.Insert(0, digits.Substring(digits.Length - n))
                digits = digits.Substring(0, digits.Length - n)
            End While

            Dim units() As String = {"", " nghìn", " triệu"}
            Dim words As String = ""
            For i As Integer = 0 To groups.Count - 1
                Dim pos As Integer = groups.Count - 1 - i
                Dim g As Integer = CInt(groups(i))
                If g > 0 Then
                    Dim unit As String = units(pos Mod 3)
                    For k As Integer = 1 To pos \ 3
                        unit &= " tỷ"
                    Next
                    words &= " " & DocBaSo(g, i > 0) & unit
                End If
            Next
            words = words.Trim().Replace("  ", " ")
            If am Then words = "âm " & words
            Return Char.ToUpper(words(0)) & words.Substring(1) & " đồng"
        End Function

        ''' <summary>
        ''' Words of a group of three digits. full reads the hundreds and the "linh" even when they
        ''' are zero, as a group after the first one needs ("một nghìn không trăm linh năm").
        ''' </summary>
        Private Function DocBaSo(ByVal n As Integer, ByVal full As Boolean) As String
            Dim so() As String = {"không", "một", "hai", "ba", "bốn", "năm", "sáu", "bảy", "tám", "chín"}
            Dim tram As Integer = n \ 100
            Dim chuc As Integer = (n \ 10) Mod 10
            Dim donvi As Integer = n Mod 10
            Dim r As String = ""
            If tram > 0 Or full Then r = so(tram) & " trăm"
            If chuc = 0 Then
                If donvi > 0 And r <> "" Then r &= " linh"
            ElseIf chuc = 1 Then
                r &= " mười"
            Else
                r &= " " & so(chuc) & " mươi"
            End If
            If donvi = 1 And chuc > 1 Then
                r &= " mốt"
            ElseIf donvi = 5 And chuc > 0 Then
                r &= " lăm"
            ElseIf donvi > 0 Then
                r &= " " & so(donvi)
            End If
            Return r.Trim()
        End Function

        ''' <summary>
        ''' Puts the standard buttons of a catalogue screen in the state of the step: while adding or
        ''' editing (Them, Sua) only save (btnCap_nhat) and cancel (btnHuy) work and the entry box
        ''' Grb is open; after cancel or save (Huy, Capnhat) it is the other way round, under the
        ''' rights of the user's group.
        ''' </summary>
        Public Sub Ctrl_Enable(ByVal frm As Form, ByVal mode As Kieu)
            Dim editing As Boolean = (mode = Kieu.Them Or mode = Kieu.Sua)
            SetEnabled(frm, "btnThem", Not editing)
            SetEnabled(frm, "btnSua", Not editing)
            SetEnabled(frm, "btnXoa", Not editing)
            SetEnabled(frm, "btnCap_nhat", editing)
            SetEnabled(frm, "btnHuy", editing)
            SetEnabled(frm, "Grb", editing)
            If Not editing Then Ctrl_QuyenForm(frm)
        End Sub

        Private Sub SetEnabled(ByVal frm As Form, ByVal name As String, ByVal value As Boolean)
            For Each c As Control In frm.Controls.Find(name, True)
                c.Enabled = value
            Next
        End Sub

        ''' <summary>
        ''' Applies the rights of the user's group to the screen, looked up by the form's Name in
        ''' Nhom_Quyen (Quyen_Form: 1 add, 2 edit, 3 delete, 4 all). Group Admin has all rights.
        ''' </summary>
        Public Sub Ctrl_QuyenForm(ByVal frm As Form)
            If String.Equals(clsLoginObj.strGroup, "Admin", StringComparison.OrdinalIgnoreCase) Then Exit Sub
            Dim quyen As String = DungChung.GetPhanQuyen(frm.Name) & ""
            If quyen.IndexOf("4") >= 0 Then Exit Sub
            If quyen.IndexOf("1") < 0 Then SetEnabled(frm, "btnThem", False)
            If quyen.IndexOf("2") < 0 Then SetEnabled(frm, "btnSua", False)
            If quyen.IndexOf("3") < 0 Then SetEnabled(frm, "btnXoa", False)
        End Sub

        ''' <summary>
        ''' Fills a look-up with the rows of sql: the first column is the value, the second (if any)
        ''' the text shown. blank adds an empty row first, for "nobody" / "all".
        ''' </summary>
        Public Sub Load_ComboBox(ByVal sql As String, ByVal cbo As DevExpress.XtraEditors.LookUpEdit, ByVal cnn As SqlConnection, ByVal blank As Boolean)
            Dim dt As DataTable = Load_DataTable(sql, cnn)
            If dt.Columns.Count = 0 Then Exit Sub
            If blank Then
                Dim r As DataRow = dt.NewRow()
                If dt.Columns(0).DataType Is GetType(String) Then r(0) = ""
                dt.Rows.InsertAt(r, 0)
            End If
            cbo.Properties.ValueMember = dt.Columns(0).ColumnName
            cbo.Properties.DisplayMember = dt.Columns(Math.Min(1, dt.Columns.Count - 1)).ColumnName
            cbo.Properties.DataSource = dt
        End Sub

        ''' <summary>
        ''' Fills a search look-up with the rows of dt.
        ''' </summary>
        Public Sub Load_scbobox(ByVal dt As DataTable, ByVal ctrl As CustomSearchLookUpEdit, ByVal valueMember As String, ByVal displayMember As String)
            ctrl.Properties.ValueMember = valueMember
            ctrl.Properties.DisplayMember = displayMember
            ctrl.Properties.DataSource = dt
        End Sub

        ''' <summary>
        ''' Empties the entry boxes inside a container (and inside the containers within it): text
        ''' boxes get "", look-ups and dates no value, spin edits 0.
        ''' </summary>
        Public Sub Clear_Control(ByVal container As Control)
            For Each c As Control In container.Controls
                If TypeOf c Is TextBoxBase Then
                    c.Text = ""
                ElseIf TypeOf c Is DevExpress.XtraEditors.LookUpEditBase Or TypeOf c Is DevExpress.XtraEditors.DateEdit Then
                    CType(c, DevExpress.XtraEditors.BaseEdit).EditValue = Nothing
                ElseIf TypeOf c Is DevExpress.XtraEditors.BaseSpinEdit Then
                    CType(c, DevExpress.XtraEditors.BaseEdit).EditValue = 0
                ElseIf TypeOf c Is DevExpress.XtraEditors.TextEdit Then
                    CType(c, DevExpress.XtraEditors.BaseEdit).EditValue = ""
                ElseIf Not TypeOf c Is DevExpress.XtraEditors.BaseEdit AndAlso c.HasChildren Then
                    Clear_Control(c)
                End If
            Next
        End Sub
    End Module
End Namespace

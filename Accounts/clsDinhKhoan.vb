' Writes and removes account postings in DinhKhoanPXN and reads related lookup data through
' CnnKetoan. Callers set IDSOPHIEU and call SetValues before Insert, while Delete and LayGiaVon
' use only IDSOPHIEU. LoadDMDinhKhoan stores its rows in dtbDMDinhKhoan for one PHANHE instead of
' returning them.
Imports System.Data
Imports System.Data.SqlClient
Public Class clsDinhKhoan
    Private PHANHE As String ' Phan he (vd QLNK, QLBH)
    Private TKNO As String ' tai khoan no
    Private TKCO As String ' tai khoan co
    Private SOTIENVND As Double ' So tien quy doi
    Private MATIEN As String ' Ma ngoai te
    Private TYGIA As Double ' ty gia quy doi
    Public IDSOPHIEU As Integer ' So phieu nghiep vu
    Public GIAVON As Int16
    Public dtbDMDinhKhoan As DataTable
    Public Sub SetValues(ByVal strPHANHE As String, _
                         ByVal strTKNO As String, _
                         ByVal strTKCO As String, _
                         ByVal fSOTIEN As Double, _
                         ByVal strMATIEN As String, _
                         ByVal fTYGIA As Double)

        PHANHE = strPHANHE
        TKNO = strTKNO
        TKCO = strTKCO
        SOTIENVND = fSOTIEN
        MATIEN = strMATIEN
        TYGIA = fTYGIA

    End Sub
    Public Sub Insert()
        Dim strsql As String
        ' Single quotes in text values are doubled so they stay inside the SQL literals. The
        ' amounts use invariant culture, so 1234.5 is written with a dot even where the local
        ' decimal separator is a comma.
        strsql = "INSERT INTO DinhKhoanPXN(PHANHE,IDSOPHIEU,TKNO,TKCO,SOTIENVND,MATIEN,TYGIA) VALUES(" _
                 & "'" & Replace(PHANHE, "'", "''") & "'" & "," & IDSOPHIEU & "," & "'" & Replace(TKNO, "'", "''") & "','" & Replace(TKCO, "'", "''") & "'," & SOTIENVND.ToString(System.Globalization.CultureInfo.InvariantCulture) _
                 & ",'" & Replace(MATIEN, "'", "''") & "' ," & TYGIA.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
        Command_Exc(strsql, CnnKetoan)
    End Sub
    Public Sub Delete()
        Dim strsql As String
        ' Removes every row carrying this IDSOPHIEU, not just one posting.
        strsql = "DELETE FROM DinhKhoanPXN WHERE IDSOPHIEU=" & IDSOPHIEU & ""
        Command_Exc(strsql, CnnKetoan)
    End Sub
    Public Function LoadDMDinhKhoan(ByVal PHANHE As String)
        Dim strsql As String
        strsql = "SELECT TXCD,TXNAME,TKN,TKC FROM DMDinhKhoan WHERE PHANHE='" & Replace(PHANHE, "'", "''") & "'"
        dtbDMDinhKhoan = Load_DataTable(strsql, CnnKetoan)
    End Function

    Function LayGiaVon(ByVal PHANHE As String) As Double
        Dim strSQL As String
        Dim DtbS As DataTable
        strSQL = "SELECT Giavon FROM Phieu_Xuat_Nhap WHERE IDPhieuXn= " & IDSOPHIEU & ""
        DtbS = Load_DataTable(strSQL, CnnKetoan)
        ' Returns the first matching row's GiaVon, or 0 when no Phieu_Xuat_Nhap row has this ID.
        If DtbS.Rows.Count > 0 = True Then
            Return DtbS.Rows(0).Item("GiaVon")
        Else
            Return 0
        End If
    End Function
End Class

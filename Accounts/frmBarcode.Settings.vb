' Saves the label print margins (top, left and gap between two labels) from three text boxes into
' SettingApplication.xml, and on leaving each box rewrites its text as a whole number. SetLeTempIn
' copies the same three values into the fields _LeTren, _LeTrai and _LeGiuaHaiTemp. Toggling
' either check box reruns btnxem_Click.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports Accounts.frmRptTemp1IN5Col_Product, Accounts.FrmRpt1Temp1In5ColDetailPrice
Imports System.Drawing.Printing.PrinterSettings
Partial Public Class frmBarcode
    Inherits System.Windows.Forms.Form

    Private Sub btnLuuCaiDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLuuCaiDat.Click
        Dim doc As New System.Xml.XmlDocument
        Dim objNodeList As System.Xml.XmlNodeList
        ' Stripping "\bin\x86\Debug" and then "\bin" from the startup path makes a run from a
        ' build output folder use the settings file in the project folder.
        Dim pathFile As String = Application.StartupPath.Replace("\bin\x86\Debug", "").Replace("\bin", "") + "\\SettingApplication.xml"

        Dim objnode As Xml.XmlNode
        Dim objnode2, objnode3 As Xml.XmlNode

        ' When the file is missing, nothing is saved and no message appears.
        If System.IO.File.Exists(pathFile) Then
            doc.Load(pathFile)
            objNodeList = doc.DocumentElement.ChildNodes
            ' Only leaf nodes under a root child named InAn and then a child named In23 are
            ' updated, and only those matching the three option names; all other nodes are saved
            ' unchanged.
            For Each objnode In objNodeList
                If objnode.Name = clsOption.InAn Then

                    For Each objnode2 In objnode.ChildNodes
                        If objnode2.Name = clsOption.In23 Then

                            For Each objnode3 In objnode2.ChildNodes
                                If objnode3.Name = clsOption.LeTren Then
                                    ' Val reads the leading numeric part, so "12mm" is stored as
                                    ' 12 and "abc" as 0.
                                    objnode3.InnerText = Val(txtLeTren.Text)
                                ElseIf objnode3.Name = clsOption.LeTrai Then
                                    objnode3.InnerText = Val(txtLeTrai.Text)
                                ElseIf objnode3.Name = clsOption.Giua2Temp Then
                                    objnode3.InnerText = Val(txtGiua2Temp.Text)
                                End If
                            Next
                        End If
                    Next

                End If
            Next
            doc.Save(pathFile)
            MessageBox.Show("Đã lưu")

        End If
    End Sub

    Private Sub txtLeTrai_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLeTrai.Leave
        Dim ilal As Integer = 0
        ' TryParse leaves 0 on failure, so typing "1.5" or "abc" turns the box into "0".
        Integer.TryParse(txtLeTrai.Text, ilal)
        txtLeTrai.Text = ilal
    End Sub

    Private Sub txtLeTren_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLeTren.Leave
        Dim ilal As Integer = 0
        Integer.TryParse(txtLeTren.Text, ilal)
        txtLeTren.Text = ilal
    End Sub

    Private Sub txtGiua2Temp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGiua2Temp.Leave
        Dim ilal As Integer = 0
        Integer.TryParse(txtGiua2Temp.Text, ilal)
        txtGiua2Temp.Text = ilal
    End Sub

    Public Function SetLeTempIn() As Integer
        ' Each field gets 0 if its box does not parse, and the function always returns 0.
        Integer.TryParse(txtLeTrai.Text, _LeTrai)
        Integer.TryParse(txtLeTren.Text, _LeTren)
        Integer.TryParse(txtGiua2Temp.Text, _LeGiuaHaiTemp)
        Return 0
    End Function

    Private Sub chkTenNhomTenSp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTenNhomTenSp.CheckedChanged
        ' Both sender and e reach btnxem_Click as Nothing.
        btnxem_Click(Nothing, Nothing)
    End Sub

    Private Sub chk_nhom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_nhom.CheckedChanged
        btnxem_Click(Nothing, Nothing)
    End Sub

    Public Structure Barcode_Info
        Public CountryCode As String
        Public ManufacturerCode As String
        Public ProductCode As String
        Public ChecksumDigit As String
        Public Giasp As String
        Public Productname As String
        Public Productnumber As Short
        Public Weight As Double
        Public Price As Double
        Public Total As Double
    End Structure

    Public Delegate Function CloseTabPage() As Integer
End Class

' Loads an application settings XML file when the object is constructed and answers lookups by
' walking three nested element names. The constructor calls ReadXml, which caches the root's child
' nodes in nodelst. GetValue searches that cached list, so it finds nothing if the file was absent
' at construction. The shared string fields hold element names whose values equal their own names.
Imports System.Xml
Public Class clsOption


    ''' <summary>
    ''' The document is kept for the object's lifetime, and nodelst points into it.
    ''' </summary>
    Private xmldoc As XmlDocument = New XmlDocument


    ''' <summary>
    ''' Stays Nothing when the settings file was not found, which GetValue treats as having no data.
    ''' </summary>
    Private nodelst As XmlNodeList
    Private lst As New ArrayList
    ''' <summary>
    ''' Contructor
    ''' </summary>
    Public Sub New()
        ' Settings load immediately. A missing file leaves the object usable but empty rather than
        ' throwing.
        ReadXml()

    End Sub
    ''' <summary>
    ''' Read Xml String
    ''' </summary>
    Public Function ReadXml() As Boolean
        'Lay thu muc thuc thi cua ung dung
        Dim strAppPath As String = Application.StartupPath.Replace("\bin\x86\Debug", "").Replace("\bin", "") & "\\SettingApplication.xml"
        ' The path trims build-output folders so that a debug run reads the project folder's file.
        ' For example, C:\App\bin\x86\Debug becomes C:\App before the file name is appended.
        If IO.File.Exists(strAppPath) Then
            ' Clearing the resolver stops the loader from fetching external DTDs or entities that
            ' the file references.
            xmldoc.XmlResolver = Nothing
            xmldoc.Load(strAppPath)
            ' Only the root's direct children are cached, and GetValue descends from here.
            nodelst = xmldoc.DocumentElement.ChildNodes
            Return True
        Else
            ' nodelst keeps its previous value, which is Nothing on the first load.
            Return False
        End If
    End Function
    ''' <summary>
    ''' Get Value on node
    ''' </summary>
    ''' <param name="parrent">Name Node of Parrent</param>
    Public Function GetValue(ByVal parrent As String, ByVal child As String, ByVal search As String) As String
        ' Guards against lookups after a failed load.
        If Not xmldoc Is Nothing AndAlso Not nodelst Is Nothing Then
            ' The first matching element at each level wins, so later siblings with the same name
            ' are never reached.
            For Each nodeChildParrent As XmlNode In nodelst
                'Doc den nut parrent
                If nodeChildParrent.Name = parrent Then
                    Dim nodeChildChildParrent As XmlNode
                    'Lap qua tat ca cac nut parrent
                    For Each nodeChildChildParrent In nodeChildParrent.ChildNodes
                        'Doc den nut child
                        If nodeChildChildParrent.Name = child Then
                            Dim nodeChildSearch As XmlNode
                            'Lap tat ca cac nut child
                            For Each nodeChildSearch In nodeChildChildParrent.ChildNodes
                                If nodeChildSearch.Name = search Then
                                    ' If the first attribute is "Boolean", the text goes through
                                    ' Boolean.Parse, so "true" comes back as "True". Text that
                                    ' does not parse yields Nothing.
                                    If nodeChildSearch.Attributes(0).Value = "Boolean" Then
                                        Try
                                            Return Boolean.Parse(nodeChildSearch.InnerText)
                                        Catch ex As Exception
                                            Return Nothing
                                        End Try
                                    End If
                                    ' Any other node returns its raw inner text, including the
                                    ' text of nested elements.
                                    Return nodeChildSearch.InnerText
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        End If
        'Class qua thi k tim thay
        Return Nothing
    End Function
    ''' <summary>
    ''' Each shared field's value equals its name, giving callers fixed element names to pass to
    ''' GetValue.
    ''' </summary>
    Public Shared XuatNhap As String = "XuatNhap"
    Public Shared PhieuXuatNhap As String = "PhieuXuatNhap" '07-11-2008
    Public Shared BaoHanhSuaChua As String = "BaoHanhSuaChua"
    Public Shared TonKhoDuong As String = "TonKhoDuong"
    Public Shared HthiCongNo As String = "HthiCongNo"
    Public Shared XnSoLe As String = "XnSoLe"
    Public Shared TenNhom_TenSp As String = "TenNhom_TenSp"
    Public Shared ThuChi As String = "ThuChi"

    Public Shared biendo As String = "biendo"
    Public Shared InAn As String = "InAn"
    Public Shared PhieuThuChi As String = "PhieuThuChi"
    Public Shared KhoIn As String = "KhoIn"
    Public Shared KhoInBill As String = "KhoInBill"
    Public Shared KhoInNhanh As String = "KhoInNhanh"

    Public Shared HienThiTruocKhiIn As String = "HienThiTruocKhiIn"
    Public Shared In23 As String = "In23"
    Public Shared LeTren As String = "LeTren"
    Public Shared LeTrai As String = "LeTrai" '05-11
    Public Shared Giua2Temp As String = "Giua2Temp"

    Public Shared MaVach As String = "MaVach"
    Public Shared LoaiMaVach As String = "LoaiMaVach"
    Public Shared MaTuSinh As String = "MaTuSinh"
    Public Shared A4 As String = "A4"
    Public Shared A5 As String = "A5"
    Public Shared Bill80 As String = "Bill80"
    Public Shared Bill57 As String = "Bill57"
    Public Shared NghiepVuXuatNhap As String = "NghiepVuXuatNhap"
    Public Shared NghiepVu As String = "NghiepVu"
    Public Shared NghiepVuXuat As String = "NghiepVuXuat"
    Public Shared NghiepVuNhap As String = "NghiepVuNhap"

    Public Shared DuLieu As String = "DuLieu"
    Public Shared TaoMaVach As String = "TaoMaVach"
    Public Shared DienThoai As String = "DienThoai"
    Public Shared DiaChi As String = "DiaChi"
    Public Shared LoaiTemp As String = "LoaiTemp"

    Public Shared titlenhap As String = "titlenhap"
    Public Shared titlexuat As String = "titlexuat"

End Class

' Sets the form's fields to starting values and then builds its controls, and on disposal releases
' the designer's component container. The fields are assigned before InitializeComponent, so any
' handlers raised while the controls are created see these defaults rather than unset values.
Imports Accounts.RepositoryItemCustomSearchLookUpEdit
Imports Accounts.CustomSearchLookUpEdit
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmPhieuXN
    Inherits frm_base

    Public Sub New()
        MyBase.New()

        _SoPhieuGoc = String.Empty
        _TongCongNo = 0
        htbDelete = New System.Collections.Hashtable()
        IDPhieuxuat = 0
        foundClick = True
        sky = True
        k = 0
        bYNO = False
        view_lai = False
        stype = False
        StypeSUA = False
        blnsp = False
        loaixuatnhap = True
        SophieuLSXN = 0
        idphieu = 0
        GhichuLSXN = ""
        isload = False
        noibo = False
        ID_Max = 0
        ' Both tables start empty, with no columns.
        dtdv = New System.Data.DataTable()
        dtdv2 = New System.Data.DataTable()
        rowHandle = -1
        Chietkhau = 0

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container can be Nothing, so it is checked before being disposed.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is disposed whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class

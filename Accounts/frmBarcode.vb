' Declares one part of a Windows Forms window that pairs a barcode picture box with a DevExpress
' grid and keeps the state its barcode generation uses. InitializeComponent, which the constructor
' calls, creates and wires the controls. Because the controls are WithEvents fields, handlers in
' other parts of the class can bind to their events. The private fields hold encoder objects,
' stacks and counters that persist across calls, while public fields let callers set values from
' outside.
Imports System.Drawing.Printing
Imports System.Windows.Forms.Screen

Partial Public Class frmBarcode
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only release the component container on an explicit Dispose; on the finalizer path
        ' (disposing False), managed objects may already have been collected.
        If disposing Then
            ' components stays Nothing when no designer components need disposal, so this check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both paths so the form's own window resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents picBarcode As System.Windows.Forms.PictureBox
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents STT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents sanpham As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Mavach As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Chon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbnhomsp2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Dg As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkTenNhomTenSp As System.Windows.Forms.CheckBox
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnXemTruoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnxem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkMayInMacDinh As System.Windows.Forms.CheckBox
    Friend WithEvents tabTuyChon As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpgTichHop As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtBarcode13 As System.Windows.Forms.TextBox
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkClearSauKhiIn As System.Windows.Forms.CheckBox
    Friend WithEvents chkThemNhieuMaSp As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkVietHoa As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSlTempIn As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both EAN-13 helpers start as Nothing and must be created before any member is called on
    ''' them.
    ''' </summary>
    Private _ean13_plus As Ean13_plus = Nothing
    Private _ean13 As Ean13 = Nothing
    ''' <summary>
    ''' _soluong defaults to 1; being Int16, it and the Int16 fields below cannot exceed 32767.
    ''' </summary>
    Private _soluong As Int16 = 1
    Private _Giasp As String = ""
    Private _sp As String = ""
    Private _TenDN As String = ""
    Private _l As Int16 = 3
    Private _h As Int16 = 3
    Private _m As Int16 = 1
    ''' <summary>
    ''' One BarcodeLib encoder is created with the form and reused for every encode, not rebuilt per
    ''' call.
    ''' </summary>
    Private _b As New BarcodeLib.Barcode
    ''' <summary>
    ''' None of the three stacks is created here, so each stays Nothing until code assigns it.
    ''' </summary>
    Private _myStack As System.Collections.Stack
    Private _myStack2 As System.Collections.Stack
    Private _stack_new As System.Collections.Stack
    ''' <summary>
    ''' _s has no initializer, so it starts at 0 like _j, _k and _n.
    ''' </summary>
    Private _s As Int16
    Private _j As Int16 = 0
    Private _k As Int16 = 0
    Private _n As Int16 = 0


    ''' <summary>
    ''' String fields start as String.Empty rather than Nothing, so concatenation and comparison
    ''' work before anything is assigned.
    ''' </summary>
    Private _DiaChi As String = String.Empty
    Private _DienThoai As String = String.Empty
    Public _SoPhieu As String = String.Empty

    Public _LeTren As Int32 = 0
    Public _LeTrai As Int32 = 0
    Public _LeGiuaHaiTemp As Int32 = 0

    ''' <summary>
    ''' CloseForm stays Nothing until a caller assigns it.
    ''' </summary>
    Public CloseForm As CloseTabPage

    ''' <summary>
    ''' InitializeComponent must run first so every control field exists before handlers or other
    ''' code touch it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

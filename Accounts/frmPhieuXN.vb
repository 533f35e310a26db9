' Declares the state of the partial form class frmPhieuXN, which derives from frm_base. The fields
' fall into three groups: public fields that any code holding a reference to the form can read or
' set, private working values such as flags, amounts, tables and views, and the DevExpress
' editors, grid columns, SQL connections, adapter and commands behind the form's controls. Only
' field declarations appear here, so each field keeps its type's default (Nothing, False or zero)
' until something assigns it. The Imports let the class name SQL Server, OLE DB, DevExpress and
' Crystal Reports types without qualifying them.
Imports Common.UICommon
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository
Imports Braterel.Baohanh
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Partial Public Class frmPhieuXN
    Inherits frm_base

    ''' <summary>
    ''' Public, so any code with a reference to the form can overwrite it with no check; a String
    ''' field starts as Nothing.
    ''' </summary>
    Public _SoPhieuGoc As String
    ''' <summary>
    ''' Double defaults to 0, so a reader sees zero until something assigns the field.
    ''' </summary>
    Public _TongCongNo As Double

    ''' <summary>
    ''' Boolean fields default to False. Public ones can be set by a caller before or after the form
    ''' is shown.
    ''' </summary>
    Public blnDelete As Boolean
    ''' <summary>
    ''' The DataView and DataTable fields are Nothing until assigned. A DataView only filters and
    ''' sorts the rows of the one table it is built over.
    ''' </summary>
    Private dtvCTPXN As DataView
    Private dtbCTPXN As DataTable
    Public blnType As Boolean
    Public blnLoaiphieu As Boolean
    ''' <summary>
    ''' At class level Dim means Private. Hashtable keys and values are typed Object, so reading
    ''' entries back needs a cast.
    ''' </summary>
    Dim htbDelete As Hashtable
    ''' <summary>
    ''' Long is a 64-bit signed integer and starts at 0.
    ''' </summary>
    Public IDPhieuxuat As Long
    Private dtv_PreCTPXN As DataView
    Private dtb_PreCTPXN As DataTable

    ''' <summary>
    ''' Dim makes these fields Private, the same as the explicitly Private ones around them.
    ''' </summary>
    Dim foundClick As Boolean
    Private BoQuaDK As Boolean
    Private sky As Boolean
    Public frmState As Boolean
    ''' <summary>
    ''' Short is 16-bit signed (range -32768 to 32767). By default VB.NET raises OverflowException
    ''' when arithmetic stored into it leaves that range.
    ''' </summary>
    Private k As Short
    Dim Madv As String
    Dim bYNO As Boolean
    Public plai As Boolean
    Public view_lai As Boolean
    ''' <summary>
    ''' The public Double amounts all start at 0 and can be written from outside the form with no
    ''' range check.
    ''' </summary>
    Public Doanhso As Double
    Public von As Double
    Public lai As Double
    Public VAT As Double
    Private Chietkhau As Double


    Private stype As Boolean
    Private StypeSUA As Boolean
    Private blnsp As Boolean
    Private lbntruoc As Boolean
    Private lbnsau As Boolean
    Private IDsophieu_daythuchi As Integer
    ''' <summary>
    ''' One As clause covers all three names, so mavt, tenvt and dongia are each a Private String.
    ''' None of them is numeric, even dongia.
    ''' </summary>
    Dim mavt, tenvt, dongia As String

    Public loaixuatnhap As Boolean
    ''' <summary>
    ''' Long, like IDPhieuxuat and idphieu, so it holds values beyond the 32-bit Integer range.
    ''' </summary>
    Public SophieuLSXN As Long
    Public idphieu As Long
    Private GhichuLSXN As String
    Public congno As Boolean
    Private tienck As Double
    Private isload As Boolean
    Public noibo As Boolean
    ''' <summary>
    ''' Date is a value type and defaults to its minimum value, not to the current date.
    ''' </summary>
    Public Tungay As Date
    Public b_loai As Boolean
    ''' <summary>
    ''' Integer is 32-bit signed and starts at 0.
    ''' </summary>
    Public ID_Max As Integer
    Private dtdv As DataTable
    Private dtdv2 As DataTable
    ''' <summary>
    ''' In a DevExpress grid, row handle 0 is the first data row, so the default 0 already points at
    ''' a real row rather than meaning "none".
    ''' </summary>
    Private rowHandle As Integer
    ''' <summary>
    ''' Holds a grid column reference and stays Nothing until assigned, so it must be checked before
    ''' member access.
    ''' </summary>
    Private column As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Typed as the IContainer interface and Nothing until an instance is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields are visible across the assembly. Assigning a new instance moves any
    ''' Handles-bound event handlers onto it.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents Check_giamoi As System.Windows.Forms.CheckBox
    Friend WithEvents btnthanhtoan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Labdiachi As System.Windows.Forms.Label
    Friend WithEvents cmbbanhang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnInCongNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txttienVAT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txttienck As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttienkm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbvat As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Chkmv As System.Windows.Forms.CheckBox
    Friend WithEvents btnInBill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtNoCu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RepositoryItemSearchLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents RepositoryItemSearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtConNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTienTt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents scbodvi As CustomSearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents scbokh As CustomSearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldvt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemCustomSearchLookUpEdit1 As RepositoryItemCustomSearchLookUpEdit
    Friend WithEvents RepositoryItemCustomSearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtNguoinhan As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colnhap As DevExpress.XtraGrid.Columns.GridColumn


    Friend WithEvents btngiamoi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbllai1 As System.Windows.Forms.Label
    Friend WithEvents lbllai As System.Windows.Forms.Label
    ''' <summary>
    ''' The class holds connections for two providers, OLE DB and SQL Server. A command runs only on
    ''' the connection object it is given.
    ''' </summary>
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents LblDS1 As System.Windows.Forms.Label
    Friend WithEvents LblDS As System.Windows.Forms.Label
    Friend WithEvents lblVon As System.Windows.Forms.Label
    Friend WithEvents lblvon1 As System.Windows.Forms.Label
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' SqlConnection1 and SqlCnnKetoan are separate connections, so a SqlCommand uses whichever one
    ''' its Connection property names.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SqlCnnKetoan As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' A SqlDataAdapter's Fill runs its SelectCommand. Its Update pushes added, changed and deleted
    ''' rows through its InsertCommand, UpdateCommand and DeleteCommand, and the four SqlCommand
    ''' fields are named for those roles.
    ''' </summary>
    Friend WithEvents SqlAdpsanpham As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DtsSanpham As Accounts.dtsSanpham
    ''' <summary>
    ''' An ErrorProvider shows an icon beside a given control once SetError is called with a message
    ''' for that control.
    ''' </summary>
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Grb As System.Windows.Forms.GroupBox
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Grhuy As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuyet_toan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSotienVnd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSotien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CmbNVBH As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbKhohang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CbmKho As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTygia As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A DevExpress DateEdit can be left with no value, so reading it as a Date needs a check
    ''' first.
    ''' </summary>
    Friend WithEvents DtpNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbLoai_xuat As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A GridView displays the rows of its GridControl's data source; its columns below decide
    ''' which fields show.
    ''' </summary>
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colSTT As DevExpress.XtraGrid.Columns.GridColumn
End Class

''' <summary>
''' Plain holder for one customer's product record. The setters do no checks, so values reach the
''' stored procedures as given.
''' </summary>
Public Class Pm_Kh_dto
#Region "private"
    ''' <summary>
    ''' Each property below reads and writes its own field directly, with no conversion or check in
    ''' either direction.
    ''' </summary>
    Private _id As Integer
    Private _mapm As String
    Private _makh As String
    Private _ngaytk As Date
    Private _ngaycn As Date
    Private _linkbc As String
    Private _linkupdate As String
    Private _dacdiem As String
    Private _yeucau As String
    Private _update As String
    Private _ghichu As String
#End Region

    ''' <summary>
    ''' Id stays 0 until it is set, and PM_KH_Bll reads it for Update and Delete but not for Insert.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Public Property MaPM() As String
        Get
            Return _mapm
        End Get
        Set(ByVal Value As String)
            _mapm = Value
        End Set
    End Property

    Public Property MaKh() As String
        Get
            Return _makh
        End Get
        Set(ByVal Value As String)
            _makh = Value
        End Set
    End Property

    Public Property NgayTK() As Date
        Get
            Return _ngaytk
        End Get
        Set(ByVal Value As Date)
            _ngaytk = Value
        End Set
    End Property

    Public Property NgayCn() As Date
        Get
            Return _ngaycn
        End Get
        Set(ByVal Value As Date)
            _ngaycn = Value
        End Set
    End Property

    Public Property LinkBC() As String
        Get
            Return _linkbc
        End Get
        Set(ByVal Value As String)
            _linkbc = Value
        End Set
    End Property

    Public Property LinkUpdate() As String
        Get
            Return _linkupdate
        End Get
        Set(ByVal Value As String)
            _linkupdate = Value
        End Set
    End Property

    Public Property DacDiem() As String
        Get
            Return _dacdiem
        End Get
        Set(ByVal Value As String)
            _dacdiem = Value
        End Set
    End Property

    Public Property YeuCau() As String
        Get
            Return _yeucau
        End Get
        Set(ByVal Value As String)
            _yeucau = Value
        End Set
    End Property

    Public Property Update() As String
        Get
            Return _update
        End Get
        Set(ByVal Value As String)
            _update = Value
        End Set
    End Property

    Public Property GhiChu() As String
        Get
            Return _ghichu
        End Get
        Set(ByVal Value As String)
            _ghichu = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every string as Nothing and both dates at 1/1/0001, so set them before saving.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' update comes before yeucau here, and both are String, so swapping them at a call site still
    ''' compiles.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal mapm As String, ByVal makh As String, ByVal ngaytk As Date, ByVal ngaycn As Date, ByVal linkbc As String, ByVal linkup As String, ByVal dacdiem As String, ByVal update As String, ByVal yeucau As String, ByVal ghichu As String)
        ' VB names ignore case, so parameters such as id, mapm and update hide the properties of
        ' the same name. The Me. prefix makes each line set the property rather than reassign the
        ' parameter. The assignments run in a different order from the parameter list, but each
        ' setter touches only its own field, so the order has no effect.
        Me.Id = id
        Me.MaKh = makh
        Me.MaPM = mapm
        Me.LinkBC = linkbc
        ' linkup is the one parameter whose name differs from its property, so here alone the Me.
        ' prefix is not needed.
        Me.LinkUpdate = linkup
        Me.NgayCn = ngaycn
        Me.NgayTK = ngaytk
        Me.DacDiem = dacdiem
        Me.YeuCau = yeucau
        Me.GhiChu = ghichu
        Me.Update = update
    End Sub
End Class

Imports Accounts

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's database on the tests' SQL Server stand-in (ACCOUNTS_SERVER), reached through the
''' start's own connection (TaoCSDL creates it on first use), logged in as the script's admin.
''' </summary>
Public Class CoSoDuLieu
    ''' <summary>The carry-forward date that the new database was made with.</summary>
    Public Shared NgayKetChuyen As Date

    Public Sub New()
        If CnnKetoan.State <> ConnectionState.Open Then
            Program.KetNoi(Environment.GetEnvironmentVariable("ACCOUNTS_SERVER"))
            Dim login As New frmDangNhap
            login.DangNhap("admin", "admin")
            NgayKetChuyen = Bang("SELECT Ngayketchuyen FROM Ket_chuyen").Rows(0)(0)
        End If
    End Sub
End Class

<CollectionDefinition("CSDL")>
Public Class CSDL
    Implements ICollectionFixture(Of CoSoDuLieu)
End Class

using System;
using System.Data;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// The program's database on the tests' SQL Server stand-in (ACCOUNTS_SERVER), reached through the
/// start's own connection (TaoCSDL creates it when missing), logged in as the script's admin.
/// </summary>
public class CoSoDuLieu
{
    public CoSoDuLieu()
    {
        if (Accounts.Common.MdlCommon.CnnKetoan.State != ConnectionState.Open)
        {
            Accounts.Program.KetNoi(Environment.GetEnvironmentVariable("ACCOUNTS_SERVER"));
            new Accounts.frmDangNhap().DangNhap("admin", "admin");
        }
    }
}

[CollectionDefinition("CSDL")]
public class CSDL : ICollectionFixture<CoSoDuLieu>
{
}

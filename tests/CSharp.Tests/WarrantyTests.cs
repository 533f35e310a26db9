/*
 * End-to-end tests of the warranty module against the shared database. Each test seeds a product
 * sold by serial, then drives the module's business-logic facade and its list and entry forms the
 * way a user would. SoldSerial creates the data, Slip files a slip of a given type for a serial,
 * Listed and Delete go through a list form, and Offered reads which serials a slip type may pick.
 * Most tests chain these helpers in the order a serial moves through the slips. State lives only
 * in the database, and each SoldSerial call makes a fresh serial so reruns do not collide.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Braterel.Baohanh;
using BusinessLogic;
using BusinessObjects;
using Common;
using Xunit;

/// <summary>
/// Shares the CSDL collection fixture, so the connection and login are made once before any test
/// here runs.
/// </summary>
[Collection("CSDL")]
public class WarrantyTests
{
    private static DataTable Sql(string sql, params object[] values)
    {
        List<string> names = values.Select((v, i) => "p" + i).ToList();
        DataSet ds = DataAccess.Data.GetDataset(sql, CommandType.Text, names, values.ToList());
        return ds.Tables.Count > 0 ? ds.Tables[0] : null;
    }

    /// <summary>A customer and a supplier with a contact each, a product with 12 months of warranty, and a
    /// new serial bought from the supplier and sold to the customer (or to the unit alone) on vouchers of their own.</summary>
    private static string SoldSerial(string makh = "K17A")
    {
        // Each seed row is inserted only when its key is missing, so the tests can run again on
        // the same database. K17A belongs to unit DV17 and K17N to supplier NCC17.
        Sql("IF NOT EXISTS (SELECT * FROM Don_Vi WHERE Madv = 'DV17') INSERT INTO Don_Vi (Madv, tenvt, TenDv, Diachi, Tel) VALUES ('DV17', 'KH17', N'Khách 17', N'Huế', '0917')");
        Sql("IF NOT EXISTS (SELECT * FROM Don_Vi WHERE Madv = 'NCC17') INSERT INTO Don_Vi (Madv, tenvt, TenDv, Diachi, Tel) VALUES ('NCC17', 'NCC17', N'Hãng 17', N'Hà Nội', '0247')");
        Sql("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'K17A') INSERT INTO Khach_Hang (MaKh, TenKh, Madv, Tel, Dia_chi) VALUES ('K17A', N'An 17', 'DV17', '0911', N'Huế')");
        Sql("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'K17N') INSERT INTO Khach_Hang (MaKh, TenKh, Madv, Tel, Dia_chi) VALUES ('K17N', N'Nam 17', 'NCC17', '0912', N'Hà Nội')");
        Sql("IF NOT EXISTS (SELECT * FROM Bao_hanh WHERE MaBH = 'BH17') INSERT INTO Bao_hanh (MaBH, TenBH, Thoihan) VALUES ('BH17', N'12 tháng', 12)");
        Sql("IF NOT EXISTS (SELECT * FROM Nhom_Sp WHERE MaNhom = 'N17') INSERT INTO Nhom_Sp (MaNhom, TenNhom) VALUES ('N17', N'Nhóm 17')");
        Sql("IF NOT EXISTS (SELECT * FROM San_Pham WHERE MaSP = 'SP17') INSERT INTO San_Pham (MaSP, Manhom, TenSp, DonVT, BH) VALUES ('SP17', 'N17', N'Máy in 17', N'Cái', 'BH17')");
        // The tick count makes the serial new on every call, so slips left by earlier runs never
        // match it.
        string serial = "SN17-" + DateTime.Now.Ticks;
        // Two vouchers: first Loaiphieu true from NCC17's contact K17N with serial type 1, the
        // purchase, then Loaiphieu false to DV17 and makh with type 0, the sale. With makh empty
        // the sale carries only the unit.
        foreach (object[] v in new[] { new object[] { true, "NCC17", "K17N", 1 }, new object[] { false, "DV17", makh, 0 } })
        {
            // The voucher number is one above the current maximum and dated ten days back.
            // SCOPE_IDENTITY returns the new row's id, which the line and serial rows below need.
            long id = Convert.ToInt64(Sql("INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, MaXN, Makho, Madv, Makh, Huy) " +
                "VALUES ((SELECT ISNULL(MAX(Sophieu), 0) + 1 FROM Phieu_Xuat_Nhap), @p0, @p1, 'X', '10', @p2, @p3, 0) SELECT CAST(SCOPE_IDENTITY() AS bigint)",
                v[0], CommonLib.currentdate.AddDays(-10), v[1], v[2]).Rows[0][0]);
            Sql("INSERT INTO Chi_tiet_PXN (IDSophieu, Masp, Soluong, Dongia, VAT) VALUES (@p0, 'SP17', 1, 100, 0)", id);
            Sql("INSERT INTO tbserial (idphieuxn, masp, serial, b_loai, b_tt, b_huy) VALUES (@p0, 'SP17', @p1, @p2, 0, 0)", id, serial, v[3]);
        }
        return serial;
    }

    /// <summary>A slip of the kind for the serial as the entry screen makes it: the item picked from the
    /// screen's product list (proc_sanphambaohanh), its unit and contact, a number, then the header and the line.</summary>
    private static string Slip(string type, string prefix, string serial)
    {
        // Single throws unless the screen's list offers the serial exactly once for this slip
        // type, so a serial not yet eligible fails the test here.
        DataRow item = BrateRelDatabaseFacade.GettbbaohanhctBL().GetsanphamBH(type, false).Tables[0].Select("Serial='" + serial + "'").Single();
        // Asks for the next number under this prefix for the current year and month. The second
        // test checks that its last four digits rise by one.
        string refNo = BrateRelDatabaseFacade.GettbbaohanhBL().GetNewRefNo("BH", prefix, string.Format("{0:yyMM}", CommonLib.currentdate));
        BrateRelDatabaseFacade.GettbbaohanhBL().Add(new tbbaohanh
        {
            RefNo = refNo, C_date = CommonLib.currentdate, R_date = CommonLib.currentdate.AddDays(7), E_date = CommonLib.currentdate,
            CustomerID = (string)item["CustomerId"], CustomerName = (string)item["CustomerName"], CustomerTel = (string)item["CustomerTel"],
            CustomerAdd = (string)item["CustomerAdd"], CustomerEmail = "", KhachHangId = (string)item["KhachHangId"], Ref_type = type,
            Error_Description = "Không lên nguồn", chinhanh = "", nhanvien1 = CommonLib.manv, nhanvien2 = "", khohang = "10", Notes = ""
        });
        // The line links back to the slip the serial came from through RefNo_old, taken from the
        // picked list row.
        BrateRelDatabaseFacade.GettbbaohanhctBL().Add(new tbbaohanhct
        {
            RefNo = refNo, masp = (string)item["masp"], Serial = serial, Error_code = (string)item["Error_code"], SerialNew = "",
            RefNo_old = (string)item["RefNo"], Notes = "", CustomerName = (string)item["CustomerName"]
        });
        return refNo;
    }

    /// <summary>The row of the list screen (loaded as the menu opens it: this month) whose column has the value.</summary>
    private static DataRow Listed(BaseComponent.ListBase list, string value, string column = "RefNo")
    {
        // The list loads its rows when shown, so it must be shown before GetDataTable is read.
        // Closing in finally stops forms from piling up across tests. The result is null when no
        // row matches.
        list.Show();
        try { return list.GetDataTable().Select(column + "='" + value + "'").FirstOrDefault(); }
        finally { list.Close(); }
    }

    private static int Delete(BaseComponent.ListBase list, DataRow row)
    {
        // Delete is non-public on the list form, so it is called by reflection with the row. The
        // tests expect 0 when the slip's maker is another user and 1 otherwise.
        return (int)list.GetType().GetMethod("Delete", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(list, new object[] { row });
    }

    private static string[] Offered(string type)
    {
        // Serials that a slip of this type may pick on the entry screen, read from the same list
        // Slip chooses from.
        return BrateRelDatabaseFacade.GettbbaohanhctBL().GetsanphamBH(type, false).Tables[0].Rows.Cast<DataRow>().Select(r => (string)r["Serial"]).ToArray();
    }

    [Fact]
    public void SoldSerialGoesToTheSupplierAndBackToTheCustomer()
    {
        // A receiving slip (IC) records the unit DV17 as customer and takes the serial off the IC
        // list until the round trip ends.
        string serial = SoldSerial();
        string ic = Slip("IC", "P1", serial);
        Assert.Equal("DV17", Listed(new baohanh1List(), ic)["CustomerID"]);
        Assert.DoesNotContain(serial, Offered("IC"));
        string os = Slip("OS", "P2", serial);
        // Sending to the supplier (OS) names NCC17, and its P4 flag stays false until the serial
        // goes back to the customer.
        DataRow sent = Listed(new baohanh2List(), os);
        Assert.Equal("NCC17", sent["CustomerID"]);
        Assert.False((bool)sent["P4"]);
        // While the serial is at the supplier, it cannot yet be returned to the customer.
        Assert.DoesNotContain(serial, Offered("OC"));
        string back = Slip("IS", "P3", serial);
        Assert.Equal("NCC17", Listed(new baohanh3List(), back)["CustomerID"]);
        // After the serial comes back (IS) and is returned (OC) to contact K17A, the earlier slips
        // get their stage flags set. The serial is then free for a new IC and for no other type.
        string oc = Slip("OC", "P4", serial);
        DataRow returned = Listed(new baohanh4List(), oc);
        Assert.Equal("K17A", returned["KhachHangId"]);
        DataRow received = Listed(new baohanh1List(), ic);
        Assert.True((bool)received["P2"] && (bool)received["P3"] && (bool)received["P4"]);
        Assert.True((bool)Listed(new baohanh2List(), os)["P4"]);
        Assert.Contains(serial, Offered("IC"));
        Assert.DoesNotContain(serial, Offered("OS").Concat(Offered("IS")).Concat(Offered("OC")));
    }

    [Fact]
    public void SlipNumbersFollowOnAndOnlyTheirMakerDeletesThem()
    {
        string serial = SoldSerial();
        string first = Slip("IC", "P1", serial);
        string next = BrateRelDatabaseFacade.GettbbaohanhBL().GetNewRefNo("BH", "P1", string.Format("{0:yyMM}", CommonLib.currentdate));
        // GetNewRefNo only proposes a number, so after one P1 slip the next proposal ends one
        // higher. For example, ...0007 is followed by ...0008.
        Assert.Equal(int.Parse(first.Substring(first.Length - 4)) + 1, int.Parse(next.Substring(next.Length - 4)));
        Sql("UPDATE tbbaohanh SET nhanvien1 = 'khac17' WHERE RefNo = @p0", first);
        var list = new baohanh1List();
        // With nhanvien1 set to another user, the list refuses the delete. Restoring the current
        // user's code lets it go through, which removes the lines and frees the serial.
        Assert.Equal(0, Delete(list, Listed(list, first)));
        Sql("UPDATE tbbaohanh SET nhanvien1 = @p1 WHERE RefNo = @p0", first, CommonLib.manv);
        list = new baohanh1List();
        Assert.Equal(1, Delete(list, Listed(list, first)));
        Assert.Empty(Sql("SELECT * FROM tbbaohanhct WHERE RefNo = @p0", first).Rows);
        Assert.Contains(serial, Offered("IC"));
    }

    [Fact]
    public void ContactAddedFromTheSlipGetsTheNextNumericCode()
    {
        SoldSerial();
        // The highest all-numeric contact code, or null when there is none; in that case the new
        // code must be 1.
        string last = Sql("SELECT CAST(MAX(CAST(MaKh AS bigint)) AS nvarchar(30)) FROM Khach_Hang WHERE ISNUMERIC(MaKh) = 1").Rows[0][0] as string;
        string makh = "";
        BrateRelDatabaseFacade.GetKhachHangBL().Add(new Khach_Hang { TenKh = "Bình 17", Madv = "DV17", Dia_chi = "", Tel = "" }, ref makh);
        // Add fills makh with the new code: a highest code of 41 gives 42.
        Assert.Equal((last == null ? 0 : long.Parse(last)) + 1, long.Parse(makh));
        DataRow kh = Sql("SELECT TenKh, Madv, Dia_chi FROM Khach_Hang WHERE MaKh = @p0", makh).Rows.Cast<DataRow>().Single();
        // The empty address is stored as a dot.
        Assert.Equal(new object[] { "Bình 17", "DV17", "." }, kh.ItemArray);
    }

    [Fact]
    public void JobTypeIsAddedEditedAndDeletedInTheCatalogue()
    {
        Catalog_JobBL bl = BrateRelDatabaseFacade.GetCatalog_JobBL();
        // Removing CV17 first lets the add succeed on a rerun.
        bl.Delete("CV17");
        bl.Add(new Catalog_Job { JobID = "CV17", JobName = "Thay nguồn", Job_Time = 30, Job_Type = "", Job_Cost = 50000m, Job_Fee = 10000m, Notes = "" });
        bl.Update(new Catalog_Job { JobID = "CV17", JobName = "Thay bộ nguồn", Job_Time = 45, Job_Type = "SC", Job_Cost = 60000m, Job_Fee = 10000m, Notes = "" });
        Catalog_Job job = bl.GetByJobID("CV17");
        Assert.Equal("Thay bộ nguồn", job.JobName);
        Assert.Equal(45, job.Job_Time);
        Assert.Equal(60000m, job.Job_Cost);
        var list = new CatalogJobList();
        // Deleting from the list form removes the row, so a fresh list no longer shows it.
        Assert.Equal(1, Delete(list, Listed(list, "CV17", "JobID")));
        Assert.Null(Listed(new CatalogJobList(), "CV17", "JobID"));
    }

    [Fact]
    public void SerialSoldToTheUnitAloneIsPickedOnTheReceivingSlip()
    {
        // An empty makh leaves the sale with the unit DV17 and no contact.
        string serial = SoldSerial("");
        var ui = new baohanh1UI();
        ui.Show();
        try
        {
            // The fields and key handler are looked up on baohanh4UI's type and applied to the
            // baohanh1UI instance.
            FieldInfo Field(string name) => typeof(baohanh4UI).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance);
            ((Control)Field("txtSerial").GetValue(ui)).Text = serial;
            // Simulates pressing Return in the serial box. The asserts below expect the customer
            // name to be filled from the unit and the serial to land in the grid's first row.
            typeof(baohanh4UI).GetMethod("txtSerial_KeyDown", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(ui, new object[] { null, new KeyEventArgs(Keys.Return) });
            Assert.Equal("Khách 17", ((Control)Field("txtCustomerName").GetValue(ui)).Text);
            Assert.Equal(serial, ((DevExpress.XtraGrid.Views.Grid.GridView)Field("gridView1").GetValue(ui)).GetDataRow(0)["Serial"]);
        }
        finally { ui.Close(); }
    }
}

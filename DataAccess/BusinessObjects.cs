/*
 * Plain data holders with auto-properties and no logic or checks, so unset members keep the
 * language defaults: strings null, numbers zero, bools false and DateTime values
 * DateTime.MinValue. Property types must match the column types the data classes cast to.
 * tbRepair_detail_1DA.Populate, for example, casts ID to long, Price to decimal and Repair_type to
 * bool, so changing a type here needs the matching cast and procedure changed too.
 */
using System;

// The entities that the data classes fill from the procedures' rows and pass to them.
namespace BusinessObjects
{
    /// <summary>
    /// Job_Cost and Job_Fee are decimal while Job_Time is a whole int; nothing here relates the
    /// three.
    /// </summary>
    public class Catalog_Job
    {
        public string JobID { get; set; }
        public string JobName { get; set; }
        public int Job_Time { get; set; }
        public string Job_Type { get; set; }
        public decimal Job_Cost { get; set; }
        public decimal Job_Fee { get; set; }
        public string Notes { get; set; }
    }

    /// <summary>
    /// Hanmucno is a double, unlike the decimal money fields of the repair classes, so arithmetic
    /// on it carries binary rounding.
    /// </summary>
    public class Don_Vi
    {
        public long ID { get; set; }
        public string Madv { get; set; }
        public string Tenvt { get; set; }
        public string TenDv { get; set; }
        public string DiaChi { get; set; }
        public string Tel { get; set; }
        public string Fax { get; set; }
        public string Email { get; set; }
        public bool Khoano { get; set; }
        public int Capkh { get; set; }
        public double Hanmucno { get; set; }
    }

    /// <summary>
    /// The class has a long ID and a text code MaKh, and it enforces uniqueness on neither.
    /// </summary>
    public class Khach_Hang
    {
        public long ID { get; set; }
        public string MaKh { get; set; }
        public string TenKh { get; set; }
        public string Dia_chi { get; set; }
        public string Madv { get; set; }
        public string Tel { get; set; }
    }

    /// <summary>
    /// ID is an int here, though most other entities use long. Toncuoi, Dongia, Vat and BH are
    /// strings, so any arithmetic on them must parse them first, while Chietkhau and SL_Toithieu
    /// are doubles.
    /// </summary>
    public class San_Pham
    {
        public int ID { get; set; }
        public string MaSp { get; set; }
        public string Manhom { get; set; }
        public string TenSp { get; set; }
        public string DonVT { get; set; }
        public string Mota { get; set; }
        public string Toncuoi { get; set; }
        public string Dongia { get; set; }
        public string Vat { get; set; }
        public string BH { get; set; }
        public string Mahanghoa { get; set; }
        public int Sogoi_thung { get; set; }
        public string Mavach { get; set; }
        public double Chietkhau { get; set; }
        public string Barcode { get; set; }
        public double SL_Toithieu { get; set; }
    }

    public class tbRepair
    {
        /// <summary>
        /// Detail rows carry the same RepairNo, and tbRepair_detail_1DA.Delete(string) removes
        /// every detail_1 line of one number through it.
        /// </summary>
        public string RepairNo { get; set; }
        public DateTime Create_date { get; set; }
        public string CustomerID { get; set; }
        public string Customer_Name { get; set; }
        public string Customer_Tel { get; set; }
        public string Customer_Email { get; set; }
        public string Customer_Add { get; set; }
        public decimal Sum_Cost { get; set; }
        public string JobID { get; set; }
        public string StaffID { get; set; }
        /// <summary>
        /// Repair_Type is a string here, whereas tbRepair_detail_1.Repair_type is a bool; the two
        /// are separate fields.
        /// </summary>
        public string Repair_Type { get; set; }
        public bool Finish { get; set; }
        public string Notes { get; set; }
        public int Repair_Time_Len { get; set; }
        public DateTime Edit_date { get; set; }
        public string Repair_Staff { get; set; }
        public string Repair_detail { get; set; }
        public string Chinhanh { get; set; }
        public string masp { get; set; }
        public string Serial { get; set; }
        public string Note_SuCo { get; set; }
        public decimal TienDiChuyen { get; set; }
        public string KhachhangID { get; set; }
        public string Repair_cauhinh { get; set; }
        public decimal SoKm { get; set; }
        public string TinhTrang { get; set; }
    }

    public class tbRepair_detail_1
    {
        /// <summary>
        /// After tbRepair_detail_1DA.Add returns, this holds the key the database assigned, so the
        /// same object can then go to Update or Delete(long).
        /// </summary>
        public long ID { get; set; }
        public string RepairNo { get; set; }
        public string Masp { get; set; }
        public string Serial { get; set; }
        public decimal Price { get; set; }
        public string Notes { get; set; }
        public string Serial_new { get; set; }
        public string Error_code { get; set; }
        public bool Repair_type { get; set; }
    }

    public class tbRepair_detail_2
    {
        public long ID { get; set; }
        public string RepairNo { get; set; }
        public string StaffID { get; set; }
        public int Repair_Time { get; set; }
        public decimal Cost { get; set; }
        public string Notes { get; set; }
        public int Repair_time_N { get; set; }
        public DateTime Repair_date { get; set; }
    }

    /// <summary>
    /// ThanhTien is stored as given; the class does not compute it from SoLuong and DonGia.
    /// </summary>
    public class tbRepair_detail_CongViec
    {
        public int Id { get; set; }
        public string RepairNo { get; set; }
        public string MaCv { get; set; }
        public double SoLuong { get; set; }
        public decimal DonGia { get; set; }
        public decimal ThanhTien { get; set; }
        public string GhiChu { get; set; }
    }

    /// <summary>
    /// C_date, R_date and E_date are non-nullable DateTime values, so an unset one holds
    /// DateTime.MinValue rather than null, and Data.CreateParameter passes it as a value, not
    /// DBNull.
    /// </summary>
    public class tbbaohanh
    {
        public string RefNo { get; set; }
        public DateTime C_date { get; set; }
        public DateTime R_date { get; set; }
        public string CustomerID { get; set; }
        public string CustomerName { get; set; }
        public string CustomerTel { get; set; }
        public string CustomerEmail { get; set; }
        public string CustomerAdd { get; set; }
        public bool Service_type { get; set; }
        public string Ref_type { get; set; }
        public int Ref_Status { get; set; }
        public string Error_Description { get; set; }
        public decimal tongtien { get; set; }
        public bool Payment { get; set; }
        public string chinhanh { get; set; }
        public string nhanvien1 { get; set; }
        public string nhanvien2 { get; set; }
        public string khohang { get; set; }
        public DateTime E_date { get; set; }
        public bool look { get; set; }
        public bool huy { get; set; }
        public string Notes { get; set; }
        public string KhachHangId { get; set; }
    }

    /// <summary>
    /// Each line carries its own copy of CustomerName alongside RefNo; nothing here keeps it in
    /// step with tbbaohanh.CustomerName.
    /// </summary>
    public class tbbaohanhct
    {
        public long ID { get; set; }
        public string RefNo { get; set; }
        public string masp { get; set; }
        public string Serial { get; set; }
        public string Error_code { get; set; }
        public bool Repair { get; set; }
        public string SerialNew { get; set; }
        public decimal Price { get; set; }
        public string RefNo_old { get; set; }
        public string Notes { get; set; }
        public string CustomerName { get; set; }
    }
}

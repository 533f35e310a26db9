using System;

namespace Common
{
    /// <summary>
    /// Values of the logged-in session, set by the program's start.
    /// </summary>
    public static class CommonLib
    {
        /// <summary>User name of the logged-in user (Nguoi_Su_Dung.UserName).</summary>
        public static string manv = string.Empty;
        /// <summary>Branch code written on new slips.</summary>
        public static string macn = string.Empty;
        /// <summary>The server's date of today.</summary>
        public static DateTime currentdate = DateTime.Today;
        /// <summary>Product names are prefixed with their group name.</summary>
        public static bool _TenNhom_TenSp;
        /// <summary>Paper size of printed slips; "A5" selects the A5 layouts.</summary>
        public static string KhoIn = string.Empty;

        public static string KhoInAn()
        {
            return KhoIn ?? string.Empty;
        }
    }
}

/*
 * Each property returns a fixed Vietnamese literal used as a dialog caption or message; nothing is
 * read from resource files or varies with culture.
 */
namespace Braterel.Baohanh.Properties
{
    /// <summary>
    /// Message texts of the warranty screens.
    /// </summary>
    internal static class Resources
    {
        internal static string CodeExists { get { return "Mã này đã tồn tại!"; } }
        internal static string CodeIsNotEmpty { get { return "Chưa nhập mã!"; } }
        internal static string NameIsNotEmpty { get { return "Chưa nhập tên!"; } }
        internal static string ErrorCaption { get { return "Lỗi"; } }
        internal static string ConfirmCaption { get { return "Thông báo"; } }
        internal static string successful { get { return "Cập nhật dữ liệu thành công!"; } }
        internal static string InvalidValue { get { return "Giá trị chưa hợp lệ"; } }
        internal static string ConfirmDelete { get { return "Bạn có chắc chắn muốn xóa dòng đang chọn không?"; } }
        /// <summary>
        /// Shown when the current user tries to delete a slip created by someone else.
        /// </summary>
        internal static string DeleteRefused { get { return "Bạn không được xóa phiếu do người khác lập!"; } }
    }
}

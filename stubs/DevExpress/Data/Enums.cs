// Stand-in for DevExpress WinForms: DevExpress.Data enums used by the grid's sorting and summaries.
namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
}

namespace DevExpress.Data.Helpers { internal static class NamespacePlaceholder { } }

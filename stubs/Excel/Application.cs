// Stand-in for Microsoft.Office.Interop.Excel: the application and its workbook list, as frmSanpham
// uses them. There is no Excel window on Linux: Visible is only kept.
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Excel
{
    public interface Application
    {
        Workbooks Workbooks { get; }
        Range Cells { get; }
        bool Visible { get; set; }
    }

    [ProgId("Excel.Application")]
    public class ApplicationClass : Application
    {
        public ApplicationClass()
        {
            Workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks { get; }

        public bool Visible { get; set; }

        // The cells of the active sheet of the active workbook.
        public Range Cells => ((Worksheet)ActiveWorkbook.ActiveSheet).Cells;

        internal Workbook ActiveWorkbook { get; set; }

        // No Excel process to end here.
        public void Quit()
        {
        }
    }

    public class Workbooks
    {
        private readonly ApplicationClass _app;
        private readonly List<Workbook> _books = new List<Workbook>();

        internal Workbooks(ApplicationClass app)
        {
            _app = app;
        }

        public Workbook Add(object Template = null)
        {
            var book = Template is string path ? XlsFile.Read(path) : new Workbook();
            return Activate(book);
        }

        public Workbook Open(string Filename)
        {
            var book = XlsFile.Read(Filename);
            book.FullName = Filename;
            return Activate(book);
        }

        private Workbook Activate(Workbook book)
        {
            _books.Add(book);
            _app.ActiveWorkbook = book;
            return book;
        }
    }

    // Imported by frmThemDonVi.vb, which uses none of it. A class, not an enum: an imported enum
    // would bind that file's Format(...) calls to System.Enum.Format.
    public static class Constants
    {
    }
}

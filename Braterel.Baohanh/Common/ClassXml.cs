using System.Data;
using System.IO;
using System.Windows.Forms;

namespace Common
{
    /// <summary>
    /// Reads the program's XML catalogue files (e.g. XMLCatalog.xml) from the program's folder.
    /// </summary>
    public class ClassXml
    {
        /// <summary>A relative file name is taken from the program's folder.</summary>
        public static string FullPath(string fileName)
        {
            return Path.IsPathRooted(fileName) ? fileName : Path.Combine(Application.StartupPath, fileName);
        }

        /// <summary>A missing file gives an empty DataSet.</summary>
        public DataSet ReadXmlfiletoDataSet(string fileName)
        {
            DataSet ds = new DataSet();
            string path = FullPath(fileName);
            if (File.Exists(path))
                ds.ReadXml(path);
            return ds;
        }
    }
}

using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace BaseComponent
{
    /// <summary>
    /// Query helpers of the screens, on the connection of DataAccess.Data.
    /// </summary>
    public static class Data
    {
        /// <summary>Runs the SQL text and returns its first result table.</summary>
        public static DataTable getTable(string sql)
        {
            return DataAccess.Data.GetDataset(sql, CommandType.Text, null, null).Tables[0];
        }

        /// <summary>True when a row of the table has this value in the column; an empty value gives false.</summary>
        public static bool ChecIDEixts(string table, string column, string value)
        {
            if (string.IsNullOrEmpty(value))
                return false;
            string sql = "select count(*) from [" + table + "] where [" + column + "]=@value";
            DataTable tb = DataAccess.Data.GetDataset(sql, CommandType.Text,
                new List<string> { "value" }, new List<object> { value }).Tables[0];
            return System.Convert.ToInt32(tb.Rows[0][0]) > 0;
        }
    }

    /// <summary>
    /// Fills a look-up editor with a table: the value member is the key, the display member the text shown.
    /// </summary>
    public static class Class_bindingdata
    {
        public static void Load_Combobox(DataTable dt, LookUpEdit editor, string valueMember, string displayMember)
        {
            Load_Combobox(dt, editor.Properties, valueMember, displayMember);
        }

        public static void Load_Combobox(DataTable dt, SearchLookUpEdit editor, string valueMember, string displayMember)
        {
            Load_Combobox(dt, editor.Properties, valueMember, displayMember);
        }

        public static void Load_Combobox(DataTable dt, RepositoryItemLookUpEditBase properties, string valueMember, string displayMember)
        {
            properties.DataSource = dt;
            properties.ValueMember = valueMember;
            properties.DisplayMember = displayMember;
        }
    }

    public static class MessageEx
    {
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon)
        {
            return MessageBox.Show(text, caption, buttons, icon);
        }
    }
}

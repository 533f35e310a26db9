// Stand-in for DevExpress WinForms: DevExpress.XtraEditors.Repository. A repository item holds an editor's settings;
// an editor's Properties IS its repository item, and a grid column's ColumnEdit item makes the cell editor (CreateEditor).
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        private int initCount;
        private bool readOnly, autoHeight = true, allowFocused = true;
        private BorderStyles borderStyle;

        public RepositoryItem()
        {
            Appearance = new AppearanceObject();
            Appearance.Changed += (s, e) => OnPropertiesChanged();
        }

        /// <summary>Raised when a setting changes; editors using this item refresh themselves.</summary>
        public event EventHandler PropertiesChanged;
        public event EventHandler DoubleClick;

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public AppearanceObject Appearance { get; }
        public bool AutoHeight { get => autoHeight; set { autoHeight = value; OnPropertiesChanged(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; OnPropertiesChanged(); } }
        public bool AllowFocused { get => allowFocused; set { allowFocused = value; OnPropertiesChanged(); } }
        public BorderStyles BorderStyle { get => borderStyle; set { borderStyle = value; OnPropertiesChanged(); } }
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }

        /// <summary>The editor that uses this item now (a form's editor, or a grid's cell editor).</summary>
        public BaseEdit OwnerEdit { get; internal set; }
        public bool IsLoading => initCount > 0;

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0 && --initCount == 0) OnPropertiesChanged(); }

        protected void OnPropertiesChanged()
        {
            if (initCount == 0) PropertiesChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Makes an editor control (e.g. for a grid cell) whose Properties is this item.</summary>
        public virtual BaseEdit CreateEditor()
        {
            var edit = CreateEditorInstance();
            edit.AttachProperties(this);
            return edit;
        }

        protected virtual BaseEdit CreateEditorInstance() => new TextEdit();

        /// <summary>The text this item shows for a value (formats, look-up display member, null text).</summary>
        public virtual string GetDisplayText(object editValue) =>
            editValue == null || editValue is DBNull ? "" : editValue.ToString();

        protected internal virtual void RaiseDoubleClick(object sender, EventArgs e) => DoubleClick?.Invoke(sender, e);
    }

    public class RepositoryItemCollection : CollectionBase
    {
        public RepositoryItem this[int index] => (RepositoryItem)List[index];
        public int Add(RepositoryItem item) => List.Add(item);
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) List.Add(i); }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        private string nullText = "";

        public RepositoryItemTextEdit()
        {
            DisplayFormat.Changed += (s, e) => OnPropertiesChanged();
            EditFormat.Changed += (s, e) => OnPropertiesChanged();
        }

        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public MaskProperties Mask { get; } = new MaskProperties();
        public string NullText { get => nullText; set { nullText = value ?? ""; OnPropertiesChanged(); } }
        public string NullValuePrompt { get; set; }
        public bool ValidateOnEnterKey { get; set; }

        protected override BaseEdit CreateEditorInstance() => new TextEdit();

        public override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText;
            return DisplayFormat.GetDisplayText(editValue);
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        protected override BaseEdit CreateEditorInstance() => new MemoEdit();
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        private TextEditStyles textEditStyle;

        public RepositoryItemButtonEdit()
        {
            Buttons.Changed += (s, e) => OnPropertiesChanged();
        }

        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set { textEditStyle = value; OnPropertiesChanged(); } }
        public event ButtonPressedEventHandler ButtonClick;

        protected override BaseEdit CreateEditorInstance() => new ButtonEdit();
        protected internal virtual void RaiseButtonClick(object sender, ButtonPressedEventArgs e) => ButtonClick?.Invoke(sender, e);
    }

    /// <summary>
    /// An editor made from this item is a ButtonEdit in this stub, because CreateEditorInstance is
    /// inherited from the button-edit item, whereas DevExpress makes a TimeEdit for it.
    /// </summary>
    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit { }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public bool ShowPopupShadow { get; set; } = true;
    }

    public class RepositoryItemPopupBaseAutoSearchEdit : RepositoryItemPopupBase { }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemTimeEdit VistaTimeProperties { get; } = new RepositoryItemTimeEdit();
        protected override BaseEdit CreateEditorInstance() => new DateEdit();

        /// <summary>The .NET format of the date shown: DisplayFormat, else the edit mask, else dd/MM/yyyy.</summary>
        public string GetDateFormatString()
        {
            if (!DisplayFormat.IsEmpty && !DisplayFormat.FormatString.Contains("{")) return DisplayFormat.FormatString;
            if (!string.IsNullOrEmpty(Mask.EditMask) && Mask.EditMask.IndexOfAny(new[] { 'd', 'M', 'y' }) >= 0) return Mask.EditMask;
            // With no usable DisplayFormat or date mask, this stub always falls back to a fixed
            // day/month/year pattern, unlike DevExpress, which by default shows dates in the
            // current culture's short date pattern.
            return "dd/MM/yyyy";
        }

        public override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull || "".Equals(editValue)) return NullText;
            if (editValue is string s && DateTime.TryParse(s, out var d)) editValue = d;
            return editValue is DateTime dt ? dt.ToString(GetDateFormatString()) : editValue.ToString();
        }
    }

    public class RepositoryItemBaseSpinEdit : RepositoryItemButtonEdit { }

    public class RepositoryItemSpinEdit : RepositoryItemBaseSpinEdit
    {
        protected override BaseEdit CreateEditorInstance() => new SpinEdit();
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBaseAutoSearchEdit
    {
        public RepositoryItemComboBox()
        {
            Items.Changed += (s, e) => OnPropertiesChanged();
        }

        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        protected override BaseEdit CreateEditorInstance() => new ComboBoxEdit();
    }

    /// <summary>Settings of a look-up: rows of DataSource, the member shown and the member that is the value.</summary>
    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBaseAutoSearchEdit
    {
        private object dataSource;
        private string displayMember = "", valueMember = "";

        public object DataSource { get => dataSource; set { dataSource = value; OnPropertiesChanged(); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; OnPropertiesChanged(); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; OnPropertiesChanged(); } }
        public bool CaseSensitiveSearch { get; set; }

        /// <summary>The rows of DataSource: DataRowView items for a DataTable/DataView, else the list's items.</summary>
        public IList GetRows()
        {
            switch (dataSource)
            {
                case DataTable t: return t.DefaultView;
                case DataSet ds when ds.Tables.Count > 0: return ds.Tables[0].DefaultView;
                case IListSource ls: return ls.GetList();
                case IList l: return l;
                default: return new object[0];
            }
        }

        /// <summary>The value of a member (column or property) of a row; the row itself when member is empty.</summary>
        public static object GetRowValue(object row, string member)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(member)) return row;
            if (row is DataRowView rv) return rv.Row.Table.Columns.Contains(member) ? rv[member] : null;
            if (row is DataRow r) return r.Table.Columns.Contains(member) ? r[member] : null;
            var p = TypeDescriptor.GetProperties(row).Find(member, true);
            return p?.GetValue(row);
        }

        public object GetKeyValue(object row) => GetRowValue(row, valueMember.Length > 0 ? valueMember : displayMember);
        public object GetDisplayValue(object row) => GetRowValue(row, displayMember.Length > 0 ? displayMember : valueMember);

        internal static bool KeysEqual(object a, object b)
        {
            if (a == null || a is DBNull || b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            return string.Equals(Convert.ToString(a).Trim(), Convert.ToString(b).Trim(), StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>Index in GetRows() of the row whose value member equals keyValue; -1 if none.</summary>
        public virtual int GetIndexByKeyValue(object keyValue)
        {
            var rows = GetRows();
            for (int i = 0; i < rows.Count; i++)
                if (KeysEqual(GetKeyValue(rows[i]), keyValue)) return i;
            return -1;
        }

        /// <summary>The DataRowView (or list item) whose value member equals keyValue; Nothing if none.</summary>
        public object GetDataSourceRowByKeyValue(object keyValue)
        {
            int i = GetIndexByKeyValue(keyValue);
            return i < 0 ? null : GetRows()[i];
        }

        public override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText;
            int i = GetIndexByKeyValue(editValue);
            if (i < 0) return "".Equals(editValue) ? NullText : editValue.ToString();
            return DisplayFormat.GetDisplayText(GetDisplayValue(GetRows()[i]));
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        private int popupWidth;

        public RepositoryItemLookUpEdit()
        {
            Columns.Changed += (s, e) => OnPropertiesChanged();
        }

        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public int AutoSearchColumnIndex { get; set; }
        public bool ImmediatePopup { get; set; }
        public int PopupWidth { get => popupWidth; set { popupWidth = value; OnPropertiesChanged(); } }

        protected override BaseEdit CreateEditorInstance() => new LookUpEdit();
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        private string caption = "";

        public string Caption { get => caption; set { caption = value ?? ""; OnPropertiesChanged(); } }
        public bool AutoWidth { get; set; }
        public CheckStyles CheckStyle { get; set; }
        public int RadioGroupIndex { get; set; } = -1;

        protected override BaseEdit CreateEditorInstance() => new CheckEdit();
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        private PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; OnPropertiesChanged(); } }
        protected override BaseEdit CreateEditorInstance() => new PictureEdit();
        public override string GetDisplayText(object editValue) => "";
    }
}

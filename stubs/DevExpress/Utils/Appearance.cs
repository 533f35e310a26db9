// Stand-in for DevExpress WinForms: DevExpress.Utils appearance, format and event-args types, as the program uses them.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum DefaultBoolean { True, False, Default }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum FormatType { None, Numeric, DateTime, Custom }

    public class AppearanceOptions
    {
        private bool useBackColor, useFont, useForeColor, useTextOptions;
        internal event EventHandler Changed;
        public bool UseBackColor { get => useBackColor; set { useBackColor = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseFont { get => useFont; set { useFont = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseForeColor { get => useForeColor; set { useForeColor = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseTextOptions { get => useTextOptions; set { useTextOptions = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    public class TextOptions
    {
        private HorzAlignment hAlignment;
        private VertAlignment vAlignment;
        internal event EventHandler Changed;
        public HorzAlignment HAlignment { get => hAlignment; set { hAlignment = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public VertAlignment VAlignment { get => vAlignment; set { vAlignment = value; Changed?.Invoke(this, EventArgs.Empty); } }
    }

    /// <summary>Colours, font and alignment of a control or a grid part. Setting a value also sets its Use flag;
    /// <see cref="Changed"/> tells the owner to apply them.</summary>
    public class AppearanceObject
    {
        private Color backColor = Color.Empty, backColor2 = Color.Empty, foreColor = Color.Empty;
        private Font font;

        public AppearanceObject()
        {
            Options = new AppearanceOptions();
            TextOptions = new TextOptions();
            Options.Changed += (s, e) => OnChanged();
            TextOptions.Changed += (s, e) => { Options.UseTextOptions = true; };
        }

        public event EventHandler Changed;
        protected virtual void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public AppearanceOptions Options { get; }
        public TextOptions TextOptions { get; }
        public Color BackColor { get => backColor; set { backColor = value; if (!value.IsEmpty) Options.UseBackColor = true; else OnChanged(); } }
        /// <summary>
        /// BackColor2 is stored and raises Changed, but neither ApplyTo nor Combine reads it, so no
        /// gradient is ever drawn. DevExpress paints a gradient from BackColor to BackColor2.
        /// </summary>
        public Color BackColor2 { get => backColor2; set { backColor2 = value; OnChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; if (!value.IsEmpty) Options.UseForeColor = true; else OnChanged(); } }
        public Font Font { get => font; set { font = value; if (value != null) Options.UseFont = true; else OnChanged(); } }

        public bool HasBackColor => Options.UseBackColor && !backColor.IsEmpty;
        public bool HasForeColor => Options.UseForeColor && !foreColor.IsEmpty;
        public bool HasFont => Options.UseFont && font != null;
        public HorzAlignment HAlignment => Options.UseTextOptions ? TextOptions.HAlignment : HorzAlignment.Default;

        /// <summary>Copies the used settings of <paramref name="source"/> over this one.</summary>
        public void Combine(AppearanceObject source)
        {
            if (source == null) return;
            if (source.HasBackColor) BackColor = source.backColor;
            if (source.HasForeColor) ForeColor = source.foreColor;
            if (source.HasFont) Font = source.font;
            if (source.Options.UseTextOptions) TextOptions.HAlignment = source.TextOptions.HAlignment;
        }

        /// <summary>Sets the control's BackColor, ForeColor and Font from the used settings.</summary>
        public void ApplyTo(Control c)
        {
            if (c == null) return;
            if (HasBackColor) c.BackColor = backColor;
            if (HasForeColor) c.ForeColor = foreColor;
            if (HasFont) c.Font = font;
        }

        public static HorizontalAlignment ToHorizontalAlignment(HorzAlignment a) =>
            a == HorzAlignment.Center ? HorizontalAlignment.Center : a == HorzAlignment.Far ? HorizontalAlignment.Right : HorizontalAlignment.Left;

        public static ContentAlignment ToContentAlignment(HorzAlignment a) =>
            a == HorzAlignment.Center ? ContentAlignment.MiddleCenter : a == HorzAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
    }

    public class AppearanceObjectEx : AppearanceObject { }

    public class SerializableAppearanceObject : AppearanceObject { }

    /// <summary>
    /// SuperToolTip holds nothing in this stub, while DevExpress's SuperToolTip holds items such as
    /// a title and content lines.
    /// </summary>
    public class SuperToolTip { }

    public class KeyShortcut
    {
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
    }

    /// <summary>How a value shows as text: FormatType and a .NET format string (e.g. "n0", "dd/MM/yyyy").</summary>
    public class FormatInfo
    {
        private FormatType formatType;
        private string formatString = "";
        public event EventHandler Changed;
        public FormatType FormatType { get => formatType; set { formatType = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public string FormatString { get => formatString; set { formatString = value ?? ""; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool IsEmpty => formatType == FormatType.None || formatString.Length == 0;

        /// <summary>The text of <paramref name="value"/> under this format; plain ToString() when no format applies.
        /// The format works on the value's own type: a string value (e.g. "1100" as EditValue) shows as it is.</summary>
        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (!IsEmpty)
            {
                try
                {
                    return formatString.Contains("{") ? string.Format(formatString, value)
                        : value is IFormattable f ? f.ToString(formatString, null) : value.ToString();
                }
                catch (FormatException) { }
            }
            return value.ToString();
        }
    }

    public class DXMouseEventArgs : MouseEventArgs
    {
        public DXMouseEventArgs(MouseButtons button, int clicks, int x, int y, int delta) : base(button, clicks, x, y, delta) { }
        public bool Handled { get; set; }
        public static DXMouseEventArgs GetMouseArgs(MouseEventArgs e) =>
            e as DXMouseEventArgs ?? new DXMouseEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta);
    }
}

namespace DevExpress.Utils.Win { internal static class NamespacePlaceholder { } }
namespace DevExpress.Utils.Paint { internal static class NamespacePlaceholder { } }
namespace DevExpress.Utils.Drawing { internal static class NamespacePlaceholder { } }
namespace DevExpress.Utils.Menu { internal static class NamespacePlaceholder { } }
namespace DevExpress.Utils.SkinUIHelper { internal static class NamespacePlaceholder { } }

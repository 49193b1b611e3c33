// Stand-in for DevExpress.Utils (appearance objects, SuperToolTip, shared enums), DevExpress.Utils.Drawing
// and DevExpress.LookAndFeel (DefaultLookAndFeel), built on Windows Forms. Only what streamRecorder uses.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }

    /// <summary>Count, indexer and For Each shared by the stand-in's collections; an index out of range gives Nothing.</summary>
    public class ItemList<T> : IEnumerable<T> where T : class
    {
        internal readonly List<T> List = new List<T>();
        public int Count => List.Count;
        public T this[int index] => index >= 0 && index < List.Count ? List[index] : null;
        public IEnumerator<T> GetEnumerator() => List.ToList().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum FormatType { None, Numeric, DateTime, Custom }

    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseFont { get; set; }
        public bool UseImage { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public class TextOptions
    {
        private readonly AppearanceObject owner;
        private HorzAlignment h; private VertAlignment v; private WordWrap w;
        internal TextOptions(AppearanceObject owner) { this.owner = owner; }
        public HorzAlignment HAlignment { get => h; set { h = value; owner.OnChanged(); } }
        public VertAlignment VAlignment { get => v; set { v = value; owner.OnChanged(); } }
        public WordWrap WordWrap { get => w; set { w = value; owner.OnChanged(); } }

        /// <summary>The Windows Forms alignment matching HAlignment/VAlignment.</summary>
        internal ContentAlignment ToContentAlignment(ContentAlignment fallback)
        {
            if (h == HorzAlignment.Default && v == VertAlignment.Default) return fallback;
            int col = h == HorzAlignment.Near ? 0 : h == HorzAlignment.Far ? 2 : 1;
            int row = v == VertAlignment.Top ? 0 : v == VertAlignment.Bottom ? 2 : 1;
            return (ContentAlignment)(1 << (row * 4 + col));
        }
    }

    /// <summary>Colours, font and image of a control part. Owners listen to Changed and apply the set values.</summary>
    public class AppearanceObject
    {
        private Color backColor = Color.Empty, foreColor = Color.Empty;
        private Font font; private Image image;
        public AppearanceObject() { Options = new AppearanceOptions(); TextOptions = new TextOptions(this); }
        internal event EventHandler Changed;
        internal void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
        public Color BackColor { get => backColor; set { backColor = value; OnChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; OnChanged(); } }
        public Font Font { get => font; set { font = value; OnChanged(); } }
        public Image Image { get => image; set { image = value; OnChanged(); } }
        public AppearanceOptions Options { get; private set; }
        public TextOptions TextOptions { get; private set; }

        /// <summary>Gives the control the font and colours that are set, now and on every change.</summary>
        internal void Bind(System.Windows.Forms.Control c, Action more = null)
        {
            Changed += (s, e) =>
            {
                if (font != null) c.Font = font;
                if (!foreColor.IsEmpty) c.ForeColor = foreColor;
                if (!backColor.IsEmpty) c.BackColor = backColor;
                more?.Invoke();
            };
        }
    }

    public class FormatInfo
    {
        public string FormatString { get; set; } = "";
        public FormatType FormatType { get; set; }
    }

    public abstract class BaseToolTipItem
    {
        public string Text { get; set; } = "";
    }
    public class ToolTipTitleItem : BaseToolTipItem { }
    public class ToolTipItem : BaseToolTipItem
    {
        public int LeftIndent { get; set; }
    }

    public class ToolTipItemCollection : List<BaseToolTipItem> { }

    /// <summary>A tooltip made of a title and text lines; the bar items show it as a plain tooltip.</summary>
    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public override string ToString()
        {
            var lines = new List<string>();
            foreach (var i in Items) if (!string.IsNullOrEmpty(i.Text)) lines.Add(i.Text);
            return string.Join(Environment.NewLine, lines);
        }
    }
}

namespace DevExpress.Utils.Drawing
{
    public enum ImageLayoutMode { Default, Stretch, ZoomInside, Squeeze, TopLeft, MiddleCenter }
}

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    public class UserLookAndFeel
    {
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public bool UseDefaultLookAndFeel { get; set; } = true;
    }

    /// <summary>The application-wide look and feel component; Windows Forms draws its own look, so it only holds settings.</summary>
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }
}

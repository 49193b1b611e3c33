// Stand-in for DevExpress XtraEditors controls (SimpleButton, LabelControl, CheckEdit, DateEdit,
// SplitContainerControl, ImageSlider) and their repository items (RepositoryItemProgressBar ...),
// built on Windows Forms: each editor is the matching Windows Forms control with the extra members
// streamRecorder sets. Also the XtraSplashScreen, ViewInfo and Drawing namespaces, which are only imported.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.Utils.Drawing;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    /// <summary>A push button; Appearance's font, colours and text alignment are applied.</summary>
    public class SimpleButton : Button
    {
        public SimpleButton() { Appearance.Bind(this, () => TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.MiddleCenter)); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    /// <summary>A label sized to its text; Appearance's font and colours are applied.</summary>
    public class LabelControl : Label
    {
        public LabelControl() { AutoSize = true; Appearance.Bind(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LabelAutoSizeMode AutoSizeMode { get; set; }
    }

    /// <summary>A check box whose text is Properties.Caption.</summary>
    public class CheckEdit : CheckBox
    {
        public CheckEdit() { Properties.CaptionChanged += (s, e) => Text = Properties.Caption; }
        public RepositoryItemCheckEdit Properties { get; } = new RepositoryItemCheckEdit();
        public object MenuManager { get; set; }
    }

    /// <summary>A date box: DateTime/EditValue set the shown text (raising TextChanged); typed text is parsed back.</summary>
    public class DateEdit : TextBox
    {
        internal const string Format = "yyyy-MM-dd HH:mm";
        private DateTime value;
        private bool hasValue, setting;

        public RepositoryItemDateEdit Properties { get; } = new RepositoryItemDateEdit();
        public object MenuManager { get; set; }

        public DateTime DateTime
        {
            get => hasValue ? value : DateTime.MinValue;
            set
            {
                this.value = value; hasValue = true; setting = true;
                try { Text = value.ToString(Format, CultureInfo.InvariantCulture); }
                finally { setting = false; }
            }
        }

        public object EditValue
        {
            get => hasValue ? (object)value : null;
            set
            {
                if (value is DateTime) { DateTime = (DateTime)value; return; }
                hasValue = false;
                Text = value == null ? "" : Convert.ToString(value, CultureInfo.InvariantCulture);
            }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!setting)
            {
                DateTime d;
                if (DateTime.TryParseExact(Text, Format, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)
                    || DateTime.TryParse(Text, CultureInfo.CurrentCulture, DateTimeStyles.None, out d))
                { value = d; hasValue = true; }
            }
            base.OnTextChanged(e);
        }
    }

    /// <summary>Two panels with a movable splitter; SplitterPosition is the first panel's width.</summary>
    public class SplitContainerControl : SplitContainer, ISupportInitialize
    {
        private int position = -1;

        public SplitContainerControl() { SplitterMoved += (s, e) => { if (position >= 0) position = SplitterDistance; }; }

        public int SplitterPosition { get => position >= 0 ? position : SplitterDistance; set { position = value; ApplyPosition(); } }

        private void ApplyPosition()
        {
            if (position < 0) return;
            try { SplitterDistance = position; } catch (Exception) { /* too small yet; applied on resize */ }
        }

        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); ApplyPosition(); }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { ApplyPosition(); }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Editor settings held by a container control.</summary>
    public class RepositoryItem : Component, ISupportInitialize
    {
        public string Name { get; set; } = "";
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public BorderStyles BorderStyle { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public string NullText { get; set; } = "";
        public bool ReadOnly { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        public Color StartColor { get; set; }
        public Color EndColor { get; set; }
        public ProgressViewStyle ProgressViewStyle { get; set; }
        public bool ShowTitle { get; set; }
        public bool UseParentBackground { get; set; }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        private string caption = "";
        internal event EventHandler CaptionChanged;
        public string Caption { get => caption; set { caption = value ?? ""; CaptionChanged?.Invoke(this, EventArgs.Empty); } }
        public Image PictureChecked { get; set; }
    }

    public class RepositoryItemTimeEdit : RepositoryItem
    {
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public FormatInfo EditFormat { get; } = new FormatInfo();
    }

    public class RepositoryItemDateEdit : RepositoryItem
    {
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public RepositoryItemTimeEdit VistaTimeProperties { get; } = new RepositoryItemTimeEdit();
    }

    public class RepositoryItemCollection : List<RepositoryItem> { }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum ProgressViewStyle { Broken, Solid }
    public enum ButtonPredefines { Glyph, Combo, DropDown, Ellipsis, OK, Close }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        public ButtonPredefines Kind { get; set; }
    }

    public class EditorButtonCollection : List<EditorButton> { }

    public class SliderImageCollection : ItemList<Image>
    {
        internal SliderImageCollection(ImageSlider slider) { Slider = slider; }
        public ImageSlider Slider { get; private set; }
        public void Add(Image image)
        {
            List.Add(image);
            if (Slider.CurrentImageIndex < 0) Slider.CurrentImageIndex = 0;
            Slider.Invalidate();
        }
    }

    /// <summary>Shows one image of Images at a time; SlideNext moves to the following one, if any.</summary>
    public class ImageSlider : Control
    {
        private int current = -1;

        public ImageSlider()
        {
            Images = new SliderImageCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
        }

        public SliderImageCollection Images { get; private set; }
        public int AnimationTime { get; set; }
        public BorderStyles BorderStyle { get; set; }
        public ImageLayoutMode LayoutMode { get; set; }

        /// <summary>Index of the image shown, -1 while there is none.</summary>
        public int CurrentImageIndex { get => current; set { if (value >= -1 && value < Images.Count) { current = value; Invalidate(); } } }

        public void SlideNext() { if (current + 1 < Images.Count) CurrentImageIndex = current + 1; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (current < 0 || current >= Images.Count || Images[current] == null) return;
            var img = Images[current];
            var r = ClientRectangle;
            if (LayoutMode != ImageLayoutMode.Stretch && img.Width > 0 && img.Height > 0)
            {
                float k = Math.Min((float)r.Width / img.Width, (float)r.Height / img.Height);
                int w = (int)(img.Width * k), h = (int)(img.Height * k);
                r = new Rectangle(r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h);
            }
            e.Graphics.DrawImage(img, r);
        }
    }
}

namespace DevExpress.XtraEditors.Controls.ViewInfo
{
    /// <summary>Only the namespace is used (imported by mergechan); nothing lives here.</summary>
    public static class ViewInfoNamespace { }
}

namespace DevExpress.XtraEditors.Drawing
{
    /// <summary>Only the namespace is used (imported by mergechan); nothing lives here.</summary>
    public static class DrawingNamespace { }
}

namespace DevExpress.XtraSplashScreen
{
    /// <summary>Only the namespace is used (imported by main); nothing lives here.</summary>
    public static class SplashScreenNamespace { }
}

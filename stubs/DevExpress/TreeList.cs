// Stand-in for the DevExpress XtraTreeList TreeList control (columns, nodes, selection, focus),
// built on Windows Forms: a Control that draws its header and rows itself and raises FocusedNodeChanged,
// SelectionChanged, KeyDown and MouseUp from the user's mouse and keys.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList.Columns
{
    /// <summary>A column: the node value at its index in Columns; shown when Visible, ordered by VisibleIndex.</summary>
    public class TreeListColumn
    {
        private string caption = "";
        private bool visible;
        private int visibleIndex = -1, width = 75;
        private SortOrder sortOrder;
        internal TreeList Tree;

        public string Caption { get => caption; set { caption = value ?? ""; Tree?.Invalidate(); } }
        public string FieldName { get; set; } = "";
        public string Name { get; set; } = "";
        public StringAlignment ImageAlignment { get; set; }
        public int ImageIndex { get; set; } = -1;
        public int MinWidth { get; set; } = 20;
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        /// <summary>The cell editor; a RepositoryItemProgressBar draws the value (0-100) as a bar.</summary>
        public RepositoryItem ColumnEdit { get; set; }
        public bool Visible { get => visible; set { visible = value; Tree?.Invalidate(); } }
        public int VisibleIndex { get => visibleIndex; set { visibleIndex = value; visible = value >= 0; Tree?.Invalidate(); } }
        public int Width { get => width; set { width = value; Tree?.Invalidate(); } }
        public SortOrder SortOrder { get => sortOrder; set { sortOrder = value; Tree?.RowsChanged(); } }
    }

    public class TreeListColumnCollection : ItemList<TreeListColumn>
    {
        private readonly TreeList tree;
        internal TreeListColumnCollection(TreeList tree) { this.tree = tree; }
        public void Add(TreeListColumn column) { column.Tree = tree; List.Add(column); tree.RowsChanged(); }
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) Add(c); }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    /// <summary>A row: one value per column (node(i) / node.Item(i) by index, column, FieldName or Name).</summary>
    public class TreeListNode
    {
        private readonly List<object> values = new List<object>();
        private int imageIndex = -1, selectImageIndex = -1;

        internal TreeListNode(TreeList tree, TreeListNode parent, object[] data)
        {
            TreeList = tree;
            ParentNode = parent;
            Nodes = new TreeListNodes(tree);
            if (data != null) values.AddRange(data);
        }

        public TreeList TreeList { get; private set; }
        public TreeListNode ParentNode { get; private set; }
        public TreeListNodes Nodes { get; private set; }
        internal int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public int ImageIndex { get => imageIndex; set { imageIndex = value; TreeList.Invalidate(); } }
        public int SelectImageIndex { get => selectImageIndex; set { selectImageIndex = value; TreeList.Invalidate(); } }

        public object this[object columnID] { get => GetValue(columnID); set => SetValue(columnID, value); }

        public object GetValue(object columnID)
        {
            int i = TreeList.ColumnIndex(columnID);
            return i >= 0 && i < values.Count ? values[i] : null;
        }

        public void SetValue(object columnID, object value)
        {
            int i = TreeList.ColumnIndex(columnID);
            if (i < 0) return;
            while (values.Count <= i) values.Add(null);
            values[i] = value;
            TreeList.RowsChanged();
        }
    }

    /// <summary>The child nodes of the tree or of a node.</summary>
    public class TreeListNodes : ItemList<TreeListNode>
    {
        private readonly TreeList tree;
        internal TreeListNodes(TreeList tree) { this.tree = tree; }
        public void Remove(TreeListNode node) { if (node != null && List.Contains(node)) tree.RemoveNode(node, this); }
    }
}

namespace DevExpress.XtraTreeList
{
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }
    public enum LineStyle { None, Percent50, Dark, Light, Wide, Large, Solid }

    public class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode oldNode, TreeListNode node) { OldNode = oldNode; Node = node; }
        public TreeListNode OldNode { get; private set; }
        public TreeListNode Node { get; private set; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);

    /// <summary>The selected nodes; an index past the end gives Nothing.</summary>
    public class TreeListMultiSelection : ItemList<TreeListNode> { }

    public class TreeListAppearanceCollection
    {
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        /// <summary>
        /// This stub never paints with HideSelectionRow; DevExpress uses it for selected rows while
        /// the list lacks focus.
        /// </summary>
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
    }

    public class TreeListOptionsBehavior
    {
        public bool AllowIncrementalSearch { get; set; }
        public bool AutoNodeHeight { get; set; } = true;
        public bool CloseEditorOnLostFocus { get; set; } = true;
        /// <summary>
        /// No cell editor ever opens in this stub, so Editable changes nothing; the DevExpress
        /// TreeList edits cells in place when it is true.
        /// </summary>
        public bool Editable { get; set; } = true;
        public bool SmartMouseHover { get; set; } = true;
    }

    public class TreeListOptionsLayout
    {
        public bool AddNewColumns { get; set; } = true;
        public bool StoreAppearance { get; set; }
    }

    public class TreeListOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool MultiSelect { get; set; }
        public bool UseIndicatorForSelection { get; set; }
    }

    public class TreeListOptionsView
    {
        public bool EnableAppearanceEvenRow { get; set; }
        public bool ShowFocusedFrame { get; set; } = true;
        public bool ShowHorzLines { get; set; } = true;
        public bool ShowVertLines { get; set; } = true;
        public bool ShowIndentAsRowStyle { get; set; }
        /// <summary>
        /// ShowIndicator, ShowRoot and TreeLineStyle have no effect here: this stub draws no
        /// indicator column, tree lines or expand buttons, unlike DevExpress.
        /// </summary>
        public bool ShowIndicator { get; set; } = true;
        public bool ShowRoot { get; set; } = true;
    }

    /// <summary>
    /// Rows of values under column headers. A click or arrow key focuses and selects one row (Ctrl+click adds or
    /// removes a row when MultiSelect); setting FocusedNode does the same. When nodes are loaded and none is
    /// focused, the first row gets the focus without being selected; removing the focused node moves the focus
    /// to its neighbour, again without selecting it.
    /// </summary>
    public class TreeList : Control, ISupportInitialize
    {
        private readonly VScrollBar vbar = new VScrollBar { Dock = DockStyle.Right, Visible = false };
        private TreeListNode focused;
        private List<TreeListNode> rows;
        private int topRow, loading;
        private ImageList selectImageList;

        public TreeList()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw
                | ControlStyles.UserPaint | ControlStyles.Selectable, true);
            TabStop = true;
            BackColor = SystemColors.Window;
            Columns = new TreeListColumnCollection(this);
            Nodes = new TreeListNodes(this);
            vbar.Scroll += (s, e) => { topRow = vbar.Value; Invalidate(); };
            Controls.Add(vbar);
        }

        public TreeListColumnCollection Columns { get; private set; }
        public TreeListNodes Nodes { get; private set; }
        public TreeListMultiSelection Selection { get; } = new TreeListMultiSelection();
        public TreeListAppearanceCollection Appearance { get; } = new TreeListAppearanceCollection();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsLayout OptionsLayout { get; } = new TreeListOptionsLayout();
        public TreeListOptionsSelection OptionsSelection { get; } = new TreeListOptionsSelection();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public int FixedLineWidth { get; set; } = 2;
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public LineStyle TreeLineStyle { get; set; }
        public ImageList SelectImageList { get => selectImageList; set { selectImageList = value; RowsChanged(); } }

        public event FocusedNodeChangedEventHandler FocusedNodeChanged;
        public event EventHandler SelectionChanged;

        public TreeListNode FocusedNode
        {
            get => focused;
            set { if (value == null) SetFocus(null); else if (Rows.Contains(value)) SelectOnly(value); }
        }

        public TreeListNode AppendNode(object[] nodeData, TreeListNode parentNode)
        {
            var node = new TreeListNode(this, parentNode, nodeData);
            (parentNode != null ? parentNode.Nodes : Nodes).List.Add(node);
            RowsChanged();
            return node;
        }

        public void ClearNodes()
        {
            Nodes.List.Clear();
            bool hadSelection = Selection.Count > 0;
            Selection.List.Clear();
            RowsChanged();
            SetFocus(null);
            if (hadSelection) SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        public void BeginUnboundLoad() { loading++; }
        public void EndUnboundLoad() { if (loading > 0) loading--; RowsChanged(); }
        /// <summary>
        /// BeginInit does nothing in this stub, so updates are not put off until EndInit as they
        /// are in the DevExpress TreeList; EndInit only rebuilds the row list.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { RowsChanged(); }

        /// <summary>Handles a key as if the user pressed it in the list (raises KeyDown, then moves the focus).</summary>
        public void PerformKeyDown(Keys key) { OnKeyDown(new KeyEventArgs(key)); }

        internal int ColumnIndex(object id)
        {
            if (id is int || id is short || id is long || id is byte) return Convert.ToInt32(id);
            var col = id as TreeListColumn;
            if (col != null) return Columns.List.IndexOf(col);
            var name = id as string;
            int i = Columns.List.FindIndex(c => c.FieldName == name);
            return i >= 0 ? i : Columns.List.FindIndex(c => c.Name == name);
        }

        internal void RowsChanged()
        {
            rows = null;
            if (loading > 0) return;
            UpdateScroll();
            Invalidate();
            if (focused == null && Rows.Count > 0) SetFocus(Rows[0]);
        }

        internal void RemoveNode(TreeListNode node, TreeListNodes owner)
        {
            int at = Rows.IndexOf(node);
            owner.List.Remove(node);
            rows = null;
            bool selChanged = Selection.List.RemoveAll(n => !Rows.Contains(n)) > 0;
            UpdateScroll();
            Invalidate();
            if (focused != null && !Rows.Contains(focused))
                SetFocus(Rows.Count == 0 ? null : Rows[Math.Max(0, Math.Min(at, Rows.Count - 1))]);
            if (selChanged) SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        private List<TreeListNode> Rows
        {
            get
            {
                if (rows == null) { rows = new List<TreeListNode>(); Flatten(Nodes, rows); }
                return rows;
            }
        }

        private void Flatten(TreeListNodes list, List<TreeListNode> into)
        {
            IEnumerable<TreeListNode> ordered = list.List;
            // Only the first column with a SortOrder sorts the rows in this stub, and it compares
            // the values' text in the current culture. DevExpress can sort by several columns and
            // compares the values themselves, so numbers and dates sort by value rather than as
            // text.
            var sort = Columns.FirstOrDefault(c => c.SortOrder != SortOrder.None);
            if (sort != null)
            {
                Func<TreeListNode, string> key = n => Convert.ToString(n.GetValue(sort));
                ordered = sort.SortOrder == SortOrder.Ascending ? ordered.OrderBy(key, StringComparer.CurrentCulture)
                    : ordered.OrderByDescending(key, StringComparer.CurrentCulture);
            }
            // Each node's children follow it at once and are always shown. This stub has no
            // expanded or collapsed state, while DevExpress shows child nodes only under an
            // expanded parent.
            foreach (var n in ordered.ToList()) { into.Add(n); Flatten(n.Nodes, into); }
        }

        private void SetFocus(TreeListNode node)
        {
            if (focused == node) return;
            var old = focused;
            focused = node;
            EnsureVisible(node);
            Invalidate();
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(old, node));
        }

        private void SelectOnly(TreeListNode node)
        {
            bool selChanged = !(Selection.Count == 1 && Selection[0] == node);
            Selection.List.Clear();
            Selection.List.Add(node);
            SetFocus(node);
            Invalidate();
            if (selChanged) SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        private void Toggle(TreeListNode node)
        {
            if (!Selection.List.Remove(node)) Selection.List.Add(node);
            SetFocus(node);
            Invalidate();
            SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        // ---- layout and drawing ----
        private int HeaderHeight => Font.Height + 6;
        private int RowHeight => Math.Max(Font.Height + 4, selectImageList != null ? selectImageList.ImageSize.Height + 2 : 0);
        private int PageRows => Math.Max(1, (ClientSize.Height - HeaderHeight) / RowHeight);

        private void UpdateScroll()
        {
            int count = Rows.Count, page = PageRows;
            topRow = Math.Max(0, Math.Min(topRow, count - page));
            vbar.Visible = count > page;
            if (!vbar.Visible) return;
            vbar.Maximum = count - 1;
            vbar.LargeChange = page;
            vbar.Value = topRow;
        }

        private void EnsureVisible(TreeListNode node)
        {
            int i = node == null ? -1 : Rows.IndexOf(node);
            if (i < 0) return;
            if (i < topRow) topRow = i;
            else if (i >= topRow + PageRows) topRow = i - PageRows + 1;
            UpdateScroll();
        }

        // The shown columns with their x and width; the last one takes the free width.
        private List<Tuple<TreeListColumn, int, int>> ShownColumns()
        {
            var shown = Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex < 0 ? int.MaxValue : c.VisibleIndex)
                .ThenBy(c => Columns.List.IndexOf(c)).ToList();
            var result = new List<Tuple<TreeListColumn, int, int>>();
            int width = ClientSize.Width - (vbar.Visible ? vbar.Width : 0), x = 0;
            for (int i = 0; i < shown.Count; i++)
            {
                int w = Math.Max(shown[i].Width, shown[i].MinWidth);
                if (i == shown.Count - 1) w = Math.Max(w, width - x);
                result.Add(Tuple.Create(shown[i], x, w));
                x += w;
            }
            return result;
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); UpdateScroll(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var cols = ShownColumns();
            int rh = RowHeight, hh = HeaderHeight, right = cols.Count > 0 ? cols.Last().Item2 + cols.Last().Item3 : 0;
            const TextFormatFlags plain = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix;
            var line = SystemPens.ControlLight;
            foreach (var c in cols)
            {
                var r = new Rectangle(c.Item2, 0, c.Item3, hh);
                g.FillRectangle(SystemBrushes.Control, r);
                ControlPaint.DrawBorder3D(g, r, Border3DStyle.Etched, Border3DSide.Right | Border3DSide.Bottom);
                TextRenderer.DrawText(g, c.Item1.Caption, Font, Rectangle.Inflate(r, -3, 0), SystemColors.ControlText, plain);
            }
            for (int ri = topRow, y = hh; ri < Rows.Count && y < ClientSize.Height; ri++, y += rh)
            {
                var node = Rows[ri];
                bool sel = Selection.List.Contains(node), foc = node == focused;
                Color back = BackColor, fore = ForeColor;
                // Only the BackColor of FocusedRow or SelectedRow is taken here, and their
                // ForeColor and Font are ignored; DevExpress applies the whole appearance.
                var app = foc && !Appearance.FocusedRow.BackColor.IsEmpty ? Appearance.FocusedRow
                    : sel && !Appearance.SelectedRow.BackColor.IsEmpty ? Appearance.SelectedRow : null;
                if (app != null) back = app.BackColor;
                else if (sel) { back = SystemColors.Highlight; fore = SystemColors.HighlightText; }
                using (var b = new SolidBrush(back)) g.FillRectangle(b, 0, y, right, rh);
                if (foc && !sel && OptionsView.ShowFocusedFrame) ControlPaint.DrawFocusRectangle(g, new Rectangle(0, y, right, rh));
                for (int ci = 0; ci < cols.Count; ci++)
                {
                    var col = cols[ci].Item1;
                    var cell = new Rectangle(cols[ci].Item2, y, cols[ci].Item3, rh);
                    int indent = 3;
                    int img = foc ? node.SelectImageIndex : node.ImageIndex;
                    if (ci == 0 && selectImageList != null && img >= 0 && img < selectImageList.Images.Count)
                    {
                        indent += node.Level * 16;
                        var im = selectImageList.Images[img];
                        g.DrawImage(im, cell.X + indent, y + (rh - im.Height) / 2, im.Width, im.Height);
                        indent += im.Width + 3;
                    }
                    else if (ci == 0) indent += node.Level * 16;
                    var value = node.GetValue(col);
                    var text = Convert.ToString(value);
                    // Only a RepositoryItemProgressBar is drawn specially in this stub; any other
                    // ColumnEdit shows the value as plain text, whereas DevExpress paints each
                    // editor's own look.
                    var bar = col.ColumnEdit as RepositoryItemProgressBar;
                    double percent;
                    if (bar != null && value != null && double.TryParse(text, out percent))
                    {
                        percent = Math.Max(0, Math.Min(100, percent));
                        var br = Rectangle.Inflate(cell, -2, -2);
                        using (var b = new SolidBrush(bar.StartColor.IsEmpty ? SystemColors.Highlight : bar.StartColor))
                            g.FillRectangle(b, br.X, br.Y, (int)(br.Width * percent / 100), br.Height);
                        text = bar.ShowTitle ? Math.Round(percent) + "%" : "";
                    }
                    // Only the horizontal alignment of AppearanceCell is used in this stub; its
                    // colours and font are ignored, unlike DevExpress.
                    var h = col.AppearanceCell.TextOptions.HAlignment;
                    var flags = plain | (h == HorzAlignment.Center ? TextFormatFlags.HorizontalCenter : h == HorzAlignment.Far ? TextFormatFlags.Right : 0);
                    TextRenderer.DrawText(g, text, Font, new Rectangle(cell.X + indent, y, Math.Max(0, cell.Width - indent - 3), rh), fore, flags);
                    if (OptionsView.ShowVertLines) g.DrawLine(line, cell.Right - 1, y, cell.Right - 1, y + rh - 1);
                }
                if (OptionsView.ShowHorzLines) g.DrawLine(line, 0, y + rh - 1, right, y + rh - 1);
            }
        }

        // ---- input ----
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (CanFocus) Focus();
            int i = e.Y < HeaderHeight ? -1 : topRow + (e.Y - HeaderHeight) / RowHeight;
            var node = i >= 0 && i < Rows.Count ? Rows[i] : null;
            if (node != null)
            {
                // Shift+click adds no range of rows in this stub; it selects just the clicked row,
                // while DevExpress extends the selection when MultiSelect is on.
                if (e.Button == MouseButtons.Left && OptionsSelection.MultiSelect && (ModifierKeys & Keys.Control) != 0) Toggle(node);
                else if (e.Button == MouseButtons.Left || !Selection.List.Contains(node)) SelectOnly(node);
            }
            base.OnMouseDown(e);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            topRow -= Math.Sign(e.Delta) * 3;
            UpdateScroll();
            Invalidate();
            base.OnMouseWheel(e);
        }

        protected override bool IsInputKey(Keys keyData)
        {
            var k = keyData & Keys.KeyCode;
            return k == Keys.Up || k == Keys.Down || k == Keys.Home || k == Keys.End || k == Keys.Enter || base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            int i = Rows.IndexOf(focused);
            // Only Up, Down, Home and End move the focus in this stub. PageUp, PageDown and the
            // Left and Right keys that DevExpress uses to collapse and expand nodes do nothing
            // here.
            int to = e.KeyCode == Keys.Up ? i - 1 : e.KeyCode == Keys.Down ? i + 1 : e.KeyCode == Keys.Home ? 0
                : e.KeyCode == Keys.End ? Rows.Count - 1 : int.MinValue;
            if (e.Handled || Rows.Count == 0 || to == int.MinValue) return;
            SelectOnly(Rows[Math.Max(0, Math.Min(to, Rows.Count - 1))]);
            e.Handled = true;
        }
    }
}

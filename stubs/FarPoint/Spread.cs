// Stand-in for FarPoint Spread for WinForms: the FpSpread control of FarPoint.Win.Spread.
// It draws its active sheet (headers, cells, colours, spans, check boxes, buttons), keeps an active cell and a
// selection, edits cells (text box, masked box, drop-down list, tick, button) and raises the grid's events.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    /// <summary>
    /// Imitates the FpSpread grid control with a small WinForms implementation that paints only the
    /// active sheet, with one scroll position (a top row and a left column) shared by painting, hit
    /// testing and the scroll bars. Mouse clicks are turned into cells or headers by hit testing.
    /// Keys are looked up first in the focused input map, then in the ancestor map, and only then
    /// in a fixed key table. Both paths end in moving the active cell, which raises LeaveCell
    /// (cancellable) and then EnterCell. Editing lays one child text box, masked box or combo box
    /// over the active cell, and moving away, changing sheet or losing focus ends it. A commit
    /// writes the text back and raises Change only when the cell's text now differs from its text
    /// when editing began, and the endingEdit flag keeps the editor's own Leave and change handlers
    /// from re-entering that commit. Saving and printing read the sheets' cell values and text, not
    /// the drawn grid.
    /// </summary>
    public class SheetViewCollection : System.Collections.ObjectModel.Collection<SheetView>
    {
        readonly FpSpread owner;
        internal SheetViewCollection(FpSpread owner) { this.owner = owner; }
        public void AddRange(SheetView[] sheets) { foreach (var s in sheets) Add(s); }
        public SheetView Add() { var s = new SheetView("Sheet" + (Count + 1)); Add(s); return s; }
        protected override void InsertItem(int index, SheetView item) { item.Parent = owner; base.InsertItem(index, item); owner.Invalidate(); }
        protected override void SetItem(int index, SheetView item) { item.Parent = owner; base.SetItem(index, item); owner.Invalidate(); }
        public SheetView Find(string name) => this.FirstOrDefault(s => s.SheetName == name);
    }

    /// <summary>A view of the grid as the event arguments carry it.</summary>
    public class SpreadView
    {
        public SpreadView(FpSpread spread) { Owner = spread; }
        public FpSpread Owner { get; }
        public SheetView Sheet => Owner?.ActiveSheet;
        public SheetView GetSheetView() => Sheet;
        public TipAppearance TextTipAppearance => Owner?.TextTipAppearance;
        public SpreadView GetActiveWorkbook() => this;
        public int ActiveRowIndex => Sheet?.ActiveRowIndex ?? -1;
        public int ActiveColumnIndex => Sheet?.ActiveColumnIndex ?? -1;
    }

    public class Keystroke
    {
        public Keystroke(Keys keyCode, Keys modifiers) { KeyCode = keyCode; Modifiers = modifiers; }
        public Keystroke(Keys keyCode, Keys modifiers, bool onKeyRelease) : this(keyCode, modifiers) { }
        public Keys KeyCode { get; }
        public Keys Modifiers { get; }
        public override bool Equals(object o) => o is Keystroke k && k.KeyCode == KeyCode && k.Modifiers == Modifiers;
        public override int GetHashCode() => (int)KeyCode ^ (int)Modifiers << 16;
    }

    /// <summary>Names of what a key does in the grid.</summary>
    public class SpreadActions
    {
        readonly string name;
        SpreadActions(string name) { this.name = name; }
        public static readonly object MoveToNextRow = new SpreadActions("MoveToNextRow"), MoveToPreviousRow = new SpreadActions("MoveToPreviousRow"),
            MoveToNextColumn = new SpreadActions("MoveToNextColumn"), MoveToPreviousColumn = new SpreadActions("MoveToPreviousColumn"),
            MoveToNextColumnWrap = new SpreadActions("MoveToNextColumnWrap"), MoveToPreviousColumnWrap = new SpreadActions("MoveToPreviousColumnWrap"),
            StartEditing = new SpreadActions("StartEditing"), StopEditing = new SpreadActions("StopEditing"), CancelEditing = new SpreadActions("CancelEditing"),
            ClipboardCopy = new SpreadActions("ClipboardCopy"), ClipboardPaste = new SpreadActions("ClipboardPaste"), None = new SpreadActions("None");
        public override string ToString() => name;
    }

    public class InputMap
    {
        readonly Dictionary<Keystroke, object> map = new Dictionary<Keystroke, object>();
        public void Put(Keystroke key, object action) => map[key] = action;
        public object Get(Keystroke key) => map.TryGetValue(key, out var a) ? a : null;
        public void Remove(Keystroke key) => map.Remove(key);
    }

    /// <summary>The grid control.</summary>
    [ToolboxItem(true)]
    public class FpSpread : Control, ISupportInitialize
    {
        readonly VScrollBar vbar = new VScrollBar { Visible = false };
        readonly HScrollBar hbar = new HScrollBar { Visible = false };
        readonly ToolTip tip = new ToolTip();
        readonly InputMap focusedMap = new InputMap(), ancestorMap = new InputMap();
        int activeSheetIndex, topRow, leftCol;
        Control editor; int editRow = -1, editCol = -1; string editStartText; bool endingEdit;
        int tipRow = -2, tipCol = -2, anchorRow = -1, anchorCol = -1;
        const int TabHeight = 20;

        public FpSpread()
        {
            Sheets = new SheetViewCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.Selectable | ControlStyles.UserPaint | ControlStyles.SupportsTransparentBackColor, true);
            BackColor = SystemColors.Window;
            Size = new Size(200, 100);
            Controls.Add(vbar); Controls.Add(hbar);
            vbar.Scroll += (s, e) => { topRow = vbar.Value; Invalidate(); };
            hbar.Scroll += (s, e) => { leftCol = hbar.Value; Invalidate(); };
        }

        // ---- events ----
        public event ChangeEventHandler Change;
        public event EditorNotifyEventHandler EditChange, ButtonClicked, ComboCloseUp, ComboSelChange;
        public event EventHandler EditModeOn, EditModeOff;
        public event AdvanceEventHandler Advance;
        public event CellClickEventHandler CellClick, CellDoubleClick;
        public event EnterCellEventHandler EnterCell;
        public event LeaveCellEventHandler LeaveCell;
        public event TextTipFetchEventHandler TextTipFetch;
        public event SelectionChangedEventHandler SelectionChanged;
        public event ClipboardPastingEventHandler ClipboardPasting;
        public event AutoFilteredColumnEventHandler AutoFilteredColumn;
        public event AutoFilteringColumnEventHandler AutoFilteringColumn;
        public event SubEditorOpeningEventHandler SubEditorOpening;
        public event SubEditorClosedEventHandler SubEditorClosed;
        public event AnnotationModeEndingEventHandler AnnotationModeEnding;

        // ---- properties the designers and code set ----
        public SheetViewCollection Sheets { get; }
        public NamedStyleCollection NamedStyles { get; } = new NamedStyleCollection();
        public string About { get; set; } = "";
        public TipAppearance TextTipAppearance { get; set; } = new TipAppearance();
        public TextTipPolicy TextTipPolicy { get; set; }
        public int TextTipDelay { get; set; } = 500;
        public BorderStyle BorderStyle { get; set; } = BorderStyle.Fixed3D;
        public ScrollBarPolicy HorizontalScrollBarPolicy { get; set; }
        public ScrollBarPolicy VerticalScrollBarPolicy { get; set; }
        public FarPoint.Win.VisualStyles VisualStyles { get; set; }
        public bool EditModeReplace { get; set; }
        public ClipboardOptions ClipboardOptions { get; set; }
        public bool RetainSelectionBlock { get; set; } = true;
        public double TabStripRatio { get; set; } = 0.5;
        public ButtonDrawModes ButtonDrawMode { get; set; }
        public FileDialogStart FileDialogStart { get; set; }
        public bool AllowEditOverflow { get; set; }
        public bool AllowCellOverflow { get; set; }
        public bool AllowRowMove { get; set; }
        public bool ScrollBarShowMax { get; set; } = true;
        public bool ScrollBarMaxAlign { get; set; } = true;
        public SelectionBlockOptions SelectionBlockOptions { get; set; } = SelectionBlockOptions.Cells | SelectionBlockOptions.Rows | SelectionBlockOptions.Columns | SelectionBlockOptions.Sheet;
        public ScrollTipPolicy ScrollTipPolicy { get; set; }
        public bool MoveActiveOnFocus { get; set; } = true;
        public int HorizontalScrollBarHeight { get; set; } = 16;
        public VScrollBar VerticalScrollBar => vbar;

        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        public SheetView ActiveSheet
        {
            get => Sheets.Count == 0 ? null : Sheets[Math.Max(0, Math.Min(activeSheetIndex, Sheets.Count - 1))];
            set { int i = Sheets.IndexOf(value); if (i >= 0) ActiveSheetIndex = i; }
        }
        public int ActiveSheetIndex
        {
            get => activeSheetIndex;
            set { if (value == activeSheetIndex) return; EndEdit(true); activeSheetIndex = value; topRow = leftCol = 0; Invalidate(); }
        }
        public Control EditingControl => editor;
        public bool IsEditing => editor != null;
        public int ActiveRowIndex => ActiveSheet?.ActiveRowIndex ?? -1;
        public int ActiveColumnIndex => ActiveSheet?.ActiveColumnIndex ?? -1;

        public SpreadView GetRootWorkbook() => new SpreadView(this);
        public InputMap GetInputMap(InputMapMode mode) => mode == InputMapMode.WhenFocused ? focusedMap : ancestorMap;

        /// <summary>
        /// The viewport indexes taken by these scrolling overloads and by ShowRow are ignored in
        /// this stub, because a single top row and left column serve the whole control, whereas
        /// FpSpread scrolls only the viewport it is given.
        /// </summary>
        public void SetViewportLeftColumn(int column) => SetViewportLeftColumn(0, column);
        public void SetViewportLeftColumn(int viewportIndex, int column) { leftCol = Math.Max(0, column); Invalidate(); }
        public void SetViewportLeftColumn(int rowViewportIndex, int columnViewportIndex, int column) => SetViewportLeftColumn(columnViewportIndex, column);
        public void SetViewportTopRow(int row) => SetViewportTopRow(0, row);
        public void SetViewportTopRow(int viewportIndex, int row) { topRow = Math.Max(0, row); Invalidate(); }
        public void SetViewportTopRow(int rowViewportIndex, int columnViewportIndex, int row) => SetViewportTopRow(rowViewportIndex, row);
        /// <summary>
        /// Both SetActiveViewport overloads do nothing in this stub, whereas FpSpread makes the
        /// given viewport the active one.
        /// </summary>
        public void SetActiveViewport(int rowViewport, int columnViewport) { }
        public void SetActiveViewport(int viewportIndex, int rowViewport, int columnViewport) { }
        public void ShowCell(int rowViewport, int columnViewport, int row, int column, VerticalPosition v, HorizontalPosition h) { ShowRow(rowViewport, row, v); ShowColumn(columnViewport, column, h); }
        public void ShowRow(int rowViewport, int row, VerticalPosition v) { if (row < topRow || v == VerticalPosition.Top) topRow = Math.Max(0, row); else EnsureVisible(row, -1); Invalidate(); }
        void ShowColumn(int columnViewport, int column, HorizontalPosition h) { if (column < leftCol || h == HorizontalPosition.Left) leftCol = Math.Max(0, column); else EnsureVisible(-1, column); Invalidate(); }
        public void ClearSelection() { ActiveSheet?.ClearSelection(); }
        public bool IsBlockSelected => ActiveSheet?.IsBlockSelected ?? false;
        public CellRange GetSelection(int index) => ActiveSheet?.GetSelection(index);

        // ---- geometry ----
        SheetView S => ActiveSheet;
        int Px(float f) => (int)Math.Round(f);
        int ColW(int c) => Px(S.Columns[c].Width);
        int RowH(int r) => Px(S.Rows[r].Height);
        int HeaderH() { if (S == null || !S.ColumnHeader.Visible) return 0; int h = 0; for (int r = 0; r < S.ColumnHeader.RowCount; r++) h += Px(S.ColumnHeader.Rows[r].Height); return h; }
        int HeaderW() { if (S == null || !S.RowHeader.Visible) return 0; int w = 0; for (int c = 0; c < S.RowHeader.ColumnCount; c++) w += Px(S.RowHeader.Columns.Get(c).Visible ? S.RowHeader.A.ColBags.TryGetValue(c, out var b) && b.TryGetValue("Width", out var x) ? Convert.ToSingle(x) : 35f : 0); return w; }
        int RowHeaderColW(int c) => S.RowHeader.Columns.Get(c).Visible ? Px(S.RowHeader.A.ColBags.TryGetValue(c, out var b) && b.TryGetValue("Width", out var x) ? Convert.ToSingle(x) : 35f) : 0;
        int Border => BorderStyle == BorderStyle.None ? 0 : 1;
        Rectangle DataBounds()
        {
            int tabs = Sheets.Count > 1 ? TabHeight : 0;
            return Rectangle.FromLTRB(Border + HeaderW(), Border + HeaderH(), Width - Border - (vbar.Visible ? vbar.Width : 0), Height - Border - Math.Max(hbar.Visible ? hbar.Height : 0, tabs));
        }
        /// <summary>Left edge of a column relative to the data area (may be negative/outside when scrolled away).</summary>
        int ColX(int c) { int x = 0; if (c >= leftCol) for (int i = leftCol; i < c; i++) x += ColW(i); else for (int i = c; i < leftCol; i++) x -= ColW(i); return x; }
        int RowY(int r) { int y = 0; if (r >= topRow) for (int i = topRow; i < r; i++) y += RowH(i); else for (int i = r; i < topRow; i++) y -= RowH(i); return y; }
        Rectangle CellRect(int r, int c)
        {
            var d = DataBounds();
            var span = S.SpanAt(S.Data, r, c);
            int rs = 1, cs = 1;
            if (span != null) { r = span.Row; c = span.Column; rs = span.RowCount; cs = span.ColumnCount; }
            int w = 0, h = 0;
            for (int i = c; i < c + cs && i < S.ColumnCount; i++) w += ColW(i);
            for (int i = r; i < r + rs && i < S.RowCount; i++) h += RowH(i);
            return new Rectangle(d.Left + ColX(c), d.Top + RowY(r), w, h);
        }

        enum Hit { None, Cell, ColumnHeader, RowHeader, Corner, Tab }
        Hit HitTest(Point p, out int row, out int col)
        {
            row = col = -1;
            if (S == null) return Hit.None;
            var d = DataBounds();
            if (Sheets.Count > 1 && p.Y >= Height - TabHeight - Border) { col = Math.Min(Sheets.Count - 1, Math.Max(0, (p.X - Border) / 80)); return p.X - Border < Sheets.Count * 80 ? Hit.Tab : Hit.None; }
            if (p.X >= d.Left) { int x = d.Left; for (int c = leftCol; c < S.ColumnCount && x <= d.Right; c++) { int w = ColW(c); if (p.X < x + w) { col = c; break; } x += w; } }
            if (p.Y >= d.Top) { int y = d.Top; for (int r = topRow; r < S.RowCount && y <= d.Bottom; r++) { int h = RowH(r); if (p.Y < y + h) { row = r; break; } y += h; } }
            if (p.Y < d.Top && p.X < d.Left) return Hit.Corner;
            if (p.Y < d.Top) { if (col < 0) return Hit.None; int y = Border; for (int r = 0; r < S.ColumnHeader.RowCount; r++) { y += Px(S.ColumnHeader.Rows[r].Height); if (p.Y < y) { row = r; break; } } return Hit.ColumnHeader; }
            if (p.X < d.Left) { if (row < 0) return Hit.None; int x = Border; col = 0; for (int c = 0; c < S.RowHeader.ColumnCount; c++) { x += RowHeaderColW(c); if (p.X < x) { col = c; break; } } return Hit.RowHeader; }
            if (row < 0 || col < 0 || !d.Contains(p)) return Hit.None;
            var span = S.SpanAt(S.Data, row, col);
            if (span != null) { row = span.Row; col = span.Column; }
            return Hit.Cell;
        }

        void UpdateScrollBars()
        {
            if (S == null) return;
            var inner = new Rectangle(Border + HeaderW(), Border + HeaderH(), Width - 2 * Border - HeaderW(), Height - 2 * Border - HeaderH());
            int totalH = 0; for (int r = 0; r < S.RowCount; r++) totalH += RowH(r);
            int totalW = 0; for (int c = 0; c < S.ColumnCount; c++) totalW += ColW(c);
            bool v = VerticalScrollBarPolicy == ScrollBarPolicy.Always || VerticalScrollBarPolicy == ScrollBarPolicy.AsNeeded && totalH > inner.Height;
            bool h = HorizontalScrollBarPolicy == ScrollBarPolicy.Always || HorizontalScrollBarPolicy == ScrollBarPolicy.AsNeeded && totalW > inner.Width - (v ? vbar.Width : 0);
            if (h && !v && VerticalScrollBarPolicy == ScrollBarPolicy.AsNeeded && totalH > inner.Height - hbar.Height) v = true;
            int tabs = Sheets.Count > 1 ? TabHeight : 0;
            vbar.SetBounds(Width - Border - vbar.Width, Border, vbar.Width, Height - 2 * Border - Math.Max(h ? hbar.Height : 0, tabs));
            int hx = Border + (tabs > 0 ? Math.Min(Sheets.Count * 80, (int)(Width * TabStripRatio)) : 0);
            hbar.SetBounds(hx, Height - Border - hbar.Height, Width - hx - Border - (v ? vbar.Width : 0), hbar.Height);
            if (vbar.Visible != v) vbar.Visible = v;
            if (hbar.Visible != h) hbar.Visible = h;
            topRow = Math.Max(0, Math.Min(topRow, S.RowCount - 1));
            leftCol = Math.Max(0, Math.Min(leftCol, S.ColumnCount - 1));
            vbar.Maximum = Math.Max(0, S.RowCount - 1); vbar.LargeChange = 1; vbar.Value = Math.Min(topRow, vbar.Maximum);
            hbar.Maximum = Math.Max(0, S.ColumnCount - 1); hbar.LargeChange = 1; hbar.Value = Math.Min(leftCol, hbar.Maximum);
        }

        void EnsureVisible(int row, int col)
        {
            if (S == null) return;
            var d = DataBounds();
            if (row >= 0) { if (row < topRow) topRow = row; else while (topRow < row && RowY(row) + RowH(row) > d.Height) topRow++; }
            if (col >= 0) { if (col < leftCol) leftCol = col; else while (leftCol < col && ColX(col) + ColW(col) > d.Width) leftCol++; }
            Invalidate();
        }

        // ---- painting ----
        protected override void OnPaint(PaintEventArgs pe)
        {
            var g = pe.Graphics;
            g.Clear(Opaque(BackColor, Parent?.BackColor ?? SystemColors.Control));
            if (S == null) { base.OnPaint(pe); return; }
            UpdateScrollBars();
            var d = DataBounds();
            using (var gray = new SolidBrush(Opaque(S.GrayAreaBackColor, Opaque(Parent?.BackColor ?? SystemColors.Control, SystemColors.Control)))) g.FillRectangle(gray, ClientRectangle);
            var font = Font;
            // data cells
            var clip = g.Clip;
            g.SetClip(d);
            var painted = new HashSet<long>();
            for (int r = topRow, y = d.Top; r < S.RowCount && y < d.Bottom; y += RowH(r), r++)
                for (int c = leftCol, x = d.Left; c < S.ColumnCount && x < d.Right; x += ColW(c), c++)
                {
                    if (RowH(r) == 0 || ColW(c) == 0) continue;
                    var span = S.SpanAt(S.Data, r, c);
                    int ar = span?.Row ?? r, ac = span?.Column ?? c;
                    if (!painted.Add(Area.Key(ar, ac))) continue;
                    PaintCell(g, S.Data, ar, ac, CellRect(ar, ac), false);
                }
            foreach (var sel in S.Selections)
                for (int r = Math.Max(topRow, sel.Row < 0 ? 0 : sel.Row); r < S.RowCount && (sel.Row < 0 || r < sel.Row + sel.RowCount); r++)
                {
                    if (RowY(r) > d.Height) break;
                    for (int c = Math.Max(leftCol, sel.Column < 0 ? 0 : sel.Column); c < S.ColumnCount && (sel.Column < 0 || c < sel.Column + sel.ColumnCount); c++)
                    {
                        if (ColX(c) > d.Width) break;
                        using (var b = new SolidBrush(Color.FromArgb(60, S.SelectionBackColor.IsEmpty ? SystemColors.Highlight : S.SelectionBackColor))) g.FillRectangle(b, CellRect(r, c));
                    }
                }
            if (S.RowCount > 0 && S.ColumnCount > 0 && (Focused || editor != null))
                using (var p = new Pen(Color.Black, 2)) { var a = CellRect(S.ActiveRowIndex, S.ActiveColumnIndex); a.Inflate(-1, -1); g.DrawRectangle(p, a); }
            g.Clip = clip;
            // column header
            if (S.ColumnHeader.Visible)
            {
                g.SetClip(new Rectangle(d.Left, Border, d.Width, d.Top - Border));
                painted.Clear();
                for (int hr = 0, y = Border; hr < S.ColumnHeader.RowCount; y += Px(S.ColumnHeader.Rows[hr].Height), hr++)
                    for (int c = leftCol, x = d.Left; c < S.ColumnCount && x < d.Right; x += ColW(c), c++)
                    {
                        var span = S.SpanAt(S.ColumnHeader.A, hr, c);
                        int ar = span?.Row ?? hr, ac = span?.Column ?? c;
                        if (!painted.Add(Area.Key(ar, ac))) continue;
                        int rx = d.Left + ColX(ac), ry = Border, w = 0, h = 0;
                        for (int i = 0; i < ar; i++) ry += Px(S.ColumnHeader.Rows[i].Height);
                        for (int i = ac; i < ac + (span?.ColumnCount ?? 1) && i < S.ColumnCount; i++) w += ColW(i);
                        for (int i = ar; i < ar + (span?.RowCount ?? 1) && i < S.ColumnHeader.RowCount; i++) h += Px(S.ColumnHeader.Rows[i].Height);
                        if (w > 0 && h > 0) PaintCell(g, S.ColumnHeader.A, ar, ac, new Rectangle(rx, ry, w, h), true);
                        if (ar + (span?.RowCount ?? 1) == S.ColumnHeader.RowCount && S.Columns[ac].AllowAutoFilter)
                            ControlPaint.DrawComboButton(g, new Rectangle(rx + w - 14, ry + h - 14, 13, 13), (S.RowFilter as DefaultRowFilter)?.Filters.ContainsKey(ac) == true ? ButtonState.Checked : ButtonState.Flat);
                    }
                g.Clip = clip;
            }
            // row header
            if (S.RowHeader.Visible)
            {
                g.SetClip(new Rectangle(Border, d.Top, d.Left - Border, d.Height));
                for (int r = topRow, y = d.Top; r < S.RowCount && y < d.Bottom; y += RowH(r), r++)
                    for (int c = 0, x = Border; c < S.RowHeader.ColumnCount; x += RowHeaderColW(c), c++)
                        if (RowH(r) > 0 && RowHeaderColW(c) > 0) PaintCell(g, S.RowHeader.A, r, c, new Rectangle(x, y, RowHeaderColW(c), RowH(r)), true);
                g.Clip = clip;
            }
            if (S.ColumnHeader.Visible && S.RowHeader.Visible)
            {
                var corner = new Rectangle(Border, Border, d.Left - Border, d.Top - Border);
                using (var b = new SolidBrush(S.SheetCornerStyle.BackColor.IsEmpty ? SystemColors.Control : S.SheetCornerStyle.BackColor)) g.FillRectangle(b, corner);
                ControlPaint.DrawBorder3D(g, corner, Border3DStyle.RaisedInner);
            }
            if (Sheets.Count > 1)
                for (int i = 0; i < Sheets.Count; i++)
                {
                    var t = new Rectangle(Border + i * 80, Height - Border - TabHeight, 80, TabHeight - 1);
                    g.FillRectangle(i == activeSheetIndex ? Brushes.White : SystemBrushes.Control, t);
                    g.DrawRectangle(SystemPens.ControlDark, t);
                    TextRenderer.DrawText(g, Sheets[i].SheetName, font, t, SystemColors.ControlText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                }
            if (BorderStyle != BorderStyle.None) ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            base.OnPaint(pe);
        }

        static Color Opaque(Color c, Color fallback) => c.IsEmpty || c.A < 255 ? fallback : c;

        void PaintCell(Graphics g, Area a, int r, int c, Rectangle rc, bool header)
        {
            if (rc.Width <= 0 || rc.Height <= 0) return;
            var back = a.Style(r, c, "BackColor") is Color bc && !bc.IsEmpty && bc != Color.Transparent ? bc : header ? SystemColors.Control : SystemColors.Window;
            bool locked = a.IsData && a.Style(r, c, "Locked") is bool lk && lk && S.Protect;
            if (locked && !S.LockBackColor.IsEmpty && !(a.Style(r, c, "BackColor") is Color own && !own.IsEmpty)) back = S.LockBackColor;
            using (var b = new SolidBrush(back)) g.FillRectangle(b, rc);
            var fore = a.Style(r, c, "ForeColor") is Color fc && !fc.IsEmpty ? fc : ForeColor;
            var font = a.Style(r, c, "Font") as Font ?? Font;
            if (header) ControlPaint.DrawBorder3D(g, rc, Border3DStyle.RaisedInner);
            else
            {
                using (var p = new Pen(S.HorizontalGridLine?.Type == GridLineType.None ? back : S.HorizontalGridLine?.Color ?? Color.LightGray)) g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
                using (var p = new Pen(S.VerticalGridLine?.Type == GridLineType.None ? back : S.VerticalGridLine?.Color ?? Color.LightGray)) g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
            }
            (a.Style(r, c, "Border") as FarPoint.Win.IBorder)?.Paint(g, rc);
            if (a.IsData && editor != null && r == editRow && c == editCol) return;
            var text = a.IsData ? S.GetText(r, c) : S.HeaderText(a, r, c);
            var ct = a.IsData ? a.Style(r, c, "CellType") as BaseCellType : null;
            var inner = Rectangle.Inflate(rc, -2, -1);
            if (ct is CheckBoxCellType cb)
            {
                var box = new Rectangle(inner.Left + 1, inner.Top + (inner.Height - 13) / 2, 13, 13);
                ControlPaint.DrawCheckBox(g, box, CheckBoxCellType.IsTrue(S.GetValue(r, c)) ? ButtonState.Checked | ButtonState.Flat : ButtonState.Normal | ButtonState.Flat);
                text = cb.Caption ?? ""; inner = Rectangle.FromLTRB(box.Right + 3, inner.Top, inner.Right, inner.Bottom);
            }
            else if (ct is ButtonCellType bt)
            {
                using (var b = new SolidBrush(bt.ButtonColor.IsEmpty || bt.ButtonColor == Color.Transparent ? SystemColors.Control : bt.ButtonColor)) g.FillRectangle(b, inner);
                ControlPaint.DrawBorder3D(g, inner, Border3DStyle.Raised);
                TextRenderer.DrawText(g, text, font, inner, bt.TextColor.IsEmpty ? fore : bt.TextColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                return;
            }
            else if (ct is ComboBoxCellType && r == S.ActiveRowIndex && c == S.ActiveColumnIndex && !(a.Style(r, c, "Locked") is bool l2 && l2))
            {
                var btn = new Rectangle(inner.Right - 15, inner.Top, 15, inner.Height);
                ControlPaint.DrawComboButton(g, btn, ButtonState.Flat);
                inner.Width -= 16;
            }
            var h = a.Style(r, c, "HorizontalAlignment") is CellHorizontalAlignment ha ? ha : CellHorizontalAlignment.General;
            var v = a.Style(r, c, "VerticalAlignment") is CellVerticalAlignment va ? va : CellVerticalAlignment.General;
            if (h == CellHorizontalAlignment.General) h = header ? CellHorizontalAlignment.Center : ct is NumberCellType || (ct == null && S.GetValue(r, c) is double) ? CellHorizontalAlignment.Right : CellHorizontalAlignment.Left;
            bool wrap = header || ct is EditBaseCellType e && (e.WordWrap || e.Multiline);
            var flags = TextFormatFlags.NoPrefix | (wrap ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis)
                | (h == CellHorizontalAlignment.Right ? TextFormatFlags.Right : h == CellHorizontalAlignment.Center ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left)
                | (v == CellVerticalAlignment.Top ? TextFormatFlags.Top : v == CellVerticalAlignment.Bottom ? TextFormatFlags.Bottom : TextFormatFlags.VerticalCenter);
            if (!string.IsNullOrEmpty(text)) TextRenderer.DrawText(g, text, font, inner, fore, flags);
            if (a.IsData && !string.IsNullOrEmpty(a.Cell(r, c, false)?.TryGetValue("Note", out var note) == true ? note as string : null))
                g.FillPolygon(Brushes.Red, new[] { new Point(rc.Right - 6, rc.Top), new Point(rc.Right - 1, rc.Top), new Point(rc.Right - 1, rc.Top + 5) });
        }

        // ---- active cell ----
        bool CanEnter(int r, int c) => r >= 0 && c >= 0 && r < S.RowCount && c < S.ColumnCount && S.Rows[r].Visible && S.Columns[c].Visible;

        /// <summary>Makes (row, col) the active cell, raising LeaveCell (which may cancel) and EnterCell.</summary>
        bool MoveTo(int row, int col)
        {
            if (S == null || row < 0 || col < 0 || row >= S.RowCount || col >= S.ColumnCount) return false;
            int or = S.ActiveRowIndex, oc = S.ActiveColumnIndex;
            if (row == or && col == oc) return true;
            EndEdit(true);
            var le = new LeaveCellEventArgs(new SpreadView(this), or, oc, row, col);
            LeaveCell?.Invoke(this, le);
            if (le.Cancel) return false;
            if (S == null) return false;
            S.ActiveRowIndex = row; S.ActiveColumnIndex = col;
            EnsureVisible(row, col);
            EnterCell?.Invoke(this, new EnterCellEventArgs(new SpreadView(this), row, col));
            Invalidate();
            return true;
        }

        void Step(int dr, int dc, bool wrap)
        {
            if (S == null || S.RowCount == 0 || S.ColumnCount == 0) return;
            int r = S.ActiveRowIndex, c = S.ActiveColumnIndex;
            for (int guard = 0; guard < S.RowCount * S.ColumnCount + 1; guard++)
            {
                if (wrap)
                {
                    c += dc;
                    if (c >= S.ColumnCount) { c = 0; r++; }
                    if (c < 0) { c = S.ColumnCount - 1; r--; }
                }
                else { r += dr; c += dc; }
                if (r < 0 || r >= S.RowCount || c < 0 || c >= S.ColumnCount)
                {
                    EndEdit(true);
                    if (wrap || dr != 0) Advance?.Invoke(this, new AdvanceEventArgs(dr > 0 || dc > 0, r));
                    // a handler that added rows lets the entry go on into them
                    if (S != null && r >= 0 && r < S.RowCount && c >= 0 && c < S.ColumnCount && CanEnter(r, c)) MoveTo(r, c);
                    return;
                }
                if (CanEnter(r, c)) { MoveTo(r, c); return; }
            }
        }

        void Select(int r1, int c1, int r2, int c2)
        {
            if (S == null) return;
            S.Selections.Clear();
            var range = new CellRange(Math.Min(r1, r2), Math.Min(c1, c2), Math.Abs(r2 - r1) + 1, Math.Abs(c2 - c1) + 1);
            if (r1 == -1) range = new CellRange(-1, Math.Min(c1, c2), -1, Math.Abs(c2 - c1) + 1);
            if (c1 == -1) range = new CellRange(Math.Min(r1, r2), -1, Math.Abs(r2 - r1) + 1, -1);
            if (range.RowCount != 1 || range.ColumnCount != 1) S.Selections.Add(range);
            SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(S, range));
            Invalidate();
        }

        // ---- mouse ----
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!Focused && editor == null) Focus();
            var hit = HitTest(e.Location, out int r, out int c);
            if (hit == Hit.Tab) { ActiveSheetIndex = c; return; }
            if (hit == Hit.None || hit == Hit.Corner || S == null) return;
            var ce = new CellClickEventArgs(new SpreadView(this), r, c, e.X, e.Y, e.Button, hit == Hit.ColumnHeader, hit == Hit.RowHeader);
            CellClick?.Invoke(this, ce);
            if (ce.Cancel || S == null || e.Button != MouseButtons.Left) return;
            if (hit == Hit.ColumnHeader && S.Columns[c].AllowAutoFilter) { ShowFilterMenu(c, e.Location); return; }
            if (hit == Hit.ColumnHeader)
            {
                if (S.Columns[c].AllowAutoSort) { S.SortRows(c, S.Columns[c].SortIndicator != SortIndicator.Ascending); return; }
                MoveTo(Math.Max(0, S.ActiveRowIndex), c); Select(-1, c, -1, c); return;
            }
            if (hit == Hit.RowHeader) { MoveTo(r, Math.Max(0, S.ActiveColumnIndex)); Select(r, -1, r, -1); return; }
            if ((ModifierKeys & Keys.Shift) != 0 && anchorRow >= 0) { Select(anchorRow, anchorCol, r, c); return; }
            if (!MoveTo(r, c)) return;
            anchorRow = r; anchorCol = c;
            if (S.Selections.Count > 0) Select(r, c, r, c);
            var ct = S.Data.Style(r, c, "CellType");
            bool locked = IsLocked(r, c);
            if (ct is CheckBoxCellType && !locked)
            {
                S.SetValue(r, c, !CheckBoxCellType.IsTrue(S.GetValue(r, c)));
                ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), null, r, c));
                Change?.Invoke(this, new ChangeEventArgs(new SpreadView(this), r, c));
            }
            else if (ct is ButtonCellType && !locked) ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), null, r, c));
            else if (ct is ComboBoxCellType && !locked) BeginEdit(null);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var hit = HitTest(e.Location, out int r, out int c);
            if (hit != Hit.Cell && hit != Hit.ColumnHeader && hit != Hit.RowHeader) return;
            var ce = new CellClickEventArgs(new SpreadView(this), r, c, e.X, e.Y, e.Button, hit == Hit.ColumnHeader, hit == Hit.RowHeader);
            CellDoubleClick?.Invoke(this, ce);
            if (!ce.Cancel && hit == Hit.Cell && editor == null && S != null && r == S.ActiveRowIndex && c == S.ActiveColumnIndex) BeginEdit(null);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            var hit = HitTest(e.Location, out int r, out int c);
            if (r == tipRow && c == tipCol) return;
            tipRow = r; tipCol = c; tip.Hide(this);
            if (hit != Hit.Cell && hit != Hit.ColumnHeader && hit != Hit.RowHeader) return;
            string note = hit == Hit.Cell ? S.Cells[r, c].Note : null;
            if (TextTipPolicy == TextTipPolicy.Off && string.IsNullOrEmpty(note)) return;
            var te = new TextTipFetchEventArgs(new SpreadView(this), r, c, hit == Hit.ColumnHeader, hit == Hit.RowHeader) { TipText = note ?? "", ShowTip = !string.IsNullOrEmpty(note) };
            TextTipFetch?.Invoke(this, te);
            if (te.ShowTip && !string.IsNullOrEmpty(te.TipText)) tip.Show(te.TipText, this, e.X + 12, e.Y + 18, 5000);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (S == null || !vbar.Visible) return;
            topRow = Math.Max(0, Math.Min(S.RowCount - 1, topRow - Math.Sign(e.Delta) * 3));
            Invalidate();
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        /// <summary>The drop-down of a filtered column header: (All) and each text of the column.</summary>
        void ShowFilterMenu(int col, Point at)
        {
            var filter = S.RowFilter as DefaultRowFilter;
            if (filter == null) return;
            var menu = new ContextMenuStrip();
            var texts = Enumerable.Range(0, S.RowCount).Select(r => S.GetText(r, col)).Where(t => t != "").Distinct().OrderBy(t => t).ToList();
            foreach (var text in new[] { "(All)" }.Concat(texts))
            {
                var choice = text;
                menu.Items.Add(choice, null, (s, e) =>
                {
                    string value = choice == "(All)" ? null : choice;
                    var ing = new AutoFilteringColumnEventArgs(col);
                    AutoFilteringColumn?.Invoke(this, ing);
                    if (ing.Cancel) return;
                    if (value == null) filter.Filters.Remove(col); else filter.Filters[col] = value;
                    for (int r = 0; r < S.RowCount; r++) S.Rows[r].Visible = true;
                    filter.Apply();
                    Invalidate();
                    AutoFilteredColumn?.Invoke(this, new AutoFilteredColumnEventArgs(col));
                });
            }
            menu.Show(this, at);
        }

        // ---- keyboard ----
        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.Enter: case Keys.Escape: return true;
                case Keys.Tab: return true;
            }
            return base.IsInputKey(keyData);
        }

        object MappedAction(Keys keyData)
        {
            var ks = new Keystroke(keyData & Keys.KeyCode, keyData & Keys.Modifiers);
            return focusedMap.Get(ks) ?? ancestorMap.Get(ks);
        }

        /// <summary>Runs a key's action; true when the key was used.</summary>
        bool DoKey(Keys keyData)
        {
            if (S == null) return false;
            var action = MappedAction(keyData);
            if (action == SpreadActions.MoveToNextRow) { EndEdit(true); Step(1, 0, false); return true; }
            if (action == SpreadActions.MoveToPreviousRow) { EndEdit(true); Step(-1, 0, false); return true; }
            if (action == SpreadActions.MoveToNextColumn) { EndEdit(true); Step(0, 1, false); return true; }
            if (action == SpreadActions.MoveToPreviousColumn) { EndEdit(true); Step(0, -1, false); return true; }
            if (action == SpreadActions.MoveToNextColumnWrap) { EndEdit(true); Step(0, 1, true); return true; }
            if (action == SpreadActions.MoveToPreviousColumnWrap) { EndEdit(true); Step(0, -1, true); return true; }
            if (action == SpreadActions.StartEditing) { BeginEdit(null); return true; }
            if (action == SpreadActions.StopEditing) { EndEdit(true); return true; }
            if (action == SpreadActions.CancelEditing) { EndEdit(false); return true; }
            if (action == SpreadActions.None) return true;
            bool ctrl = (keyData & Keys.Control) != 0, shift = (keyData & Keys.Shift) != 0;
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Tab: EndEdit(true); Step(0, shift ? -1 : 1, true); return true;
                case Keys.Enter: EndEdit(true); Step(0, 1, true); return true;
                case Keys.Escape: if (editor == null) return false; EndEdit(false); return true;
                case Keys.F2: BeginEdit(null); return true;
                case Keys.Up: if (editor is TextBoxBase tb && tb.Multiline) return false; EndEdit(true); Step(-1, 0, false); return true;
                case Keys.Down: if (editor is ComboBox || editor is TextBoxBase t2 && t2.Multiline) return false; EndEdit(true); Step(1, 0, false); return true;
                case Keys.Left: if (editor != null) return false; Step(0, -1, false); return true;
                case Keys.Right: if (editor != null) return false; Step(0, 1, false); return true;
                case Keys.Delete:
                    if (editor != null) return false;
                    foreach (var (r, c) in SelectedCells()) if (!IsLocked(r, c)) { S.SetValue(r, c, null); Change?.Invoke(this, new ChangeEventArgs(new SpreadView(this), r, c)); }
                    return true;
                case Keys.C: if (!ctrl || editor != null) return false; CopyToClipboard(); return true;
                case Keys.V: if (!ctrl || editor != null) return false; PasteFromClipboard(); return true;
            }
            return false;
        }

        protected override bool ProcessDialogKey(Keys keyData) => DoKey(keyData) || base.ProcessDialogKey(keyData);
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (editor != null && editor.ContainsFocus && DoKey(keyData)) return true;
            return base.ProcessCmdKey(ref msg, keyData);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || editor != null || S == null || char.IsControl(e.KeyChar)) return;
            var ct = S.Data.Style(S.ActiveRowIndex, S.ActiveColumnIndex, "CellType");
            if (ct is CheckBoxCellType && e.KeyChar == ' ' && !IsLocked(S.ActiveRowIndex, S.ActiveColumnIndex))
            {
                int r = S.ActiveRowIndex, c = S.ActiveColumnIndex;
                S.SetValue(r, c, !CheckBoxCellType.IsTrue(S.GetValue(r, c)));
                ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), null, r, c));
                Change?.Invoke(this, new ChangeEventArgs(new SpreadView(this), r, c));
                return;
            }
            BeginEdit(e.KeyChar.ToString());
            e.Handled = editor != null;
        }

        IEnumerable<(int, int)> SelectedCells()
        {
            if (S.Selections.Count == 0) { yield return (S.ActiveRowIndex, S.ActiveColumnIndex); yield break; }
            foreach (var s in S.Selections)
                for (int r = Math.Max(0, s.Row); r < (s.Row < 0 ? S.RowCount : Math.Min(S.RowCount, s.Row + s.RowCount)); r++)
                    for (int c = Math.Max(0, s.Column); c < (s.Column < 0 ? S.ColumnCount : Math.Min(S.ColumnCount, s.Column + s.ColumnCount)); c++)
                        yield return (r, c);
        }

        void CopyToClipboard()
        {
            var cells = SelectedCells().ToList();
            var sb = new StringBuilder();
            foreach (var row in cells.GroupBy(x => x.Item1).OrderBy(g => g.Key))
                sb.Append(string.Join("\t", row.OrderBy(x => x.Item2).Select(x => S.GetText(x.Item1, x.Item2)))).Append("\r\n");
            try { Clipboard.SetText(sb.Length == 0 ? " " : sb.ToString()); } catch (Exception) { /* no clipboard on this display */ }
        }

        void PasteFromClipboard()
        {
            string text;
            try { text = Clipboard.GetText(); } catch (Exception) { return; }
            if (string.IsNullOrEmpty(text)) return;
            var lines = text.TrimEnd('\r', '\n').Split(new[] { "\r\n", "\n" }, StringSplitOptions.None);
            int r0 = S.ActiveRowIndex, c0 = S.ActiveColumnIndex;
            var pe = new ClipboardPastingEventArgs(new CellRange(r0, c0, lines.Length, lines.Max(l => l.Split('\t').Length)));
            ClipboardPasting?.Invoke(this, pe);
            if (pe.Handled) return;
            for (int i = 0; i < lines.Length && r0 + i < S.RowCount; i++)
            {
                var parts = lines[i].Split('\t');
                for (int j = 0; j < parts.Length && c0 + j < S.ColumnCount; j++)
                    if (!IsLocked(r0 + i, c0 + j)) { S.SetText(r0 + i, c0 + j, parts[j]); Change?.Invoke(this, new ChangeEventArgs(new SpreadView(this), r0 + i, c0 + j)); }
            }
        }

        // ---- editing ----
        bool IsLocked(int r, int c) =>
            S.OperationMode == OperationMode.ReadOnly || S.OperationMode == OperationMode.RowMode && false ||
            S.Protect && S.Data.Style(r, c, "Locked") is bool b && b;

        void BeginEdit(string typed)
        {
            if (S == null || editor != null || S.RowCount == 0 || S.ColumnCount == 0) return;
            int r = S.ActiveRowIndex, c = S.ActiveColumnIndex;
            if (IsLocked(r, c) || S.OperationMode == OperationMode.SingleSelect || S.OperationMode == OperationMode.MultiSelect || S.OperationMode == OperationMode.ExtendedSelect) return;
            var ct = S.Data.Style(r, c, "CellType") as BaseCellType;
            var kind = ct?.Editor ?? EditorKind.Text;
            if (kind != EditorKind.Text && kind != EditorKind.Combo) return;
            var font = S.Data.Style(r, c, "Font") as Font ?? Font;
            Control ed;
            if (ct is ComboBoxCellType cb)
            {
                var box = new ComboBox { DropDownStyle = cb.Editable ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList, MaxDropDownItems = Math.Max(1, cb.MaxDrop), Font = font };
                box.Items.AddRange((cb.Items ?? new string[0]).Cast<object>().ToArray());
                if (cb.ListWidth > 0) box.DropDownWidth = cb.ListWidth;
                int i = cb.IndexOfValue(S.GetValue(r, c));
                if (i >= 0 && i < box.Items.Count) box.SelectedIndex = i; else if (cb.Editable) box.Text = S.GetText(r, c);
                box.SelectedIndexChanged += (s, e) =>
                {
                    if (endingEdit) return;
                    S.SetValue(r, c, cb.ValueOfIndex(box.SelectedIndex, box.Text));
                    ComboSelChange?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), box, r, c));
                };
                box.DropDownClosed += (s, e) => ComboCloseUp?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), box, r, c));
                box.TextChanged += (s, e) => { if (!endingEdit) EditChange?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), box, r, c)); };
                ed = box;
            }
            else
            {
                TextBoxBase tb;
                if (ct is MaskCellType mk && !string.IsNullOrEmpty(mk.Mask)) tb = new MaskedTextBox(mk.NetMask) { PromptChar = mk.MaskChar == '\0' ? '_' : mk.MaskChar };
                else
                {
                    var t = new TextBox();
                    if (ct is TextCellType tc) { t.PasswordChar = tc.PasswordChar; t.CharacterCasing = tc.CharacterCasing; t.Multiline = tc.Multiline; }
                    tb = t;
                }
                if (ct is EditBaseCellType eb && eb.MaxLength > 0) tb.MaxLength = eb.MaxLength;
                tb.BorderStyle = BorderStyle.None;
                tb.Font = font;
                if (ct is NumberCellType || ct == null && S.GetValue(r, c) is double) { if (tb is TextBox t) t.TextAlign = System.Windows.Forms.HorizontalAlignment.Right; }
                tb.Text = typed ?? (ct is NumberCellType n ? NumberEditText(n, S.GetValue(r, c)) : S.GetText(r, c));
                if (ct is NumberCellType || ct is PercentCellType) tb.KeyPress += (s, e) => { if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '.' && e.KeyChar != '-') e.Handled = true; };
                else if (ct is EditBaseCellType eb2 && eb2.CharacterSet == CharacterSet.Numeric) tb.KeyPress += (s, e) => { if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar)) e.Handled = true; };
                tb.TextChanged += (s, e) => { if (!endingEdit) EditChange?.Invoke(this, new EditorNotifyEventArgs(new SpreadView(this), tb, r, c)); };
                ed = tb;
            }
            editRow = r; editCol = c; editStartText = S.GetText(r, c);
            var rc = CellRect(r, c);
            ed.Bounds = new Rectangle(rc.Left + 1, rc.Top + 1, Math.Max(10, rc.Width - 2), Math.Max(10, rc.Height - 2));
            ed.BackColor = S.Data.Style(r, c, "BackColor") is Color bc && !bc.IsEmpty && bc != Color.Transparent ? bc : SystemColors.Window;
            ed.Leave += (s, e) => { if (!endingEdit) EndEdit(true); };
            editor = ed;
            Controls.Add(ed);
            ed.Focus();
            if (ed is TextBoxBase tbb) { if (typed == null && EditModeReplace) tbb.SelectAll(); else tbb.SelectionStart = tbb.Text.Length; }
            EditModeOn?.Invoke(this, EventArgs.Empty);
            if (ed is ComboBox cbx && typed == null) { try { cbx.DroppedDown = true; } catch (Exception) { /* no list on this display */ } }
            Invalidate();
        }

        static string NumberEditText(NumberCellType n, object v)
        {
            var d = CellType.BaseCellType.ToDouble(v);
            return d.HasValue ? Math.Round(d.Value, Math.Max(0, n.DecimalPlaces)).ToString(CultureInfo.InvariantCulture) : Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        /// <summary>Ends cell editing; with commit, stores the typed value and raises Change when the text changed.</summary>
        void EndEdit(bool commit)
        {
            if (editor == null || endingEdit) return;
            endingEdit = true;
            var ed = editor; int r = editRow, c = editCol;
            try
            {
                bool changed = false;
                if (commit && S != null && r < S.RowCount && c < S.ColumnCount)
                {
                    var ct = S.Data.Style(r, c, "CellType") as BaseCellType;
                    if (ed is ComboBox cb && ct is ComboBoxCellType cct)
                    {
                        if (cb.SelectedIndex >= 0 || cct.Editable) S.SetValue(r, c, cct.ValueOfIndex(cb.SelectedIndex, cb.Text));
                    }
                    else
                    {
                        string text = ed is MaskedTextBox m && !m.MaskCompleted && m.Text.Replace(m.PromptChar.ToString(), "").Trim().Length == 0 ? "" : ed.Text;
                        if (ed is MaskedTextBox m2) text = m2.MaskFull || text.Length == 0 ? m2.Text : m2.Text;
                        S.SetText(r, c, text);
                    }
                    changed = S.GetText(r, c) != editStartText;
                }
                editor = null; editRow = editCol = -1;
                bool hadFocus = ed.ContainsFocus;
                Controls.Remove(ed);
                ed.Dispose();
                if (hadFocus) Focus();
                EditModeOff?.Invoke(this, EventArgs.Empty);
                if (changed) Change?.Invoke(this, new ChangeEventArgs(new SpreadView(this), r, c));
            }
            finally { endingEdit = false; Invalidate(); }
        }

        // ---- output ----
        /// <summary>Writes the sheet as an Excel 2003 XML workbook (Excel opens it under the .xls name).</summary>
        public bool SaveExcel(string fileName) => SaveExcel(fileName, IncludeHeaders.None);
        public bool SaveExcel(string fileName, IncludeHeaders headers)
        {
            var sb = new StringBuilder("<?xml version=\"1.0\"?>\n<?mso-application progid=\"Excel.Sheet\"?>\n<Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\" xmlns:ss=\"urn:schemas-microsoft-com:office:spreadsheet\">\n");
            foreach (var s in Sheets)
            {
                sb.Append("<Worksheet ss:Name=\"").Append(Esc(s.SheetName)).Append("\"><Table>\n");
                bool ch = headers == IncludeHeaders.BothCustomOnly || headers == IncludeHeaders.ColumnHeadersCustomOnly;
                bool rh = headers == IncludeHeaders.BothCustomOnly || headers == IncludeHeaders.RowHeadersCustomOnly;
                if (ch)
                    for (int hr = 0; hr < s.ColumnHeader.RowCount; hr++)
                    {
                        sb.Append("<Row>"); if (rh) sb.Append("<Cell/>");
                        for (int c = 0; c < s.ColumnCount; c++) sb.Append(XCell(s.ColumnHeader.Cells[hr, c].Value));
                        sb.Append("</Row>\n");
                    }
                for (int r = 0; r < s.RowCount; r++)
                {
                    sb.Append("<Row>");
                    if (rh) sb.Append(XCell(s.RowHeader.Cells[r, 0].Value));
                    for (int c = 0; c < s.ColumnCount; c++) { var v = s.GetValue(r, c); sb.Append(XCell(v is double || v is int || v is decimal ? v : (object)s.GetText(r, c))); }
                    sb.Append("</Row>\n");
                }
                sb.Append("</Table></Worksheet>\n");
            }
            File.WriteAllText(fileName, sb.Append("</Workbook>\n").ToString(), Encoding.UTF8);
            return true;
        }
        static string Esc(string s) => System.Security.SecurityElement.Escape(s ?? "");
        static string XCell(object v) => v == null ? "<Cell/>" : v is double || v is int || v is decimal
            ? "<Cell><Data ss:Type=\"Number\">" + Convert.ToString(v, CultureInfo.InvariantCulture) + "</Data></Cell>"
            : "<Cell><Data ss:Type=\"String\">" + Esc(Convert.ToString(v, CultureInfo.CurrentCulture)) + "</Data></Cell>";

        /// <summary>Prints a sheet's cells as a plain table; shows a preview when its PrintInfo asks for one.</summary>
        public void PrintSheet(int sheetIndex)
        {
            var s = sheetIndex >= 0 && sheetIndex < Sheets.Count ? Sheets[sheetIndex] : ActiveSheet;
            if (s == null) return;
            var doc = new System.Drawing.Printing.PrintDocument { DocumentName = string.IsNullOrEmpty(s.PrintInfo.JobName) ? s.SheetName : s.PrintInfo.JobName };
            if (!string.IsNullOrEmpty(s.PrintInfo.Printer)) doc.PrinterSettings.PrinterName = s.PrintInfo.Printer;
            doc.DefaultPageSettings.Landscape = s.PrintInfo.Orientation == PrintOrientation.Landscape;
            int next = s.PrintInfo.RowStart;
            doc.PrintPage += (o, e) =>
            {
                float y = e.MarginBounds.Top;
                int last = s.PrintInfo.RowEnd >= 0 ? Math.Min(s.PrintInfo.RowEnd, s.RowCount - 1) : s.RowCount - 1;
                if (!string.IsNullOrEmpty(s.PrintInfo.Header)) { e.Graphics.DrawString(s.PrintInfo.Header, Font, Brushes.Black, e.MarginBounds.Left, y); y += Font.Height * 2; }
                for (; next <= last && y < e.MarginBounds.Bottom; next++)
                {
                    if (!s.Rows[next].Visible) continue;
                    float x = e.MarginBounds.Left;
                    for (int c = 0; c < s.ColumnCount; c++)
                    {
                        float w = s.Columns[c].Width; if (w <= 0) continue;
                        e.Graphics.DrawString(s.GetText(next, c), s.Data.Style(next, c, "Font") as Font ?? Font, Brushes.Black, new RectangleF(x, y, w, s.Rows[next].Height));
                        if (s.PrintInfo.ShowGrid) e.Graphics.DrawRectangle(Pens.LightGray, x, y, w, s.Rows[next].Height);
                        x += w;
                    }
                    y += s.Rows[next].Height;
                }
                e.HasMorePages = next <= last;
            };
            if (s.PrintInfo.Preview) using (var dlg = new PrintPreviewDialog { Document = doc }) dlg.ShowDialog(FindForm());
            else if (!s.PrintInfo.ShowPrintDialog) doc.Print();
            else using (var dlg = new PrintDialog { Document = doc }) if (dlg.ShowDialog(FindForm()) == DialogResult.OK) doc.Print();
        }
        public void PrintSheet(SheetView sheet) => PrintSheet(Sheets.IndexOf(sheet));

        protected override void Dispose(bool disposing) { if (disposing) tip.Dispose(); base.Dispose(disposing); }
    }

}

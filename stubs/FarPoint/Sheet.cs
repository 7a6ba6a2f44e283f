// Stand-in for FarPoint Spread for WinForms: the sheet model of FarPoint.Win.Spread (SheetView, cells, rows,
// columns, headers, styles). A sheet keeps its cells' values, formulas and styles, and computes its formulas.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    /// <summary>Property bag of a cell, row, column or style.</summary>
    internal sealed class Bag : Dictionary<string, object> { }

    /// <summary>Appearance shared by styles: what a cell, row, column or named style can set.</summary>
    public class StyleInfo
    {
        internal readonly Bag Props = new Bag();
        T Get<T>(string k) => Props.TryGetValue(k, out var v) && v is T t ? t : default(T);
        public Color BackColor { get => Get<Color>("BackColor"); set => Props["BackColor"] = value; }
        public Color ForeColor { get => Get<Color>("ForeColor"); set => Props["ForeColor"] = value; }
        public Font Font { get => Get<Font>("Font"); set => Props["Font"] = value; }
        public ICellType CellType { get => Get<ICellType>("CellType"); set => Props["CellType"] = value; }
        public CellHorizontalAlignment HorizontalAlignment { get => Get<CellHorizontalAlignment>("HorizontalAlignment"); set => Props["HorizontalAlignment"] = value; }
        public CellVerticalAlignment VerticalAlignment { get => Get<CellVerticalAlignment>("VerticalAlignment"); set => Props["VerticalAlignment"] = value; }
        public bool Locked { get => Get<bool>("Locked"); set => Props["Locked"] = value; }
        public FarPoint.Win.IBorder Border { get => Get<FarPoint.Win.IBorder>("Border"); set => Props["Border"] = value; }
        public string Parent { get => Get<string>("Parent"); set => Props["Parent"] = value; }
        public FarPoint.Win.VisualStyles VisualStyles { get => Get<FarPoint.Win.VisualStyles>("VisualStyles"); set => Props["VisualStyles"] = value; }
        public FarPoint.Win.Spread.CellType.ICellType Renderer { get => Get<ICellType>("CellType"); set => Props["CellType"] = value; }
    }

    /// <summary>A style with a name, kept in FpSpread.NamedStyles and referred to by StyleName.</summary>
    public class NamedStyle : StyleInfo
    {
        public NamedStyle() { }
        public NamedStyle(string name) { Name = name; }
        public NamedStyle(string name, string parent) { Name = name; Parent = parent; }
        public string Name { get; set; }
    }

    public class NamedStyleCollection : List<NamedStyle>
    {
        public NamedStyle Find(string name) => name == null ? null : this.LastOrDefault(s => s.Name == name);
    }

    public class TipAppearance
    {
        public Color BackColor { get; set; } = SystemColors.Info;
        public Color ForeColor { get; set; } = SystemColors.InfoText;
        public Font Font { get; set; }
    }

    /// <summary>One part of a sheet that holds cells: the data area, the column header or the row header.</summary>
    internal sealed class Area
    {
        public readonly SheetView Sheet; public readonly bool IsData;
        public readonly Dictionary<long, Bag> Cells = new Dictionary<long, Bag>();
        public Dictionary<int, Bag> RowBags, ColBags;
        public Func<int> RowCount, ColumnCount;
        public readonly Bag RowDefault, ColDefault;
        public readonly StyleInfo DefaultStyle = new StyleInfo();
        public Area(SheetView sheet, bool isData, Dictionary<int, Bag> rows, Dictionary<int, Bag> cols, Bag rowDefault, Bag colDefault, Func<int> rowCount, Func<int> colCount)
        { Sheet = sheet; IsData = isData; RowBags = rows; ColBags = cols; RowDefault = rowDefault; ColDefault = colDefault; RowCount = rowCount; ColumnCount = colCount; }
        public static long Key(int r, int c) => ((long)r << 32) | (uint)c;
        public Bag Cell(int r, int c, bool create)
        {
            long k = Key(r, c);
            if (!Cells.TryGetValue(k, out var b) && create) Cells[k] = b = new Bag();
            return b;
        }
        public static Bag Band(Dictionary<int, Bag> d, int i, bool create)
        {
            if (!d.TryGetValue(i, out var b) && create) d[i] = b = new Bag();
            return b;
        }
        /// <summary>A style property as it applies to a cell: cell, row, column, their named styles, then the defaults.</summary>
        public object Style(int r, int c, string key)
        {
            object v;
            var cell = Cell(r, c, false); var row = Band(RowBags, r, false); var col = Band(ColBags, c, false);
            foreach (var b in new[] { cell, row, col, RowDefault, ColDefault })
                if (b != null && b.TryGetValue(key, out v)) return v;
            foreach (var b in new[] { cell, row, col, RowDefault, ColDefault })
                if (b != null && b.TryGetValue("StyleName", out v) && (v = Named(v as string, key)) != null) return v;
            if (DefaultStyle.Props.TryGetValue(key, out v)) return v;
            return Named(DefaultStyle.Parent ?? (IsData ? Sheet.DefaultStyleName : null), key);
        }
        object Named(string name, string key)
        {
            for (int depth = 0; name != null && depth < 10; depth++)
            {
                var s = Sheet.Parent?.NamedStyles.Find(name);
                if (s == null) return null;
                if (s.Props.TryGetValue(key, out var v)) return v;
                name = s.Parent;
            }
            return null;
        }
    }

    /// <summary>A cell or a block of cells; setting a property sets it on every cell of the block.</summary>
    public class Cell
    {
        internal readonly Area A; readonly int r1, c1, r2, c2;
        internal Cell(Area area, int row, int column, int row2, int column2) { A = area; r1 = row; c1 = column; r2 = row2; c2 = column2; }
        public Row Row => A.Sheet.Rows[r1];
        public int Column => c1;
        public int Row2 => r2;
        public int Column2 => c2;
        object Get(string k) => A.Style(r1, c1, k);
        T Get<T>(string k) => Get(k) is T t ? t : default(T);
        object Own(string k) => A.Cell(r1, c1, false) is Bag b && b.TryGetValue(k, out var v) ? v : null;
        void Set(string k, object v)
        {
            for (int r = r1; r <= r2; r++) for (int c = c1; c <= c2; c++) A.Cell(r, c, true)[k] = v;
            A.Sheet.Touch();
        }

        public object Value
        {
            get => A.IsData ? A.Sheet.GetValue(r1, c1) : Own("Value");
            set
            {
                for (int r = r1; r <= r2; r++) for (int c = c1; c <= c2; c++)
                    if (A.IsData) { if (!(A.Sheet.Initializing && !string.IsNullOrEmpty(A.Sheet.GetFormula(r, c)))) A.Sheet.SetValue(r, c, value); }
                    else { A.Cell(r, c, true)["Value"] = value; A.Sheet.Touch(); }
            }
        }
        public string Text
        {
            get => A.IsData ? A.Sheet.GetText(r1, c1) : A.Sheet.HeaderText(A, r1, c1);
            set
            {
                for (int r = r1; r <= r2; r++) for (int c = c1; c <= c2; c++)
                    if (A.IsData) A.Sheet.SetText(r, c, value); else { A.Cell(r, c, true)["Value"] = value; A.Sheet.Touch(); }
            }
        }
        public string Formula
        {
            get => A.Sheet.GetFormula(r1, c1);
            set { for (int r = r1; r <= r2; r++) for (int c = c1; c <= c2; c++) A.Sheet.SetFormula(r, c, value); }
        }
        public object Value2 { get => Value; set => Value = value; }
        public ICellType CellType { get => Get<ICellType>("CellType"); set => Set("CellType", value); }
        public Color BackColor { get => Get<Color>("BackColor"); set => Set("BackColor", value); }
        public Color ForeColor { get => Get<Color>("ForeColor"); set => Set("ForeColor", value); }
        public Font Font { get => Get<Font>("Font"); set => Set("Font", value); }
        public bool Locked { get => Get<bool>("Locked"); set => Set("Locked", value); }
        public bool TabStop { get => !(Get("TabStop") is bool b) || b; set => Set("TabStop", value); }
        public CellHorizontalAlignment HorizontalAlignment { get => Get<CellHorizontalAlignment>("HorizontalAlignment"); set => Set("HorizontalAlignment", value); }
        public CellVerticalAlignment VerticalAlignment { get => Get<CellVerticalAlignment>("VerticalAlignment"); set => Set("VerticalAlignment", value); }
        public FarPoint.Win.IBorder Border { get => Get<FarPoint.Win.IBorder>("Border"); set => Set("Border", value); }
        public string StyleName { get => Own("StyleName") as string; set => Set("StyleName", value); }
        public object Tag { get => Own("Tag"); set => Set("Tag", value); }
        public string Note { get => Own("Note") as string; set => Set("Note", value); }
        public NoteStyle NoteStyle { get => Own("NoteStyle") is NoteStyle n ? n : NoteStyle.PopupNote; set => Set("NoteStyle", value); }
        public Color NoteIndicatorColor { get => Get<Color>("NoteIndicatorColor"); set => Set("NoteIndicatorColor", value); }
        public bool Resizable { get => !(Get("Resizable") is bool b) || b; set => Set("Resizable", value); }
        public FarPoint.Win.TextOrientation TextOrientation { get => Get<FarPoint.Win.TextOrientation>("TextOrientation"); set => Set("TextOrientation", value); }
        public int ColumnSpan
        {
            get => Own("ColumnSpan") is int n ? n : 1;
            set { A.Cell(r1, c1, true)["ColumnSpan"] = value; A.Sheet.Touch(); }
        }
        public int RowSpan
        {
            get => Own("RowSpan") is int n ? n : 1;
            set { A.Cell(r1, c1, true)["RowSpan"] = value; A.Sheet.Touch(); }
        }
        public string ParseFormatString { get => Own("ParseFormatString") as string; set => Set("ParseFormatString", value); }
        public IFormatProvider ParseFormatInfo { get => Own("ParseFormatInfo") as IFormatProvider; set => Set("ParseFormatInfo", value); }
        public FarPoint.Win.VisualStyles VisualStyles { get => Get<FarPoint.Win.VisualStyles>("VisualStyles"); set => Set("VisualStyles", value); }
        public void ResetText() => Value = null;
    }

    /// <summary>A row or a column (or a run of them, or the default one when Index is -1).</summary>
    public abstract class Band
    {
        internal readonly Area A; internal readonly int i1, i2; readonly bool isRow;
        internal Band(Area area, int index, int index2, bool row) { A = area; i1 = index; i2 = index2; isRow = row; }
        Dictionary<int, Bag> Bags => isRow ? A.RowBags : A.ColBags;
        internal Bag Def => isRow ? A.RowDefault : A.ColDefault;
        internal object Get(string k)
        {
            object v;
            if (i1 >= 0 && Area.Band(Bags, i1, false) is Bag b && b.TryGetValue(k, out v)) return v;
            return Def.TryGetValue(k, out v) ? v : null;
        }
        internal T Get<T>(string k, T dflt) => Get(k) is T t ? t : dflt;
        internal void Set(string k, object v)
        {
            if (i1 < 0) Def[k] = v;
            else for (int i = i1; i <= i2; i++) Area.Band(Bags, i, true)[k] = v;
            A.Sheet.Touch();
        }
        public int Index => i1;
        public bool Visible { get => Get("Visible", true); set => Set("Visible", value); }
        public bool Resizable { get => Get("Resizable", true); set => Set("Resizable", value); }
        public bool Locked { get => Get("Locked", false); set => Set("Locked", value); }
        public ICellType CellType { get => Get<ICellType>("CellType", null); set => Set("CellType", value); }
        public Color BackColor { get => Get("BackColor", Color.Empty); set => Set("BackColor", value); }
        public Color ForeColor { get => Get("ForeColor", Color.Empty); set => Set("ForeColor", value); }
        public Font Font { get => Get<Font>("Font", null); set => Set("Font", value); }
        public CellHorizontalAlignment HorizontalAlignment { get => Get("HorizontalAlignment", CellHorizontalAlignment.General); set => Set("HorizontalAlignment", value); }
        public CellVerticalAlignment VerticalAlignment { get => Get("VerticalAlignment", CellVerticalAlignment.General); set => Set("VerticalAlignment", value); }
        public FarPoint.Win.IBorder Border { get => Get<FarPoint.Win.IBorder>("Border", null); set => Set("Border", value); }
        public string StyleName { get => Get<string>("StyleName", null); set => Set("StyleName", value); }
        public object Tag { get => Get("Tag"); set => Set("Tag", value); }
        public bool TabStop { get => Get("TabStop", true); set => Set("TabStop", value); }
        public MergePolicy MergePolicy { get => Get("MergePolicy", MergePolicy.None); set => Set("MergePolicy", value); }
        public FarPoint.Win.VisualStyles VisualStyles { get => Get("VisualStyles", FarPoint.Win.VisualStyles.Auto); set => Set("VisualStyles", value); }
    }

    public class Column : Band
    {
        internal Column(Area a, int i, int i2) : base(a, i, i2, false) { }
        public float Width { get => Visible ? Get("Width", 60f) : 0; set => Set("Width", value); }
        /// <summary>The text in the bottom row of the column header.</summary>
        public string Label
        {
            get => A.Sheet.ColumnHeader.Label(i1);
            set { for (int i = i1; i <= i2; i++) A.Sheet.ColumnHeader.SetLabel(i, value); }
        }
        public SortIndicator SortIndicator { get => Get("SortIndicator", SortIndicator.None); set => Set("SortIndicator", value); }
        public bool AllowAutoSort { get => Get("AllowAutoSort", false); set => Set("AllowAutoSort", value); }
        public bool ShowSortIndicator { get => Get("ShowSortIndicator", true); set => Set("ShowSortIndicator", value); }
        public bool AllowAutoFilter { get => Get("AllowAutoFilter", false); set => Set("AllowAutoFilter", value); }
        /// <summary>Sets the same formula (relative references move along) in every cell of the column.</summary>
        public string Formula
        {
            get => A.Sheet.RowCount > 0 ? A.Sheet.GetFormula(0, i1) : "";
            set { for (int c = i1; c <= i2; c++) for (int r = 0; r < A.Sheet.RowCount; r++) A.Sheet.SetFormula(r, c, value); }
        }
    }

    public class Row : Band
    {
        internal Row(Area a, int i, int i2) : base(a, i, i2, true) { }
        public float Height { get => Visible ? Get("Height", 20f) : 0; set => Set("Height", value); }
        public string Label
        {
            get => A.Sheet.RowHeader.Cells[i1, Math.Max(0, A.Sheet.RowHeader.ColumnCount - 1)].Text;
            set => A.Sheet.RowHeader.Cells[i1, Math.Max(0, A.Sheet.RowHeader.ColumnCount - 1)].Value = value;
        }
        public float GetPreferredHeight() => A.Sheet.GetPreferredRowHeight(i1);
        public void Remove() => A.Sheet.RemoveRows(i1, i2 - i1 + 1);
    }

    public class Cells
    {
        readonly Area a;
        internal Cells(Area area) { a = area; }
        public Cell this[int row, int column] => Get(row, column);
        public Cell this[int row, int column, int row2, int column2] => Get(row, column, row2, column2);
        public Cell this[string name] => null;
        public Cell Get(int row, int column) => new Cell(a, row, column, row, column);
        public Cell Get(int row, int column, int row2, int column2) => new Cell(a, Math.Min(row, row2), Math.Min(column, column2), Math.Max(row, row2), Math.Max(column, column2));
    }

    public class Columns : IEnumerable
    {
        readonly Area a;
        internal Columns(Area area) { a = area; }
        public Column this[int index] => Get(index);
        public Column this[int index, int index2] => Get(index, index2);
        public Column this[string label] { get { for (int i = 0; i < Count; i++) if (Get(i).Label == label) return Get(i); return null; } }
        public Column Get(int index) => new Column(a, index, index);
        public Column Get(int index, int index2) => new Column(a, Math.Min(index, index2), Math.Max(index, index2));
        public Column Default => new Column(a, -1, -1);
        public int Count { get => a.ColumnCount(); set { if (a.IsData || a == a.Sheet.ColumnHeader.A) a.Sheet.ColumnCount = value; else a.Sheet.RowHeader.ColumnCount = value; } }
        public void Add(int index, int count) { if (a.IsData || a == a.Sheet.ColumnHeader.A) a.Sheet.AddColumns(index, count); else a.Sheet.RowHeader.ColumnCount += count; }
        public void Remove(int index, int count) { if (a.IsData || a == a.Sheet.ColumnHeader.A) a.Sheet.RemoveColumns(index, count); else a.Sheet.RowHeader.ColumnCount -= count; }
        public IEnumerator GetEnumerator() { for (int i = 0; i < Count; i++) yield return Get(i); }
    }

    public class Rows : IEnumerable
    {
        readonly Area a;
        internal Rows(Area area) { a = area; }
        public Row this[int index] => Get(index);
        public Row this[int index, int index2] => Get(index, index2);
        public Row Get(int index) => new Row(a, index, index);
        public Row Get(int index, int index2) => new Row(a, Math.Min(index, index2), Math.Max(index, index2));
        public Row Default => new Row(a, -1, -1);
        public int Count { get => a.RowCount(); set { if (a == a.Sheet.ColumnHeader.A) a.Sheet.ColumnHeader.RowCount = value; else a.Sheet.RowCount = value; } }
        public void Add(int index, int count) { if (a == a.Sheet.ColumnHeader.A) a.Sheet.ColumnHeader.RowCount += count; else a.Sheet.AddRows(index, count); }
        public void Remove(int index, int count) { if (a == a.Sheet.ColumnHeader.A) a.Sheet.ColumnHeader.RowCount -= count; else a.Sheet.RemoveRows(index, count); }
        public void Clear() => Count = 0;
        public IEnumerator GetEnumerator() { for (int i = 0; i < Count; i++) yield return Get(i); }
    }

    /// <summary>The column header (rows of labels above the columns) or the row header (columns left of the rows).</summary>
    public abstract class Header
    {
        internal Area A; internal int count = 1;
        public Cells Cells => new Cells(A);
        public Columns Columns => new Columns(A);
        public Rows Rows => new Rows(A);
        public StyleInfo DefaultStyle => A.DefaultStyle;
        public bool Visible { get; set; } = true;
        public HeaderAutoText AutoText { get; set; }
        internal int AutoTextIndex = -1;
        public GridLine HorizontalGridLine { get; set; }
        public GridLine VerticalGridLine { get; set; }
        internal void SetCount(int n) { count = Math.Max(0, n); A.Sheet.Touch(); }
    }

    public class ColumnHeader : Header
    {
        internal ColumnHeader(SheetView s)
        {
            AutoText = HeaderAutoText.Letters;
            A = new Area(s, false, new Dictionary<int, Bag>(), s.Data.ColBags, new Bag(), s.Data.ColDefault, () => count, () => s.ColumnCount);
        }
        public int RowCount { get => count; set => SetCount(value); }
        internal string Label(int c) => Cells[Math.Max(0, count - 1), c].Text;
        internal void SetLabel(int c, string text) { A.Cell(Math.Max(0, count - 1), c, true)["Value"] = text; A.Sheet.Touch(); }
    }

    public class RowHeader : Header
    {
        internal RowHeader(SheetView s)
        {
            AutoText = HeaderAutoText.Numbers;
            A = new Area(s, false, s.Data.RowBags, new Dictionary<int, Bag>(), s.Data.RowDefault, new Bag(), () => s.RowCount, () => count);
        }
        public int ColumnCount { get => count; set => SetCount(value); }
    }

    /// <summary>Page settings for printing a sheet.</summary>
    public class PrintInfo
    {
        public string JobName { get; set; } = "";
        public string Header { get; set; } = "";
        public string Footer { get; set; } = "";
        public PrintMargin Margin { get; set; } = new PrintMargin();
        public bool ShowShadows { get; set; }
        public PrintOrientation Orientation { get; set; }
        public string Printer { get; set; }
        public int RowStart { get; set; }
        public int RowEnd { get; set; } = -1;
        public int ColStart { get; set; }
        public int ColEnd { get; set; } = -1;
        public int PageStart { get; set; } = -1;
        public int PageEnd { get; set; } = -1;
        public bool UseSmartPrint { get; set; }
        public bool UseMax { get; set; } = true;
        public int FirstPageNumber { get; set; } = 1;
        public bool ShowPrintDialog { get; set; }
        public bool ShowGrid { get; set; } = true;
        public bool ShowColor { get; set; } = true;
        public bool ShowBorder { get; set; } = true;
        public bool Preview { get; set; }
        public bool BestFitCols { get; set; }
        public bool BestFitRows { get; set; }
        public float ZoomFactor { get; set; } = 1;
    }
    public class PrintMargin { public int Top { get; set; } = 50; public int Bottom { get; set; } = 50; public int Left { get; set; } = 50; public int Right { get; set; } = 50; public int Header { get; set; } public int Footer { get; set; } }
    /// <summary>
    /// The option is ignored in this stub, so the rule carries no setting, unlike Spread, whose
    /// smart-print rule keeps the option it is given.
    /// </summary>
    public class BestFitColumnRule { public BestFitColumnRule(ResetOption option) { } }
    /// <summary>
    /// Every argument is ignored in this stub, so the rule carries no option or scale range, unlike
    /// Spread, whose smart-print scale rule keeps them.
    /// </summary>
    public class ScaleRule { public ScaleRule(ResetOption option, float start, float end, float interval) { } }
    public class SmartPrintRulesCollection : System.Collections.ArrayList { }
    /// <summary>A named set of sheet colours that a designer assigns to ActiveSkin.</summary>
    public class SheetSkin
    {
        public string Name { get; }
        public Color BackColor { get; }
        public Color GridLineColor { get; }
        public GridLines GridLines { get; }
        /// <summary>
        /// Only the name, back colour, grid-line colour and grid lines are kept in this stub, and
        /// the other arguments are dropped, whereas Spread's SheetSkin keeps and exposes each of
        /// the colours and flags it is given.
        /// </summary>
        public SheetSkin(string name, Color backColor, Color cellBackColor, Color cellForeColor, Color gridLineColor, GridLines gridLines,
            Color headerBackColor, Color headerForeColor, Color selectionBackColor, Color selectionForeColor, Color cornerBackColor, Color cornerForeColor,
            bool flatHeaders, bool flatCorner, bool highlightHeaders, bool showColumnHeader, bool showRowHeader)
        { Name = name; BackColor = backColor; GridLineColor = gridLineColor; GridLines = gridLines; }
    }

    /// <summary>A sheet: rows and columns of cells with values, formulas, cell types and styles.</summary>
    [ToolboxItem(false)]
    public class SheetView : Component, ISupportInitialize, ICalcSource
    {
        internal Area Data;
        int rowCount = 3, colCount = 3, version;
        ReferenceStyle refStyle = ReferenceStyle.A1;
        readonly Dictionary<long, object> calcCache = new Dictionary<long, object>();
        readonly HashSet<long> calculating = new HashSet<long>();
        int cacheVersion = -1;
        internal readonly List<CellRange> Selections = new List<CellRange>();
        readonly List<CellRange> spans = new List<CellRange>();
        object dataSource;

        public SheetView() { Init(); }
        public SheetView(string name) : this() { SheetName = name; }

        void Init()
        {
            Data = new Area(this, true, new Dictionary<int, Bag>(), new Dictionary<int, Bag>(), new Bag(), new Bag(), () => rowCount, () => colCount);
            ColumnHeader = new ColumnHeader(this);
            RowHeader = new RowHeader(this);
            calcCache.Clear(); spans.Clear(); Selections.Clear();
            version++;
        }

        public event SheetViewEventHandler CellChanged;

        public FpSpread Parent { get; internal set; }
        public FpSpread FpSpread => Parent;
        public string SheetName { get; set; } = "Sheet1";
        public ColumnHeader ColumnHeader { get; private set; }
        public RowHeader RowHeader { get; private set; }
        public Cells Cells => new Cells(Data);
        public Columns Columns => new Columns(Data);
        public Rows Rows => new Rows(Data);
        public StyleInfo DefaultStyle => Data.DefaultStyle;
        public string DefaultStyleName { get; set; } = "DataAreaDefault";
        public StyleInfo SheetCornerStyle { get; } = new StyleInfo();
        public PrintInfo PrintInfo { get; set; } = new PrintInfo();
        public Color GrayAreaBackColor { get; set; } = SystemColors.ControlDark;
        public Color SelectionBackColor { get; set; } = Color.FromArgb(120, SystemColors.Highlight);
        public Color LockBackColor { get; set; }
        public Color GroupBarBackColor { get; set; }
        public GridLine HorizontalGridLine { get; set; } = new GridLine(GridLineType.Flat, Color.LightGray);
        public GridLine VerticalGridLine { get; set; } = new GridLine(GridLineType.Flat, Color.LightGray);
        public bool Protect { get; set; } = true;
        public bool Visible { get; set; } = true;
        public FarPoint.Win.VisualStyles VisualStyles { get; set; }
        public OperationMode OperationMode { get; set; }
        public SelectionUnit SelectionUnit { get; set; }
        public SelectionPolicy SelectionPolicy { get; set; } = SelectionPolicy.MultiRange;
        public int FrozenColumnCount { get; set; }
        public int FrozenRowCount { get; set; }
        public int StartingColumnNumber { get; set; } = 1;
        const int StartingRowNumber = 1;
        public float ZoomFactor { get; set; } = 1;
        public bool RestrictRows { get; set; }
        public int RowsPerPage { get; set; }
        public int RowHeaderColumnCount { get => RowHeader.ColumnCount; set => RowHeader.ColumnCount = value; }
        public HeaderAutoText RowHeaderAutoText { get => RowHeader.AutoText; set => RowHeader.AutoText = value; }
        public int RowHeaderAutoTextIndex { get => RowHeader.AutoTextIndex; set => RowHeader.AutoTextIndex = value; }
        IRowFilter rowFilter;
        public IRowFilter RowFilter { get => rowFilter ?? (rowFilter = new HideRowFilter(this)); set => rowFilter = value; }
        public object ActiveSkin { get; set; }
        public DocumentModels Models { get => new DocumentModels(); set { } }
        public bool AutoGenerateColumns { get; set; } = true;
        public bool DataAutoCellTypes { get; set; } = true;
        public bool DataAutoSizeColumns { get; set; } = true;
        public bool DataAutoHeadings { get; set; } = true;
        public string DataMember { get; set; }
        public object DataSource { get => dataSource; set { dataSource = value; LoadData(); } }

        /// <summary>What the designer stores under "...Sheet.Models": nothing is kept, a missing resource is fine.</summary>
        [Serializable]
        public class DocumentModels { }

        // While a designer initialises the sheet, a value written after a formula is the formula's stored result.
        internal bool Initializing;
        public void BeginInit() { Initializing = true; }
        public void EndInit() { Initializing = false; Touch(); }
        public void Reset() { Init(); rowCount = 3; colCount = 3; refStyle = ReferenceStyle.A1; rowFilter = null; }

        public ReferenceStyle ReferenceStyle { get => refStyle; set => refStyle = value; }

        // ---- size ----
        public int RowCount
        {
            get => rowCount;
            set { rowCount = Math.Max(0, value); ClampActive(); Touch(); Parent?.Invalidate(); }
        }
        public int ColumnCount
        {
            get => colCount;
            set { colCount = Math.Max(0, value); ClampActive(); Touch(); Parent?.Invalidate(); }
        }
        void ClampActive()
        {
            if (ActiveRowIndex >= rowCount) ActiveRowIndex = Math.Max(0, rowCount - 1);
            if (ActiveColumnIndex >= colCount) ActiveColumnIndex = Math.Max(0, colCount - 1);
        }
        bool HasData(Bag b) => b != null && (b.TryGetValue("Value", out var v) && v != null && !"".Equals(v) || b.ContainsKey("Formula"));
        /// <summary>One past the last row that holds a value or formula.</summary>
        public int NonEmptyRowCount => NonEmpty().Item1;
        public int NonEmptyColumnCount => NonEmpty().Item2;
        Tuple<int, int, int> nonEmpty;
        Tuple<int, int, int> NonEmpty()
        {
            if (nonEmpty?.Item3 == version) return nonEmpty;
            int rows = 0, cols = 0;
            foreach (var kv in Data.Cells)
            {
                if (!HasData(kv.Value)) continue;
                int r = (int)(kv.Key >> 32) + 1, c = (int)(uint)kv.Key + 1;
                if (r <= rowCount && c <= colCount) { rows = Math.Max(rows, r); cols = Math.Max(cols, c); }
            }
            return nonEmpty = Tuple.Create(rows, cols, version);
        }

        public void AddRows(int row, int count) { Shift(true, row, count); rowCount += count; Touch(); Parent?.Invalidate(); }
        public void RemoveRows(int row, int count) { count = Math.Min(count, rowCount - row); if (count <= 0) return; Shift(true, row, -count); rowCount -= count; ClampActive(); Touch(); Parent?.Invalidate(); }
        public void AddColumns(int column, int count) { Shift(false, column, count); colCount += count; Touch(); Parent?.Invalidate(); }
        public void RemoveColumns(int column, int count) { count = Math.Min(count, colCount - column); if (count <= 0) return; Shift(false, column, -count); colCount -= count; ClampActive(); Touch(); Parent?.Invalidate(); }

        /// <summary>Moves cells, bands and formula references for inserted (count &gt; 0) or removed rows/columns.</summary>
        void Shift(bool rows, int index, int count)
        {
            int Move(int i) => i < index ? i : count < 0 && i < index - count ? -1 : i + count;
            foreach (var area in new[] { Data, rows ? RowHeader.A : ColumnHeader.A })
            {
                var moved = new Dictionary<long, Bag>();
                foreach (var kv in area.Cells)
                {
                    int r = (int)(kv.Key >> 32), c = (int)(uint)kv.Key;
                    int nr = rows ? Move(r) : r, nc = rows ? c : Move(c);
                    if (nr < 0 || nc < 0) continue;
                    if (area == Data && kv.Value.TryGetValue("Formula", out var f)) ((Formula)f).Shift(rows, index, count, rows ? r : c, rows ? nr : nc);
                    moved[Area.Key(nr, nc)] = kv.Value;
                }
                area.Cells.Clear();
                foreach (var kv in moved) area.Cells[kv.Key] = kv.Value;
            }
            var bands = rows ? Data.RowBags : Data.ColBags;
            var nb = bands.Where(kv => Move(kv.Key) >= 0).ToDictionary(kv => Move(kv.Key), kv => kv.Value);
            bands.Clear();
            foreach (var kv in nb) bands[kv.Key] = kv.Value;
        }

        // ---- values ----
        internal void Touch() { version++; Parent?.Invalidate(); }

        public object GetValue(int row, int column)
        {
            var b = Data.Cell(row, column, false);
            if (b == null) return null;
            if (b.TryGetValue("Formula", out var f)) return Calc(row, column, (Formula)f);
            return b.TryGetValue("Value", out var v) ? v : null;
        }
        object ICalcSource.GetValue(int row, int column) => GetValue(row, column);

        object Calc(int row, int column, Formula f)
        {
            if (cacheVersion != version) { calcCache.Clear(); cacheVersion = version; }
            long k = Area.Key(row, column);
            if (calcCache.TryGetValue(k, out var v)) return v;
            if (!calculating.Add(k)) return CalcError.Circular;
            try { v = f.Evaluate(this, row, column); }
            finally { calculating.Remove(k); }
            if (v is double d && (double.IsNaN(d) || double.IsInfinity(d))) v = CalcError.Value;
            calcCache[k] = v;
            return v;
        }

        public void SetValue(int row, int column, object value) => Store(row, column, value is DBNull ? null : value, true);
        public string GetText(int row, int column)
        {
            var v = GetValue(row, column);
            var ct = Data.Style(row, column, "CellType") as BaseCellType;
            if (v is CalcError e) return e.Text;
            return ct != null ? ct.Format(v) : v is double d ? d.ToString(CultureInfo.CurrentCulture) : Convert.ToString(v, CultureInfo.CurrentCulture) ?? "";
        }
        public void SetText(int row, int column, string text)
        {
            var ct = Data.Style(row, column, "CellType") as BaseCellType ?? new GeneralCellType();
            Store(row, column, text == null ? null : ct.Parse(text), true);
        }
        void Store(int row, int column, object value, bool dropFormula)
        {
            var b = Data.Cell(row, column, true);
            if (dropFormula) b.Remove("Formula");
            b["Value"] = value;
            Touch();
            CellChanged?.Invoke(this, new SheetViewEventArgs(this, row, column));
        }
        public string GetFormula(int row, int column)
        {
            var b = Data.Cell(row, column, false);
            if (b == null || !b.TryGetValue("Formula", out var f)) return "";
            return b.TryGetValue("FormulaText", out var t) ? (string)t : ((Formula)f).ToText(row, column);
        }
        public void SetFormula(int row, int column, string formula)
        {
            var b = Data.Cell(row, column, true);
            b.Remove("FormulaText");
            if (string.IsNullOrWhiteSpace(formula)) { b.Remove("Formula"); b["Value"] = null; }
            else
            {
                Formula f;
                try { f = Formula.Parse(formula, refStyle == ReferenceStyle.R1C1, row, column); }
                catch (FormatException) { f = Formula.Parse("\"#NAME?\"", false, row, column); }
                b["Formula"] = f;
            }
            Touch();
            CellChanged?.Invoke(this, new SheetViewEventArgs(this, row, column));
        }

        internal string HeaderText(Area a, int r, int c)
        {
            var v = a.Cell(r, c, false) is Bag b && b.TryGetValue("Value", out var x) ? x : null;
            if (v != null) return Convert.ToString(v, CultureInfo.CurrentCulture);
            var h = a == ColumnHeader.A ? (Header)ColumnHeader : RowHeader;
            int last = a == ColumnHeader.A ? ColumnHeader.RowCount - 1 : RowHeader.ColumnCount - 1;
            int at = h.AutoTextIndex >= 0 ? h.AutoTextIndex : last;
            if ((a == ColumnHeader.A ? r : c) != at) return "";
            if (h.AutoText == HeaderAutoText.Blank) return "";
            int n = a == ColumnHeader.A ? c : r;
            if (h.AutoText == HeaderAutoText.Letters) return Formula.ColumnName(n);
            return (n + (a == ColumnHeader.A ? StartingColumnNumber : StartingRowNumber)).ToString(CultureInfo.InvariantCulture);
        }

        public void ClearRange(int row, int column, int rowCount, int columnCount, bool dataOnly)
        {
            int r2 = row < 0 ? this.rowCount - 1 : row + rowCount - 1, c2 = column < 0 ? colCount - 1 : column + columnCount - 1;
            row = Math.Max(0, row); column = Math.Max(0, column);
            foreach (var k in Data.Cells.Keys.ToList())
            {
                int r = (int)(k >> 32), c = (int)(uint)k;
                if (r < row || r > r2 || c < column || c > c2) continue;
                if (dataOnly) { Data.Cells[k].Remove("Value"); Data.Cells[k].Remove("Formula"); Data.Cells[k].Remove("FormulaText"); }
                else Data.Cells.Remove(k);
            }
            Touch();
        }

        // ---- active cell and selection ----
        public int ActiveRowIndex { get; set; }
        public int ActiveColumnIndex { get; set; }
        public Cell ActiveCell => RowCount > 0 && ColumnCount > 0 ? Cells[ActiveRowIndex, ActiveColumnIndex] : null;
        public Row ActiveRow => Rows[ActiveRowIndex];
        public Column ActiveColumn => Columns[ActiveColumnIndex];
        public void SetActiveCell(int row, int column) => SetActiveCell(row, column, true);
        public void SetActiveCell(int row, int column, bool clearSelection)
        {
            ActiveRowIndex = Math.Max(0, Math.Min(row, Math.Max(0, rowCount - 1)));
            ActiveColumnIndex = Math.Max(0, Math.Min(column, Math.Max(0, colCount - 1)));
            if (clearSelection) Selections.Clear();
            Parent?.Invalidate();
        }
        public int SelectionCount => Selections.Count;
        public CellRange GetSelection(int index) => index >= 0 && index < Selections.Count ? Selections[index] : null;
        public void ClearSelection() { Selections.Clear(); Parent?.Invalidate(); }
        public bool IsSelected(int row, int column) => Selections.Any(s => s.Contains(row, column));
        public bool IsBlockSelected => Selections.Count > 0;

        // ---- spans ----
        public void AddSpanCell(int row, int column, int rowCount, int columnCount)
        {
            var b = Data.Cell(row, column, true); b["RowSpan"] = rowCount; b["ColumnSpan"] = columnCount; Touch();
        }
        /// <summary>The merged block that covers a cell, if any.</summary>
        internal CellRange SpanAt(Area a, int row, int column)
        {
            if (!spanCache.TryGetValue(a, out var c) || c.Item1 != version)
            {
                var list = new List<CellRange>();
                foreach (var kv in a.Cells)
                {
                    int rs = kv.Value.TryGetValue("RowSpan", out var x) ? (int)x : 1, cs = kv.Value.TryGetValue("ColumnSpan", out var y) ? (int)y : 1;
                    if (rs > 1 || cs > 1) list.Add(new CellRange((int)(kv.Key >> 32), (int)(uint)kv.Key, rs, cs));
                }
                spanCache[a] = c = Tuple.Create(version, list);
            }
            foreach (var cr in c.Item2) if (cr.Contains(row, column)) return cr;
            return null;
        }
        readonly Dictionary<Area, Tuple<int, List<CellRange>>> spanCache = new Dictionary<Area, Tuple<int, List<CellRange>>>();

        // ---- rows and columns helpers ----
        public void SetColumnVisible(int column, bool visible) => Columns[column].Visible = visible;
        public bool GetRowVisible(int row) => Rows[row].Visible;
        public void SetColumnWidth(int column, int width) => Columns[column].Width = width;
        public string GetColumnLabel(int column) => Columns[column].Label;
        public string GetColumnLabel(int headerRow, int column) => ColumnHeader.Cells[headerRow, column].Text;
        readonly Dictionary<long, Rectangle> noteBounds = new Dictionary<long, Rectangle>();
        public void SetNoteBounds(int row, int column, int x, int y, int width, int height) => noteBounds[Area.Key(row, column)] = new Rectangle(x, y, width, height);
        /// <summary>The cells of a block as tab-separated lines, as the clipboard holds them.</summary>
        public string GetClipValue(int row, int column, int rowCount, int columnCount)
        {
            var sb = new StringBuilder();
            for (int r = row; r < row + rowCount && r < this.rowCount; r++)
            {
                for (int c = column; c < column + columnCount && c < colCount; c++) { if (c > column) sb.Append('\t'); sb.Append(GetText(r, c)); }
                sb.Append("\r\n");
            }
            return sb.ToString();
        }
        public void SetColumnMerge(int column, MergePolicy policy) => Columns[column].MergePolicy = policy;
        public float GetPreferredRowHeight(int row)
        {
            float h = 20;
            for (int c = 0; c < colCount; c++)
            {
                var text = GetText(row, c); if (string.IsNullOrEmpty(text)) continue;
                var font = Data.Style(row, c, "Font") as Font ?? Parent?.Font ?? SystemFonts.DefaultFont;
                using (var bmp = new Bitmap(1, 1)) using (var g = Graphics.FromImage(bmp))
                    h = Math.Max(h, g.MeasureString(text, font, Math.Max(10, (int)Columns[c].Width)).Height + 4);
            }
            return h;
        }

        /// <summary>Sorts the rows by one column, ascending, keeping each row's cells together.</summary>
        public void AutoSortColumn(int column) => SortRows(column, true);
        public void AutoSortColumn(int column, bool ascending) => SortRows(column, ascending);
        internal void SortRows(int column, bool ascending)
        {
            var order = Enumerable.Range(0, rowCount).OrderBy(r => GetValue(r, column) is IComparable c ? (object)c : "", Comparer<object>.Create(Compare)).ToList();
            if (!ascending) order.Reverse();
            var moved = new Dictionary<long, Bag>();
            foreach (var kv in Data.Cells)
            {
                int r = (int)(kv.Key >> 32);
                moved[Area.Key(r < rowCount ? order.IndexOf(r) : r, (int)(uint)kv.Key)] = kv.Value;
            }
            Data.Cells.Clear();
            foreach (var kv in moved) Data.Cells[kv.Key] = kv.Value;
            Columns[column].SortIndicator = ascending ? SortIndicator.Ascending : SortIndicator.Descending;
            Touch();
        }
        static int Compare(object a, object b)
        {
            double x, y;
            if (double.TryParse(Convert.ToString(a, CultureInfo.InvariantCulture), out x) && double.TryParse(Convert.ToString(b, CultureInfo.InvariantCulture), out y)) return x.CompareTo(y);
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCultureIgnoreCase);
        }

        // ---- data binding, files ----
        readonly Dictionary<int, string> boundFields = new Dictionary<int, string>();
        public void BindDataColumn(int column, string field) { boundFields[column] = field; LoadData(); }

        /// <summary>Fills the sheet from a DataTable, DataView or DataSet (DataMember names the table).</summary>
        void LoadData()
        {
            DataView view = dataSource as DataView;
            if (view == null && dataSource is DataTable t) view = t.DefaultView;
            if (view == null && dataSource is DataSet ds && ds.Tables.Count > 0) view = (string.IsNullOrEmpty(DataMember) ? ds.Tables[0] : ds.Tables[DataMember])?.DefaultView;
            if (view == null) return;
            var fields = AutoGenerateColumns && boundFields.Count == 0
                ? Enumerable.Range(0, view.Table.Columns.Count).ToDictionary(i => i, i => view.Table.Columns[i].ColumnName)
                : new Dictionary<int, string>(boundFields);
            foreach (var k in Data.Cells.Keys.ToList()) { Data.Cells[k].Remove("Value"); Data.Cells[k].Remove("Formula"); }
            if (AutoGenerateColumns && boundFields.Count == 0) colCount = fields.Count;
            rowCount = view.Count;
            foreach (var f in fields)
            {
                if (!view.Table.Columns.Contains(f.Value)) continue;
                if (DataAutoHeadings && AutoGenerateColumns) ColumnHeader.SetLabel(f.Key, f.Value);
                for (int r = 0; r < view.Count; r++)
                {
                    var v = view[r][f.Value];
                    Data.Cell(r, f.Key, true)["Value"] = v is DBNull ? null : v;
                }
            }
            Touch();
        }

        /// <summary>Reads delimited text into the cells, from row 0 on.</summary>
        void LoadTextFile(string fileName, string columnDelimiter, string rowDelimiter, string cellDelimiter)
        {
            var lines = File.ReadAllText(fileName).Split(new[] { string.IsNullOrEmpty(rowDelimiter) ? "\r\n" : rowDelimiter }, StringSplitOptions.None);
            var rows = lines.Where(l => l.Length > 0).Select(l => l.Split(new[] { string.IsNullOrEmpty(columnDelimiter) ? "\t" : columnDelimiter }, StringSplitOptions.None)).ToList();
            RowCount = rows.Count; ColumnCount = Math.Max(ColumnCount, rows.Select(r => r.Length).DefaultIfEmpty(0).Max());
            for (int r = 0; r < rows.Count; r++)
                for (int c = 0; c < rows[r].Length; c++) SetText(r, c, string.IsNullOrEmpty(cellDelimiter) ? rows[r][c] : rows[r][c].Trim(cellDelimiter[0]));
        }
        /// <summary>
        /// The columnHeaders flag and the headers option are ignored in this stub, so header lines
        /// in the file are read as ordinary data rows, unlike Spread, which loads them into the
        /// headers.
        /// </summary>
        public void LoadTextFile(string fileName, bool columnHeaders, IncludeHeaders headers, string rowDelimiter, string columnDelimiter, string cellDelimiter)
            => LoadTextFile(fileName, columnDelimiter, rowDelimiter, cellDelimiter);
        /// <summary>
        /// The columnHeaders, rowHeaders and cellDelimiters flags are ignored in this stub, so
        /// header lines are read as data, unlike Spread, which loads them into the headers.
        /// </summary>
        public void LoadTextFile(string fileName, bool columnHeaders, bool rowHeaders, bool cellDelimiters, string columnDelimiter, string rowDelimiter, string cellDelimiter)
            => LoadTextFile(fileName, columnDelimiter, rowDelimiter, cellDelimiter);

        /// <summary>Writes the sheet as an HTML table.</summary>
        public bool SaveHtml(string fileName)
        {
            var sb = new StringBuilder("<html><body><table border=\"1\">\n<tr>");
            for (int c = 0; c < colCount; c++) sb.Append("<th>").Append(System.Net.WebUtility.HtmlEncode(Columns[c].Label)).Append("</th>");
            sb.Append("</tr>\n");
            for (int r = 0; r < rowCount; r++)
            {
                sb.Append("<tr>");
                for (int c = 0; c < colCount; c++) sb.Append("<td>").Append(System.Net.WebUtility.HtmlEncode(GetText(r, c))).Append("</td>");
                sb.Append("</tr>\n");
            }
            File.WriteAllText(fileName, sb.Append("</table></body></html>").ToString());
            return true;
        }
        /// <summary>
        /// includeHeaders is ignored in this stub, and the column labels are written as the first
        /// table row either way.
        /// </summary>
        public bool SaveHtml(string fileName, bool includeHeaders) => SaveHtml(fileName);
    }


    public class GridLine
    {
        public GridLine(GridLineType type) : this(type, Color.LightGray) { }
        public GridLine(GridLineType type, Color color) { Type = type; Color = color; }
        /// <summary>
        /// The highlight and shadow colours are ignored in this stub, unlike Spread, whose GridLine
        /// keeps them for raised and lowered lines.
        /// </summary>
        public GridLine(GridLineType type, Color color, Color highlight, Color shadow) : this(type, color) { }
        /// <summary>
        /// The highlight and shadow colours and the width are ignored in this stub, unlike Spread,
        /// whose GridLine keeps them.
        /// </summary>
        public GridLine(GridLineType type, Color color, Color highlight, Color shadow, int width) : this(type, color) { }
        public GridLineType Type { get; }
        public Color Color { get; }
    }

    public interface IRowFilter { }

    /// <summary>The column filters chosen from the header drop-downs: a row is "in" when each filtered column shows the chosen text.</summary>
    public class DefaultRowFilter : IRowFilter
    {
        internal readonly SheetView Sheet;
        internal readonly Dictionary<int, string> Filters = new Dictionary<int, string>();
        public DefaultRowFilter(SheetView sheet) { Sheet = sheet; }
        internal bool IsIn(int row) => Filters.All(f => Sheet.GetText(row, f.Key) == f.Value);
        /// <summary>The rows that pass every column filter, or Nothing when no column is filtered.</summary>
        public int[] GetIntersectedFilteredInRows() => Filters.Count == 0 ? null : Enumerable.Range(0, Sheet.RowCount).Where(IsIn).ToArray();
        internal virtual void Apply() { }
    }
    /// <summary>Hides the rows that a column filter leaves out.</summary>
    public class HideRowFilter : DefaultRowFilter
    {
        public HideRowFilter(SheetView sheet) : base(sheet) { }
        internal override void Apply() { for (int r = 0; r < Sheet.RowCount; r++) Sheet.Rows[r].Visible = IsIn(r); }
    }
}

// Stand-in for FarPoint Spread for WinForms: the FarPoint.Win.Spread.CellType namespace.
// Each cell type formats the value it holds into the text a cell shows, parses typed text back into a value,
// and names the editor the grid opens for it.
using System;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace FarPoint.Win.Spread.CellType
{
    public enum NegativeFormat { None, Parentheses, Minus, MinusSign, UseMinusSign, WithMinusSign, OpenParentheses, UseRegional }
    public enum LeadingZero { UseRegional, No, Yes }
    public enum EditorValue { String, Index, ItemData }
    public enum DateTimeFormat { ShortDate, LongDate, TimeOnly, ShortDateWithTime, LongDateWithTime, UserDefined }
    public enum DateTimeEditorValue { String, DateTime }
    public enum CharacterSet { Ascii, Alpha, AlphaNumeric, Numeric }

    public interface ICellType { }

    internal enum EditorKind { None, Text, Combo, Check, Button }

    public abstract class BaseCellType : ICellType, ICloneable
    {
        public object Tag { get; set; }
        public Picture BackgroundImage { get; set; }
        public object Clone() => MemberwiseClone();
        /// <summary>The text a cell shows for a value.</summary>
        internal virtual string Format(object value) => value is double d ? d.ToString(CultureInfo.CurrentCulture) : Convert.ToString(value, CultureInfo.CurrentCulture) ?? "";
        /// <summary>The value for typed text.</summary>
        internal virtual object Parse(string text) => text;
        internal virtual EditorKind Editor => EditorKind.Text;
        internal static double? ToDouble(object v)
        {
            if (v == null || v is DBNull) return null;
            if (v is string s)
            {
                s = s.Trim().Replace(",", "");
                if (s.StartsWith("(") && s.EndsWith(")")) s = "-" + s.Trim('(', ')');
                double d;
                return double.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out d) ? d : (double?)null;
            }
            if (v is bool b) return b ? 1 : 0;
            try { return Convert.ToDouble(v, CultureInfo.InvariantCulture); } catch { return null; }
        }
    }

    internal class GeneralCellType : BaseCellType
    {
        internal override object Parse(string text)
        {
            double d;
            return double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : (object)text;
        }
    }
    public class EmptyCellType : BaseCellType { internal override EditorKind Editor => EditorKind.None; }

    public class EditBaseCellType : BaseCellType
    {
        public int MaxLength { get; set; } = 255;
        public bool WordWrap { get; set; }
        public bool Multiline { get; set; }
        public bool ReadOnly { get; set; }
        public bool Static { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
        public CharacterSet CharacterSet { get; set; }
        public FarPoint.Win.ButtonAlign ButtonAlign { get; set; }
        public FarPoint.Win.TextOrientation TextOrientation { get; set; }
        public Color BackgroundColor { get; set; }
        internal override EditorKind Editor => Static || ReadOnly ? EditorKind.None : EditorKind.Text;
    }

    public class TextCellType : EditBaseCellType
    {
        public char PasswordChar { get; set; }
        public bool AcceptsReturn { get; set; }
        internal override object Parse(string text) => text;
    }
    public class EnhancedTextCellType : TextCellType { }
    public class GridCellType : TextCellType { }

    /// <summary>Numbers with a number of decimal places, thousands separator and a negative format.</summary>
    public class NumberCellType : EditBaseCellType
    {
        public int DecimalPlaces { get; set; } = 2;
        public string DecimalSeparator { get; set; } = ".";
        public string Separator { get; set; } = ",";
        public bool ShowSeparator { get; set; }
        public double MaximumValue { get; set; } = 99999999999999;
        public double MinimumValue { get; set; } = -99999999999999;
        public NegativeFormat NegativeFormat { get; set; } = NegativeFormat.UseRegional;
        public bool FixedPoint { get; set; } = true;
        public LeadingZero LeadingZero { get; set; }

        internal override string Format(object value)
        {
            var d = ToDouble(value);
            if (d == null) return value == null || value is DBNull ? "" : value.ToString();
            double v = Math.Round(d.Value, Math.Max(0, Math.Min(15, DecimalPlaces)), MidpointRounding.AwayFromZero);
            var nf = (NumberFormatInfo)CultureInfo.InvariantCulture.NumberFormat.Clone();
            nf.NumberDecimalSeparator = string.IsNullOrEmpty(DecimalSeparator) ? "." : DecimalSeparator;
            nf.NumberGroupSeparator = Separator ?? ",";
            nf.NumberGroupSizes = new[] { 3 };
            string s = Math.Abs(v).ToString((ShowSeparator ? "N" : "F") + Math.Max(0, DecimalPlaces), nf);
            if (!FixedPoint && s.Contains(nf.NumberDecimalSeparator)) s = s.TrimEnd('0').TrimEnd(nf.NumberDecimalSeparator[0]);
            if (LeadingZero == LeadingZero.No && s.StartsWith("0" + nf.NumberDecimalSeparator)) s = s.Substring(1);
            if (v >= 0) return s;
            // UseRegional gets a leading minus here whatever the culture, while in Spread it
            // follows the regional negative-number setting.
            return NegativeFormat == NegativeFormat.Parentheses ? "(" + s + ")" : NegativeFormat == NegativeFormat.OpenParentheses ? "(" + s : "-" + s;
        }
        internal override object Parse(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            var d = ToDouble(Separator == "," || string.IsNullOrEmpty(Separator) ? text : text.Replace(Separator, ""));
            return d.HasValue ? (object)Math.Max(MinimumValue, Math.Min(MaximumValue, d.Value)) : text;
        }
    }

    public class CurrencyCellType : NumberCellType
    {
        public string CurrencySymbol { get; set; } = CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol;
        public CurrencyCellType() { ShowSeparator = true; }
        internal override string Format(object value)
        {
            var s = base.Format(value);
            if (ToDouble(value) == null) return s;
            return s.StartsWith("-") || s.StartsWith("(") ? s.Substring(0, 1) + CurrencySymbol + s.Substring(1) : CurrencySymbol + s;
        }
        internal override object Parse(string text) => base.Parse(text?.Replace(CurrencySymbol ?? "", ""));
    }

    /// <summary>A fraction shown as a percentage (0.25 shows 25%).</summary>
    public class PercentCellType : NumberCellType
    {
        const string PercentSign = "%";
        internal override string Format(object value)
        {
            var d = ToDouble(value);
            return d == null ? base.Format(value) : base.Format(d.Value * 100) + PercentSign;
        }
        internal override object Parse(string text)
        {
            var v = base.Parse(text?.Replace(PercentSign, ""));
            return v is double d ? d / 100 : v;
        }
    }

    /// <summary>A drop-down list; the value is the item text, its index or its item data (EditorValue).</summary>
    public class ComboBoxCellType : EditBaseCellType
    {
        string[] items = new string[0];
        public virtual string[] Items { get => items; set => items = value ?? new string[0]; }
        public string[] ItemData { get; set; }
        public EditorValue EditorValue { get; set; }
        public bool Editable { get; set; }
        public int MaxDrop { get; set; } = 8;
        public int ListWidth { get; set; }
        public int ListOffset { get; set; }
        public FarPoint.Win.AutoSearch AutoSearch { get; set; }
        public FarPoint.Win.ListAlignment ListAlignment { get; set; }
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public AutoCompleteSource AutoCompleteSource { get; set; }
        public ImageList ImageList { get; set; }
        internal override EditorKind Editor => ReadOnly || Static ? EditorKind.None : EditorKind.Combo;

        internal int IndexOfValue(object value)
        {
            if (value == null || Items == null) return -1;
            if (EditorValue == EditorValue.Index) { var d = ToDouble(value); return d.HasValue && d >= 0 && d < Items.Length ? (int)d.Value : -1; }
            string s = Convert.ToString(value, CultureInfo.InvariantCulture);
            if (EditorValue == EditorValue.ItemData && ItemData != null)
            {
                int i = Array.IndexOf(ItemData, s);
                if (i >= 0) return i;
            }
            return Array.IndexOf(Items, s);
        }
        internal object ValueOfIndex(int i, string typed)
        {
            if (i < 0 || Items == null || i >= Items.Length) return string.IsNullOrEmpty(typed) ? null : typed;
            if (EditorValue == EditorValue.Index) return i;
            if (EditorValue == EditorValue.ItemData && ItemData != null && i < ItemData.Length) return ItemData[i];
            return Items[i];
        }
        internal override string Format(object value)
        {
            int i = IndexOfValue(value);
            return i >= 0 ? Items[i] : Convert.ToString(value, CultureInfo.CurrentCulture) ?? "";
        }
        internal override object Parse(string text) => ValueOfIndex(Items == null ? -1 : Array.IndexOf(Items, text), text);
    }

    /// <summary>A drop-down over a table; the cell shows and edits the ColumnEdit column of the list.</summary>
    public class MultiColumnComboBoxCellType : ComboBoxCellType
    {
        public object DataSourceList { get; set; }
        public int ColumnEdit { get; set; }
        public int DataColumn { get; set; }
        public override string[] Items
        {
            get
            {
                var t = DataSourceList as System.Data.DataTable ?? (DataSourceList as System.Data.DataView)?.Table;
                if (t == null || t.Columns.Count == 0) return base.Items;
                int c = Math.Max(0, Math.Min(ColumnEdit, t.Columns.Count - 1));
                return t.Rows.Cast<System.Data.DataRow>().Select(r => Convert.ToString(r[c], CultureInfo.CurrentCulture)).ToArray();
            }
            set => base.Items = value;
        }
    }
    public class EnhancedComboBoxCellType : ComboBoxCellType { }

    /// <summary>A tick box; the value is True/False.</summary>
    public class CheckBoxCellType : BaseCellType
    {
        public string Caption { get; set; }
        public FarPoint.Win.ButtonTextAlign TextAlign { get; set; }
        public CheckBoxPictures Picture { get; } = new CheckBoxPictures();
        internal override EditorKind Editor => EditorKind.Check;
        internal static bool IsTrue(object v)
        {
            if (v is bool b) return b;
            if (v is string s) return s.Equals("true", StringComparison.OrdinalIgnoreCase) || s == "1";
            var d = ToDouble(v); return d.HasValue && d.Value != 0;
        }
        internal override string Format(object value) => value == null ? "" : IsTrue(value) ? "True" : "False";
        internal override object Parse(string text) => string.IsNullOrEmpty(text) ? (object)null : IsTrue(text);
    }
    public class CheckBoxPictures { public Image True { get; set; } public Image False { get; set; } public Image Indeterminate { get; set; } }

    /// <summary>A push button; a click raises the grid's ButtonClicked.</summary>
    public class ButtonCellType : BaseCellType
    {
        public string Text { get; set; } = "";
        public Color ButtonColor { get; set; } = SystemColors.Control;
        public Color ButtonColor2 { get; set; }
        public Color TextColor { get; set; } = SystemColors.ControlText;
        public Color DarkColor { get; set; }
        public Image Picture { get; set; }
        public FarPoint.Win.TextOrientation TextOrientation { get; set; }
        internal override EditorKind Editor => EditorKind.Button;
        internal override string Format(object value) => value == null || "".Equals(value) ? Text ?? "" : value.ToString();
    }

    /// <summary>Dates (and times), shown in the chosen or user-defined format.</summary>
    public class DateTimeCellType : EditBaseCellType
    {
        public DateTimeFormat DateTimeFormat { get; set; } = DateTimeFormat.ShortDate;
        public string UserDefinedFormat { get; set; } = "";
        public string DateSeparator { get; set; } = "/";
        public DateTime DateDefault { get; set; } = DateTime.Today;
        public DateTime TimeDefault { get; set; }
        public TimeSpan MaximumTime { get; set; } = TimeSpan.FromDays(1);
        public Calendar Calendar { get; set; }
        public AutoCompleteMode AutoCompleteMode { get; set; }
        public AutoCompleteSource AutoCompleteSource { get; set; }
        public Font CalendarDayFont { get; set; }
        public Color CalendarSurroundingDaysColor { get; set; }
        public DateTimeEditorValue EditorValue { get; set; } = DateTimeEditorValue.DateTime;

        /// <summary>
        /// ShortDate, ShortDateWithTime and the fallback use a fixed day-month-year order joined by
        /// DateSeparator, and Format applies every pattern with the invariant culture, whereas
        /// Spread's DateTimeCellType follows the current culture's date and time patterns.
        /// </summary>
        string Pattern()
        {
            switch (DateTimeFormat)
            {
                case DateTimeFormat.UserDefined when !string.IsNullOrEmpty(UserDefinedFormat): return UserDefinedFormat;
                case DateTimeFormat.LongDate: return "D";
                case DateTimeFormat.TimeOnly: return "T";
                case DateTimeFormat.ShortDateWithTime: return "dd" + DateSeparator + "MM" + DateSeparator + "yyyy HH:mm";
                default: return "dd" + DateSeparator + "MM" + DateSeparator + "yyyy";
            }
        }
        internal override string Format(object value)
        {
            if (value is DateTime dt) return dt.ToString(Pattern(), CultureInfo.InvariantCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture) ?? "";
        }
        internal override object Parse(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            DateTime dt;
            if (DateTime.TryParseExact(text.Trim(), new[] { Pattern(), "dd/MM/yyyy", "dd-MM-yyyy", "d/M/yyyy", "yyyy-MM-dd" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out dt)
                || DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out dt))
                return EditorValue == DateTimeEditorValue.String ? (object)dt.ToString(Pattern(), CultureInfo.InvariantCulture) : dt;
            return text;
        }
    }
    public class TimeCellType : DateTimeCellType { public TimeCellType() { DateTimeFormat = DateTimeFormat.TimeOnly; } }
    public class CalendarCellType : DateTimeCellType { }

    /// <summary>Text typed through a mask: # digit, A letter or digit, U upper-case letter, L lower-case letter, ? letter.</summary>
    public class MaskCellType : EditBaseCellType
    {
        public string Mask { get; set; } = "";
        public char MaskChar { get; set; } = '_';
        public string[] CustomMaskCharacters { get; set; }
        internal override object Parse(string text)
        {
            if (string.IsNullOrEmpty(Mask) || text == null) return text;
            if (text.Replace(MaskChar.ToString(), "").Trim() == Mask.Replace("#", "").Replace("A", "").Replace("U", "").Replace("L", "").Replace("?", "").Trim()) return "";
            return text.Length > Mask.Length ? text.Substring(0, Mask.Length) : text;
        }
        internal string NetMask => new string((Mask ?? "").Select(ch => ch == '#' ? '0' : ch == 'A' ? 'a' : ch == 'U' ? 'L' : ch == 'L' ? 'L' : ch == '?' ? '?' : ch).ToArray());
    }

    public class ImageCellType : BaseCellType
    {
        public FarPoint.Win.RenderStyle Style { get; set; }
        public Color TransparencyColor { get; set; }
        public int TransparencyTolerance { get; set; }
        internal override EditorKind Editor => EditorKind.None;
        internal override string Format(object value) => value is Image ? "" : base.Format(value);
    }
}

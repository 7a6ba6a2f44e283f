// Stand-in for FarPoint Spread for WinForms: the FarPoint.CalcEngine namespace, the formula engine of the grid.
// Parses A1 and R1C1 formulas (relative/absolute references, ranges, whole rows/columns, + - * / ^ &,
// comparisons, parentheses, SUM IF ROUND MIN MAX ABS AVERAGE COUNT INT AND OR NOT ROUNDUP ROUNDDOWN) and evaluates them.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace FarPoint.CalcEngine
{
    /// <summary>What a formula reads: the cells of its sheet.</summary>
    internal interface ICalcSource
    {
        object GetValue(int row, int column);
        int RowCount { get; }
        int ColumnCount { get; }
    }

    /// <summary>An error value such as #DIV/0! or #VALUE!.</summary>
    public sealed class CalcError
    {
        public readonly string Text;
        private CalcError(string text) { Text = text; }
        public static readonly CalcError DivideByZero = new CalcError("#DIV/0!"), Value = new CalcError("#VALUE!"),
            Reference = new CalcError("#REF!"), Name = new CalcError("#NAME?"), Circular = new CalcError("#CIRC!");
        public override string ToString() => Text;
    }

    /// <summary>One side (row or column) of a reference: absolute index or offset from the formula's cell; Whole = all.</summary>
    internal sealed class RefPart
    {
        public bool Whole, Abs; public int V;
        public int Resolve(int anchor) => Abs ? V : anchor + V;
    }

    internal abstract class Expr { }
    internal sealed class Lit : Expr { public object V; }
    internal sealed class Ref : Expr { public RefPart Row, Col; }
    internal sealed class Rng : Expr { public Ref A, B; }
    internal sealed class Paren : Expr { public Expr E; }
    internal sealed class Unary : Expr { public string Op; public Expr E; }
    internal sealed class Binary : Expr { public string Op; public Expr L, R; }
    internal sealed class Call : Expr { public string Name; public List<Expr> Args = new List<Expr>(); }

    internal sealed class RangeValue
    {
        public int R1, C1, R2, C2;
        public IEnumerable<object> Values(ICalcSource s)
        {
            for (int r = R1; r <= Math.Min(R2, s.RowCount - 1); r++)
                for (int c = C1; c <= Math.Min(C2, s.ColumnCount - 1); c++)
                    yield return s.GetValue(r, c);
        }
    }

    /// <summary>A parsed formula; references are kept relative to the cell that holds it.</summary>
    internal sealed class Formula
    {
        public Expr Root; public bool R1C1;
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly Regex RxR1C1 = new Regex(@"\G(?:R(\[-?\d+\]|\d+)?)?(?:C(\[-?\d+\]|\d+)?)?(?![A-Za-z0-9_(\[])", RegexOptions.IgnoreCase);
        static readonly Regex RxA1 = new Regex(@"\G(\$?)([A-Za-z]{1,3})(\$?)(\d+)(?![A-Za-z0-9_(])");
        static readonly Regex RxNum = new Regex(@"\G\d*\.?\d+(?:[eE][-+]?\d+)?");

        string src; int pos; int anchorRow, anchorCol;

        public static Formula Parse(string text, bool r1c1, int row, int col)
        {
            var f = new Formula { R1C1 = r1c1, src = text.Trim(), anchorRow = row, anchorCol = col };
            if (f.src.StartsWith("=")) f.src = f.src.Substring(1);
            f.Root = f.Compare();
            f.Skip();
            // The parser knows no sheet names, so a reference to another sheet such as Sheet2!A1
            // fails here as an unexpected '!' after the name, though Spread accepts such
            // references.
            if (f.pos < f.src.Length) throw new FormatException("Unexpected '" + f.src.Substring(f.pos) + "' in formula");
            return f;
        }

        // ---- parser ----
        void Skip() { while (pos < src.Length && char.IsWhiteSpace(src[pos])) pos++; }
        bool Eat(string s)
        {
            Skip();
            if (string.CompareOrdinal(src, pos, s, 0, s.Length) != 0) return false;
            pos += s.Length; return true;
        }
        Expr Compare()
        {
            var l = Concat();
            foreach (var op in new[] { "<>", "<=", ">=", "=", "<", ">" })
                if (Eat(op)) return new Binary { Op = op, L = l, R = Concat() };
            return l;
        }
        Expr Concat() { var l = Add(); while (Eat("&")) l = new Binary { Op = "&", L = l, R = Add() }; return l; }
        Expr Add()
        {
            var l = Mul();
            while (true)
            {
                if (Eat("+")) l = new Binary { Op = "+", L = l, R = Mul() };
                else if (Eat("-")) l = new Binary { Op = "-", L = l, R = Mul() };
                else return l;
            }
        }
        Expr Mul()
        {
            var l = Pow();
            while (true)
            {
                if (Eat("*")) l = new Binary { Op = "*", L = l, R = Pow() };
                else if (Eat("/")) l = new Binary { Op = "/", L = l, R = Pow() };
                else return l;
            }
        }
        Expr Pow() { var l = Un(); while (Eat("^")) l = new Binary { Op = "^", L = l, R = Un() }; return l; }
        Expr Un()
        {
            if (Eat("-")) return new Unary { Op = "-", E = Un() };
            if (Eat("+")) return Un();
            var e = Primary();
            if (Eat("%")) e = new Binary { Op = "/", L = e, R = new Lit { V = 100.0 } };
            return e;
        }
        Expr Primary()
        {
            Skip();
            if (pos >= src.Length) throw new FormatException("Formula ends early");
            char ch = src[pos];
            if (ch == '(') { pos++; var e = Compare(); if (!Eat(")")) throw new FormatException("Missing )"); return new Paren { E = e }; }
            if (ch == '"')
            {
                // A string ends at its next quote, so a doubled quote inside a string, which
                // Excel-style formulas in Spread read as one quote character, leaves text that
                // makes the parse fail.
                int end = src.IndexOf('"', pos + 1); if (end < 0) throw new FormatException("Missing \"");
                var s = src.Substring(pos + 1, end - pos - 1); pos = end + 1; return new Lit { V = s };
            }
            var m = RxNum.Match(src, pos);
            if (m.Success && m.Index == pos && m.Length > 0) { pos += m.Length; return new Lit { V = double.Parse(m.Value, Inv) }; }
            var r = RefAt();
            if (r != null)
            {
                if (Eat(":")) { Skip(); var b = RefAt() ?? throw new FormatException("Bad range"); return new Rng { A = r, B = b }; }
                return r;
            }
            var id = Regex.Match(src.Substring(pos), @"^[A-Za-z_][A-Za-z0-9_.]*");
            if (!id.Success) throw new FormatException("Unexpected '" + ch + "' in formula");
            pos += id.Length;
            string name = id.Value.ToUpperInvariant();
            if (Eat("("))
            {
                var call = new Call { Name = name };
                if (!Eat(")"))
                {
                    do call.Args.Add(Compare()); while (Eat(","));
                    if (!Eat(")")) throw new FormatException("Missing ) after " + name);
                }
                return call;
            }
            if (name == "TRUE" || name == "FALSE") return new Lit { V = name == "TRUE" };
            // This stub keeps no defined names, so any name other than TRUE or FALSE evaluates to
            // #NAME?, where Spread can resolve custom names set on the sheet or workbook.
            return new Lit { V = CalcError.Name };
        }
        Ref RefAt() => R1C1 ? (R1C1At() ?? A1At()) : (A1At() ?? R1C1At());
        Ref R1C1At()
        {
            var m = RxR1C1.Match(src, pos);
            if (!m.Success || m.Length == 0) return null;
            string t = m.Value.ToUpperInvariant();
            bool hasR = t.StartsWith("R"), hasC = t.Contains("C");
            pos += m.Length;
            return new Ref { Row = Part(hasR, m.Groups[1].Value), Col = Part(hasC, m.Groups[2].Value) };
        }
        static RefPart Part(bool present, string g)
        {
            if (!present) return new RefPart { Whole = true };
            if (g == "") return new RefPart { V = 0 };
            if (g.StartsWith("[")) return new RefPart { V = int.Parse(g.Trim('[', ']'), Inv) };
            return new RefPart { Abs = true, V = int.Parse(g, Inv) - 1 };
        }
        Ref A1At()
        {
            var m = RxA1.Match(src, pos);
            if (!m.Success) return null;
            pos += m.Length;
            int col = 0; foreach (char ch in m.Groups[2].Value.ToUpperInvariant()) col = col * 26 + (ch - 'A' + 1);
            col--; int row = int.Parse(m.Groups[4].Value, Inv) - 1;
            bool ca = m.Groups[1].Value == "$", ra = m.Groups[3].Value == "$";
            return new Ref { Row = new RefPart { Abs = ra, V = ra ? row : row - anchorRow }, Col = new RefPart { Abs = ca, V = ca ? col : col - anchorCol } };
        }

        // ---- evaluation ----
        public object Evaluate(ICalcSource s, int row, int col)
        {
            var v = Eval(Root, s, row, col);
            if (v is RangeValue rv) v = rv.Values(s).FirstOrDefault();
            return v ?? 0.0;
        }

        object Eval(Expr e, ICalcSource s, int row, int col)
        {
            switch (e)
            {
                case Lit l: return l.V;
                case Paren p: return Eval(p.E, s, row, col);
                case Ref r:
                    if (r.Row.Whole || r.Col.Whole) return Range(r, r, row, col, s);
                    int rr = r.Row.Resolve(row), cc = r.Col.Resolve(col);
                    if (rr < 0 || cc < 0 || rr >= s.RowCount || cc >= s.ColumnCount) return CalcError.Reference;
                    return s.GetValue(rr, cc);
                case Rng g: return Range(g.A, g.B, row, col, s);
                case Unary u:
                    { var v = Scalar(u.E, s, row, col); if (v is CalcError) return v; return -Num(v); }
                case Binary b: return Bin(b, s, row, col);
                case Call c: return Fn(c, s, row, col);
            }
            return CalcError.Value;
        }

        static RangeValue Range(Ref a, Ref b, int row, int col, ICalcSource s)
        {
            int r1 = a.Row.Whole ? 0 : a.Row.Resolve(row), r2 = b.Row.Whole ? s.RowCount - 1 : b.Row.Resolve(row);
            int c1 = a.Col.Whole ? 0 : a.Col.Resolve(col), c2 = b.Col.Whole ? s.ColumnCount - 1 : b.Col.Resolve(col);
            return new RangeValue { R1 = Math.Max(0, Math.Min(r1, r2)), R2 = Math.Max(r1, r2), C1 = Math.Max(0, Math.Min(c1, c2)), C2 = Math.Max(c1, c2) };
        }

        object Scalar(Expr e, ICalcSource s, int row, int col)
        {
            var v = Eval(e, s, row, col);
            if (v is RangeValue rv) v = rv.Values(s).FirstOrDefault();
            return v;
        }

        /// <summary>A cell's value as a number: blanks and text that is no number count 0.</summary>
        internal static double Num(object v)
        {
            switch (v)
            {
                case null: return 0;
                case bool b: return b ? 1 : 0;
                case string str:
                    double d;
                    return double.TryParse(str.Trim(), NumberStyles.Any, Inv, out d) || double.TryParse(str.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, out d) ? d : 0;
                case DateTime dt: return dt.ToOADate();
                case CalcError _: return 0;
                default: try { return Convert.ToDouble(v, Inv); } catch { return 0; }
            }
        }
        static bool IsNumeric(object v) => v is double || v is decimal || v is int || v is long || v is float || v is short;
        static bool Truth(object v) => v is string s ? s.Equals("TRUE", StringComparison.OrdinalIgnoreCase) || Num(s) != 0 : Num(v) != 0;

        object Bin(Binary b, ICalcSource s, int row, int col)
        {
            object l = Scalar(b.L, s, row, col), r = Scalar(b.R, s, row, col);
            if (l is CalcError) return l;
            if (r is CalcError) return r;
            switch (b.Op)
            {
                case "+": return Num(l) + Num(r);
                case "-": return Num(l) - Num(r);
                case "*": return Num(l) * Num(r);
                case "/": return Num(r) == 0 ? (object)CalcError.DivideByZero : Num(l) / Num(r);
                case "^": return Math.Pow(Num(l), Num(r));
                case "&": return Text(l) + Text(r);
            }
            int cmp;
            if ((l is string || r is string) && !(IsNumeric(l) || IsNumeric(r))) cmp = string.Compare(Text(l), Text(r), StringComparison.OrdinalIgnoreCase);
            else cmp = Num(l).CompareTo(Num(r));
            switch (b.Op)
            {
                case "=": return cmp == 0;
                case "<>": return cmp != 0;
                case "<": return cmp < 0;
                case ">": return cmp > 0;
                case "<=": return cmp <= 0;
                default: return cmp >= 0;
            }
        }
        static string Text(object v) => v is double d ? d.ToString(Inv) : v is bool bo ? (bo ? "TRUE" : "FALSE") : Convert.ToString(v, Inv);

        IEnumerable<object> Flat(Call c, ICalcSource s, int row, int col)
        {
            foreach (var a in c.Args)
            {
                var v = Eval(a, s, row, col);
                if (v is RangeValue rv) { foreach (var x in rv.Values(s)) yield return x; }
                else yield return v;
            }
        }
        // In ranges only numbers (and number text) count; blanks and other text are skipped.
        IEnumerable<double> Numbers(Call c, ICalcSource s, int row, int col) =>
            Flat(c, s, row, col).Where(v => v != null && !(v is CalcError) && (!(v is string str) || double.TryParse(str.Trim(), NumberStyles.Any, Inv, out _))).Select(Num);

        object Fn(Call c, ICalcSource s, int row, int col)
        {
            var err = Flat(c, s, row, col).OfType<CalcError>().FirstOrDefault();
            switch (c.Name)
            {
                case "IF":
                    {
                        var cond = Scalar(c.Args[0], s, row, col);
                        if (cond is CalcError) return cond;
                        if (Truth(cond)) return c.Args.Count > 1 ? Scalar(c.Args[1], s, row, col) : true;
                        return c.Args.Count > 2 ? Scalar(c.Args[2], s, row, col) : false;
                    }
                case "AND": return Flat(c, s, row, col).All(Truth);
                case "OR": return Flat(c, s, row, col).Any(Truth);
                case "NOT": return !Truth(Scalar(c.Args[0], s, row, col));
            }
            if (err != null) return err;
            var n = Numbers(c, s, row, col).ToList();
            double Arg(int i) => Num(Scalar(c.Args[i], s, row, col));
            switch (c.Name)
            {
                case "SUM": return n.Sum();
                case "MIN": return n.Count == 0 ? 0 : n.Min();
                case "MAX": return n.Count == 0 ? 0 : n.Max();
                case "AVERAGE": return n.Count == 0 ? (object)CalcError.DivideByZero : n.Average();
                case "COUNT": return (double)n.Count;
                case "ABS": return Math.Abs(Arg(0));
                case "INT": return Math.Floor(Arg(0));
                case "ROUND": return RoundTo(Arg(0), c.Args.Count > 1 ? (int)Arg(1) : 0, 0);
                case "ROUNDUP": return RoundTo(Arg(0), c.Args.Count > 1 ? (int)Arg(1) : 0, 1);
                case "ROUNDDOWN": return RoundTo(Arg(0), c.Args.Count > 1 ? (int)Arg(1) : 0, -1);
            }
            // Only the functions listed in this method are known; any other gives #NAME?, while
            // Spread's engine has many more, such as lookup, text and date functions, so a formula
            // that works in Spread can fail here.
            return CalcError.Name;
        }
        static double RoundTo(double x, int digits, int mode)
        {
            double f = Math.Pow(10, digits), v = x * f;
            v = mode == 0 ? Math.Round(v, MidpointRounding.AwayFromZero) : mode > 0 ? Math.Sign(v) * Math.Ceiling(Math.Abs(v) - 1e-9) : Math.Sign(v) * Math.Floor(Math.Abs(v) + 1e-9);
            return v / f;
        }

        // ---- moving with inserted/removed rows and columns ----
        /// <summary>Keeps the cells that the formula reads when rows (or columns) at index are inserted (count &gt; 0) or removed (count &lt; 0).</summary>
        public void Shift(bool rows, int index, int count, int oldAnchor, int newAnchor)
        {
            foreach (var p in Parts(Root, rows))
            {
                if (p.Whole) continue;
                int t = p.Resolve(oldAnchor);
                if (t >= index) t = count > 0 ? t + count : Math.Max(index, t + count);
                p.V = p.Abs ? t : t - newAnchor;
            }
        }
        static IEnumerable<RefPart> Parts(Expr e, bool rows)
        {
            switch (e)
            {
                case Ref r: yield return rows ? r.Row : r.Col; break;
                case Rng g: yield return rows ? g.A.Row : g.A.Col; yield return rows ? g.B.Row : g.B.Col; break;
                case Paren p: foreach (var x in Parts(p.E, rows)) yield return x; break;
                case Unary u: foreach (var x in Parts(u.E, rows)) yield return x; break;
                case Binary b: foreach (var x in Parts(b.L, rows).Concat(Parts(b.R, rows))) yield return x; break;
                case Call c: foreach (var a in c.Args) foreach (var x in Parts(a, rows)) yield return x; break;
            }
        }

        // ---- text ----
        public string ToText(int row, int col) { var sb = new StringBuilder(); Print(Root, sb, row, col); return sb.ToString(); }
        void Print(Expr e, StringBuilder sb, int row, int col)
        {
            switch (e)
            {
                case Lit l: sb.Append(l.V is string s ? "\"" + s + "\"" : l.V is double d ? d.ToString("R", Inv) : l.V is bool bo ? (bo ? "TRUE" : "FALSE") : l.V.ToString()); break;
                case Paren p: sb.Append('('); Print(p.E, sb, row, col); sb.Append(')'); break;
                case Ref r: PrintRef(r, sb, row, col); break;
                case Rng g: PrintRef(g.A, sb, row, col); sb.Append(':'); PrintRef(g.B, sb, row, col); break;
                case Unary u: sb.Append(u.Op); Print(u.E, sb, row, col); break;
                case Binary b: Print(b.L, sb, row, col); sb.Append(b.Op); Print(b.R, sb, row, col); break;
                case Call c:
                    sb.Append(c.Name).Append('(');
                    for (int i = 0; i < c.Args.Count; i++) { if (i > 0) sb.Append(','); Print(c.Args[i], sb, row, col); }
                    sb.Append(')'); break;
            }
        }
        void PrintRef(Ref r, StringBuilder sb, int row, int col)
        {
            if (R1C1 || r.Row.Whole || r.Col.Whole)
            {
                if (!r.Row.Whole) sb.Append('R').Append(r.Row.Abs ? (r.Row.V + 1).ToString(Inv) : r.Row.V == 0 ? "" : "[" + r.Row.V.ToString(Inv) + "]");
                if (!r.Col.Whole) sb.Append('C').Append(r.Col.Abs ? (r.Col.V + 1).ToString(Inv) : r.Col.V == 0 ? "" : "[" + r.Col.V.ToString(Inv) + "]");
                return;
            }
            sb.Append(r.Col.Abs ? "$" : "").Append(ColumnName(r.Col.Resolve(col))).Append(r.Row.Abs ? "$" : "").Append((r.Row.Resolve(row) + 1).ToString(Inv));
        }
        internal static string ColumnName(int c)
        {
            string s = "";
            for (c++; c > 0; c = (c - 1) / 26) s = (char)('A' + (c - 1) % 26) + s;
            return s;
        }
    }
}

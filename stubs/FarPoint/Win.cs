// Stand-in for FarPoint Spread for WinForms: the FarPoint.Win namespace (borders, pictures, shared enums).
using System.Drawing;

namespace FarPoint.Win
{
    public enum ButtonAlign { Left, Right }
    public enum VisualStyles { Auto, On, Off, ForceOff, Default = Auto }
    public enum BevelBorderType { Raised, Lowered }
    public enum RenderStyle { Normal, Stretch, StretchAndScale, Tile }
    public enum HorizontalAlignment { Left, Right, Center }
    public enum VerticalAlignment { Top, Bottom, Center }
    public enum ListAlignment { Left, Right }
    public enum ButtonTextAlign { TextBelowPicture, TextAbovePicture, TextLeftPictRight, TextRightPictLeft }
    public enum TextOrientation { TextHorizontal, TextVertical, TextRotate90, TextRotate270, TextTopDown, TextVerticalFlipped, FacingLeft, FacingRight, AllcharactersRotated }
    public enum AutoSearch { None, No = 0, Single, SingleCharacter = 1, MultipleCharacter, MultipleCharacters = 2, MultiCharacters = 2, MultiColumns, MultiNoCase }
    public enum ComplexBorderSideStyle { None, ThinLine, MediumLine, ThickLine, DoubleLine, DottedLine, DashedLine, ThickSteelRidge, OutsetDouble }

    /// <summary>A cell border: colour and width per side; drawn by the grid.</summary>
    public interface IBorder
    {
        void Paint(Graphics g, Rectangle r);
    }

    public class EmptyBorder : IBorder
    {
        public EmptyBorder() { }
        public void Paint(Graphics g, Rectangle r) { }
    }

    public class LineBorder : IBorder
    {
        public Color Color; public int Thickness = 1; public bool Left = true, Top = true, Right = true, Bottom = true;
        public LineBorder() : this(Color.Black) { }
        public LineBorder(Color color) { Color = color; }
        public LineBorder(Color color, int thickness) { Color = color; Thickness = thickness; }
        public LineBorder(Color color, int thickness, bool left, bool top, bool right, bool bottom)
        { Color = color; Thickness = thickness; Left = left; Top = top; Right = right; Bottom = bottom; }
        public void Paint(Graphics g, Rectangle r)
        {
            using (var p = new Pen(Color, Thickness))
            {
                if (Left) g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1);
                if (Top) g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top);
                if (Right) g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
                if (Bottom) g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1);
            }
        }
    }

    public class BevelBorder : IBorder
    {
        public BevelBorderType Type; public Color HighlightColor = SystemColors.ControlLightLight, ShadowColor = SystemColors.ControlDark;
        public int Thickness = 1; public bool Left = true, Top = true, Right = true, Bottom = true;
        public BevelBorder(BevelBorderType type) { Type = type; }
        public BevelBorder(BevelBorderType type, Color highlight, Color shadow) { Type = type; HighlightColor = highlight; ShadowColor = shadow; }
        public BevelBorder(BevelBorderType type, Color highlight, Color shadow, int thickness) : this(type, highlight, shadow) { Thickness = thickness; }
        public BevelBorder(BevelBorderType type, Color highlight, Color shadow, int thickness, bool left, bool top, bool right, bool bottom)
            : this(type, highlight, shadow, thickness) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public void Paint(Graphics g, Rectangle r)
        {
            Color tl = Type == BevelBorderType.Raised ? HighlightColor : ShadowColor, br = Type == BevelBorderType.Raised ? ShadowColor : HighlightColor;
            new LineBorder(tl, Thickness, Left, Top, false, false).Paint(g, r);
            new LineBorder(br, Thickness, false, false, Right, Bottom).Paint(g, r);
        }
    }

    public class ComplexBorderSide
    {
        public Color Color = Color.Black; public int Width = 1; public ComplexBorderSideStyle Style = ComplexBorderSideStyle.ThinLine; public bool Visible = true;
        public ComplexBorderSide(bool visible) { Visible = visible; }
        public ComplexBorderSide(Color color) { Color = color; }
        public ComplexBorderSide(Color color, int width) { Color = color; Width = width; }
        public ComplexBorderSide(ComplexBorderSideStyle style) { Style = style; Visible = style != ComplexBorderSideStyle.None; }
        public ComplexBorderSide(ComplexBorderSideStyle style, Color color) : this(style) { Color = color; }
        /// <summary>
        /// The dash style argument is ignored in this stub, so the side is drawn as a solid line,
        /// unlike FarPoint, which draws it dashed.
        /// </summary>
        public ComplexBorderSide(Color color, int width, System.Drawing.Drawing2D.DashStyle dash) { Color = color; Width = width; }
        internal void Line(Graphics g, int x1, int y1, int x2, int y2)
        {
            if (!Visible || Style == ComplexBorderSideStyle.None) return;
            // Every visible style is drawn here as one solid line, two pixels wide for the thick
            // styles and Width wide for the rest, so double, dotted and dashed sides show as plain
            // lines, unlike FarPoint, which draws each style's own pattern.
            using (var p = new Pen(Color, Style == ComplexBorderSideStyle.ThickLine || Style == ComplexBorderSideStyle.ThickSteelRidge ? 2 : Width)) g.DrawLine(p, x1, y1, x2, y2);
        }
    }

    public class ComplexBorder : IBorder
    {
        public ComplexBorderSide Left, Top, Right, Bottom;
        public ComplexBorder(ComplexBorderSide all) : this(all, all, all, all) { }
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom)
        { Left = left; Top = top; Right = right; Bottom = bottom; }
        /// <summary>
        /// The diagonal sides are dropped in this stub and never drawn, unlike FarPoint, which can
        /// draw diagonal lines across the cell.
        /// </summary>
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom, ComplexBorderSide diagonalUp, ComplexBorderSide diagonalDown)
            : this(left, top, right, bottom) { }
        /// <summary>
        /// The diagonals are dropped here as well, whatever includeDiagonals says.
        /// </summary>
        public ComplexBorder(ComplexBorderSide left, ComplexBorderSide top, ComplexBorderSide right, ComplexBorderSide bottom, ComplexBorderSide diagonalUp, ComplexBorderSide diagonalDown, bool includeDiagonals)
            : this(left, top, right, bottom) { }
        public void Paint(Graphics g, Rectangle r)
        {
            Left?.Line(g, r.Left, r.Top, r.Left, r.Bottom - 1);
            Top?.Line(g, r.Left, r.Top, r.Right - 1, r.Top);
            Right?.Line(g, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
            Bottom?.Line(g, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1);
        }
    }

    /// <summary>An image with how it is laid out in a cell.</summary>
    public class Picture
    {
        public Image Image; public RenderStyle Style; public HorizontalAlignment AlignHorz; public VerticalAlignment AlignVert;
        public Color TransparencyColor; public int TransparencyTolerance;
        public Picture() { }
        public Picture(Image image) { Image = image; }
        public Picture(Image image, RenderStyle style) { Image = image; Style = style; }
        /// <summary>
        /// The transparency colour and percentage are ignored in this stub, so TransparencyColor
        /// and TransparencyTolerance keep their defaults, unlike FarPoint, which keeps them on the
        /// picture.
        /// </summary>
        public Picture(Image image, RenderStyle style, Color transparent, int transparentPercent, HorizontalAlignment h, VerticalAlignment v)
        { Image = image; Style = style; AlignHorz = h; AlignVert = v; }
    }
}

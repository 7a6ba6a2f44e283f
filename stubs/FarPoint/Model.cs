// Stand-in for FarPoint Spread for WinForms: the FarPoint.Win.Spread.Model namespace (ranges, reference styles, models).
namespace FarPoint.Win.Spread.Model
{
    public enum ReferenceStyle { A1, R1C1 }
    public enum SortIndicator { None, Ascending, Descending, Auto }
    public enum MergePolicy { None, Always, Restricted }
    public enum IncludeHeaders { None, BothCustomOnly, ColumnHeadersCustomOnly, RowHeadersCustomOnly }
    public enum SelectionUnit { Cell, Row, Column }
    public enum SelectionPolicy { Single, Range, MultiRange }

    /// <summary>A block of cells; -1 for a whole row or column side.</summary>
    public class CellRange
    {
        public readonly int Row, Column, RowCount, ColumnCount;
        public CellRange(int row, int column, int rowCount, int columnCount) { Row = row; Column = column; RowCount = rowCount; ColumnCount = columnCount; }
        public bool Contains(int row, int column) =>
            (Row < 0 || row >= Row && row < Row + RowCount) && (Column < 0 || column >= Column && column < Column + ColumnCount);
    }
}

// Namespaces that the callers import without using any of their types.
namespace FarPoint.Win.Spread.UndoRedo { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.DrawingSpace { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.Design { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.UpgradeWizard { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.UI { internal static class NamespaceMarker { } }
namespace FarPoint.Excel { internal static class NamespaceMarker { } }
namespace FarPoint.CalcEngine.Functions { internal static class NamespaceMarker { } }
namespace FarPoint.CalcEngine.Constants { internal static class NamespaceMarker { } }
namespace FarPoint.Calculations { internal static class NamespaceMarker { } }
namespace FarPoint.Core { internal static class NamespaceMarker { } }
namespace FarPoint.Util.Runtime { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Formulas { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Interaction { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Localization { internal static class NamespaceMarker { } }
namespace FarPoint.Win.SPTabStrip { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.CellType.Printer { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.Chart { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.InstructionBindings { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.JSONSerializer { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.KeyboardHandler { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.KeyboardSoul { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.UserInteraction { internal static class NamespaceMarker { } }
namespace FarPoint.Win.Spread.Model.Style { internal static class NamespaceMarker { } }

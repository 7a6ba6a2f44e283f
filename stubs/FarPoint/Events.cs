// Stand-in for FarPoint Spread for WinForms: event arguments, delegates and enums of FarPoint.Win.Spread.
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    public enum CellHorizontalAlignment { General, Left, Center, Right, Justify, Distributed }
    public enum CellVerticalAlignment { General, Top, Center, Bottom, Justify, Distributed }
    public enum ScrollBarPolicy { AsNeeded, Always, Never }
    public enum ClipboardOptions { None, AllHeaders, ColumnHeaders, RowHeaders, NoHeaders }
    public enum HeaderAutoText { Blank, Numbers, Letters }
    public enum ButtonDrawModes { Always = 0, CurrentCell = 1, CurrentColumn = 2, CurrentRow = 4, AlwaysPrimaryButton = 8, AlwaysSecondaryButton = 16 }
    public enum TextTipPolicy { Off, Fixed, Floating, FixedFocusOnly, FloatingFocusOnly }
    public enum FileDialogStart { Current, Personal }
    public enum GridLineType { None, Flat, Raised, Lowered }
    public enum GridLines { None, Horizontal, Vertical, Both }
    public enum OperationMode { Normal, ReadOnly, RowMode, SingleSelect, MultiSelect, ExtendedSelect }
    public enum PrintOrientation { Auto, Portrait, Landscape }
    public enum NoteStyle { Hidden, PopupNote, StickyNote, PopupStickyNote }
    public enum VerticalPosition { Nearest, Top, Center, Bottom }
    public enum HorizontalPosition { Nearest, Left, Center, Right }
    public enum InputMapMode { WhenFocused, WhenAncestorOfFocused }
    public enum SelectionBlockOptions { None = 0, Cells = 1, Rows = 2, Columns = 4, Sheet = 8 }
    public enum ScrollTipPolicy { Off, Horizontal, Vertical, Both }
    public enum ResetOption { None = 0, All = 0xFFFF }
    public enum ScrollBarMaxAlign { False, True }

    public class ChangeEventArgs : EventArgs
    {
        public ChangeEventArgs(SpreadView view, int row, int column) { View = view; Row = row; Column = column; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class AdvanceEventArgs : EventArgs
    {
        public AdvanceEventArgs(bool advanceNext) { AdvanceNext = advanceNext; }
        public AdvanceEventArgs(bool advanceNext, int newRow) { AdvanceNext = advanceNext; NewRow = newRow; }
        public bool AdvanceNext { get; }
        /// <summary>The row the move goes to (one past the last or before the first row).</summary>
        public int NewRow { get; }
    }

    public class EditorNotifyEventArgs : EventArgs
    {
        public EditorNotifyEventArgs(SpreadView view, Control editingControl, int row, int column) { View = view; EditingControl = editingControl; Row = row; Column = column; }
        public SpreadView View { get; }
        public Control EditingControl { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class CellClickEventArgs : EventArgs
    {
        public CellClickEventArgs(SpreadView view, int row, int column, int x, int y, MouseButtons button, bool columnHeader, bool rowHeader)
        { View = view; Row = row; Column = column; X = x; Y = y; Button = button; ColumnHeader = columnHeader; RowHeader = rowHeader; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
        public int X { get; }
        public int Y { get; }
        public MouseButtons Button { get; }
        public bool ColumnHeader { get; }
        public bool RowHeader { get; }
        public bool Cancel { get; set; }
    }

    public class EnterCellEventArgs : EventArgs
    {
        public EnterCellEventArgs(SpreadView view, int row, int column) { View = view; Row = row; Column = column; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class LeaveCellEventArgs : EventArgs
    {
        /// <summary>
        /// The newColumn argument is dropped and no NewColumn property exists in this stub, unlike
        /// Spread, whose LeaveCellEventArgs also exposes the column being moved to.
        /// </summary>
        public LeaveCellEventArgs(SpreadView view, int row, int column, int newRow, int newColumn) { View = view; Row = row; Column = column; NewRow = newRow; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
        public int NewRow { get; }
        public bool Cancel { get; set; }
    }

    public class SheetViewEventArgs : EventArgs
    {
        public SheetViewEventArgs(SheetView view, int row, int column) { View = view; Row = row; Column = column; }
        public SheetView View { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class TextTipFetchEventArgs : EventArgs
    {
        public TextTipFetchEventArgs(SpreadView view, int row, int column, bool columnHeader, bool rowHeader) { View = view; Row = row; Column = column; ColumnHeader = columnHeader; RowHeader = rowHeader; }
        public SpreadView View { get; }
        public int Row { get; }
        public int Column { get; }
        public bool ColumnHeader { get; }
        public bool RowHeader { get; }
        public string TipText { get; set; }
        public bool ShowTip { get; set; }
        public int TipWidth { get; set; }
        public bool WrapText { get; set; }
    }

    public class SelectionChangedEventArgs : EventArgs
    {
        public SelectionChangedEventArgs(SheetView view, CellRange range) { View = view; Range = range; }
        public SheetView View { get; }
        public CellRange Range { get; }
    }

    public class ClipboardPastingEventArgs : EventArgs
    {
        public ClipboardPastingEventArgs(CellRange cellRange) { CellRange = cellRange; }
        public CellRange CellRange { get; }
        public bool Handled { get; set; }
    }

    public class AutoFilteredColumnEventArgs : EventArgs
    {
        public AutoFilteredColumnEventArgs(int column) { Column = column; }
        public int Column { get; }
    }
    public class AutoFilteringColumnEventArgs : AutoFilteredColumnEventArgs
    {
        public AutoFilteringColumnEventArgs(int column) : base(column) { }
        public bool Cancel { get; set; }
    }

    public class SubEditorOpeningEventArgs : EventArgs
    {
        public SubEditorOpeningEventArgs(SpreadView view, Control subEditor, int row, int column) { View = view; SubEditor = subEditor; Row = row; Column = column; }
        public SpreadView View { get; }
        public Control SubEditor { get; }
        public int Row { get; }
        public int Column { get; }
        public bool Cancel { get; set; }
    }
    public class SubEditorClosedEventArgs : EventArgs
    {
        public SubEditorClosedEventArgs(SpreadView view, Control subEditor, int row, int column) { View = view; SubEditor = subEditor; Row = row; Column = column; }
        public SpreadView View { get; }
        public Control SubEditor { get; }
        public int Row { get; }
        public int Column { get; }
    }

    public class AnnotationModeEventArgs : EventArgs { public bool Cancel { get; set; } }

    public delegate void ChangeEventHandler(object sender, ChangeEventArgs e);
    public delegate void AdvanceEventHandler(object sender, AdvanceEventArgs e);
    public delegate void EditorNotifyEventHandler(object sender, EditorNotifyEventArgs e);
    public delegate void CellClickEventHandler(object sender, CellClickEventArgs e);
    public delegate void EnterCellEventHandler(object sender, EnterCellEventArgs e);
    public delegate void LeaveCellEventHandler(object sender, LeaveCellEventArgs e);
    public delegate void SheetViewEventHandler(object sender, SheetViewEventArgs e);
    public delegate void TextTipFetchEventHandler(object sender, TextTipFetchEventArgs e);
    public delegate void SelectionChangedEventHandler(object sender, SelectionChangedEventArgs e);
    public delegate void ClipboardPastingEventHandler(object sender, ClipboardPastingEventArgs e);
    public delegate void AutoFilteredColumnEventHandler(object sender, AutoFilteredColumnEventArgs e);
    public delegate void AutoFilteringColumnEventHandler(object sender, AutoFilteringColumnEventArgs e);
    public delegate void SubEditorOpeningEventHandler(object sender, SubEditorOpeningEventArgs e);
    public delegate void SubEditorClosedEventHandler(object sender, SubEditorClosedEventArgs e);
    public delegate void AnnotationModeEndingEventHandler(object sender, AnnotationModeEventArgs e);
}

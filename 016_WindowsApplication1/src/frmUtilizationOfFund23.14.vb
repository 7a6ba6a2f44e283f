' Keeps a fixed-layout worksheet on the form's sprER20 spread recalculated whenever a cell
' changes, then copies its bottom-line figure into txtAmtApplied. Columns 1 and 2 hold two sets of
' figures and column 3 their row-by-row sum. Rows 12 and 13 total the detail rows 1 to 11 and 14
' to 21. Row 30 nets row 12 against row 13 and rows 24 to 29, and row 33 adjusts row 30 by rows 31
' and 32. Every figure is read back from the sheet with Val, so the cells themselves are the only
' state, and each step reads values written by the steps above it.
Imports System.Data.OleDb
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.ComponentModel.Design
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports Word = Microsoft.Office.Interop.Word
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO
Imports FarPoint.Win.Spread.Model

Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change to the sheet and recomputes all derived cells in one pass. Val takes
    ''' the leading number of a cell's text and yields 0 for an empty or non-numeric cell, so blank
    ''' inputs count as zero rather than raising. Results are written through Text as numbers
    ''' converted to strings.
    ''' </summary>
    Private Sub sprER20_Change(sender As Object, e As ChangeEventArgs) Handles sprER20.Change
        ' Rows 1 to 11: column 3 is the sum of columns 1 and 2, so 400 and 250 give 650. These
        ' must be filled before row 12's column 3 total reads them.
        sprER20_Sheet1.Cells(1, 3).Text = Val(sprER20_Sheet1.Cells(1, 1).Value) + Val(sprER20_Sheet1.Cells(1, 2).Value)
        sprER20_Sheet1.Cells(2, 3).Text = Val(sprER20_Sheet1.Cells(2, 1).Value) + Val(sprER20_Sheet1.Cells(2, 2).Value)
        sprER20_Sheet1.Cells(3, 3).Text = Val(sprER20_Sheet1.Cells(3, 1).Value) + Val(sprER20_Sheet1.Cells(3, 2).Value)
        sprER20_Sheet1.Cells(4, 3).Text = Val(sprER20_Sheet1.Cells(4, 1).Value) + Val(sprER20_Sheet1.Cells(4, 2).Value)
        sprER20_Sheet1.Cells(5, 3).Text = Val(sprER20_Sheet1.Cells(5, 1).Value) + Val(sprER20_Sheet1.Cells(5, 2).Value)
        sprER20_Sheet1.Cells(6, 3).Text = Val(sprER20_Sheet1.Cells(6, 1).Value) + Val(sprER20_Sheet1.Cells(6, 2).Value)
        sprER20_Sheet1.Cells(7, 3).Text = Val(sprER20_Sheet1.Cells(7, 1).Value) + Val(sprER20_Sheet1.Cells(7, 2).Value)
        sprER20_Sheet1.Cells(8, 3).Text = Val(sprER20_Sheet1.Cells(8, 1).Value) + Val(sprER20_Sheet1.Cells(8, 2).Value)
        sprER20_Sheet1.Cells(9, 3).Text = Val(sprER20_Sheet1.Cells(9, 1).Value) + Val(sprER20_Sheet1.Cells(9, 2).Value)
        sprER20_Sheet1.Cells(10, 3).Text = Val(sprER20_Sheet1.Cells(10, 1).Value) + Val(sprER20_Sheet1.Cells(10, 2).Value)
        sprER20_Sheet1.Cells(11, 3).Text = Val(sprER20_Sheet1.Cells(11, 1).Value) + Val(sprER20_Sheet1.Cells(11, 2).Value)
        ' Row 12 holds the column totals of rows 1 to 11, and each column is summed on its own.
        ' With column 1 at 100 in rows 1 and 2 and zero elsewhere, row 12 column 1 is 200.
        sprER20_Sheet1.Cells(12, 1).Text = Val(sprER20_Sheet1.Cells(1, 1).Value) + Val(sprER20_Sheet1.Cells(2, 1).Value) + Val(sprER20_Sheet1.Cells(3, 1).Value) + Val(sprER20_Sheet1.Cells(4, 1).Value) + Val(sprER20_Sheet1.Cells(5, 1).Value) + Val(sprER20_Sheet1.Cells(6, 1).Value) + Val(sprER20_Sheet1.Cells(7, 1).Value) + Val(sprER20_Sheet1.Cells(8, 1).Value) + Val(sprER20_Sheet1.Cells(9, 1).Value) + Val(sprER20_Sheet1.Cells(10, 1).Value) + Val(sprER20_Sheet1.Cells(11, 1).Value)
        sprER20_Sheet1.Cells(12, 2).Text = Val(sprER20_Sheet1.Cells(1, 2).Value) + Val(sprER20_Sheet1.Cells(2, 2).Value) + Val(sprER20_Sheet1.Cells(3, 2).Value) + Val(sprER20_Sheet1.Cells(4, 2).Value) + Val(sprER20_Sheet1.Cells(5, 2).Value) + Val(sprER20_Sheet1.Cells(6, 2).Value) + Val(sprER20_Sheet1.Cells(7, 2).Value) + Val(sprER20_Sheet1.Cells(8, 2).Value) + Val(sprER20_Sheet1.Cells(9, 2).Value) + Val(sprER20_Sheet1.Cells(10, 2).Value) + Val(sprER20_Sheet1.Cells(11, 2).Value)
        ' Sums the column 3 values just written above, so it equals row 12 column 1 plus row 12
        ' column 2.
        sprER20_Sheet1.Cells(12, 3).Text = Val(sprER20_Sheet1.Cells(1, 3).Value) + Val(sprER20_Sheet1.Cells(2, 3).Value) + Val(sprER20_Sheet1.Cells(3, 3).Value) + Val(sprER20_Sheet1.Cells(4, 3).Value) + Val(sprER20_Sheet1.Cells(5, 3).Value) + Val(sprER20_Sheet1.Cells(6, 3).Value) + Val(sprER20_Sheet1.Cells(7, 3).Value) + Val(sprER20_Sheet1.Cells(8, 3).Value) + Val(sprER20_Sheet1.Cells(9, 3).Value) + Val(sprER20_Sheet1.Cells(10, 3).Value) + Val(sprER20_Sheet1.Cells(11, 3).Value)
        ' Rows 14 to 21 get the same column 1 plus column 2 sum, ahead of the row 13 totals that
        ' read them.
        sprER20_Sheet1.Cells(14, 3).Text = Val(sprER20_Sheet1.Cells(14, 1).Value) + Val(sprER20_Sheet1.Cells(14, 2).Value)
        sprER20_Sheet1.Cells(15, 3).Text = Val(sprER20_Sheet1.Cells(15, 1).Value) + Val(sprER20_Sheet1.Cells(15, 2).Value)
        sprER20_Sheet1.Cells(16, 3).Text = Val(sprER20_Sheet1.Cells(16, 1).Value) + Val(sprER20_Sheet1.Cells(16, 2).Value)
        sprER20_Sheet1.Cells(17, 3).Text = Val(sprER20_Sheet1.Cells(17, 1).Value) + Val(sprER20_Sheet1.Cells(17, 2).Value)
        sprER20_Sheet1.Cells(18, 3).Text = Val(sprER20_Sheet1.Cells(18, 1).Value) + Val(sprER20_Sheet1.Cells(18, 2).Value)
        sprER20_Sheet1.Cells(19, 3).Text = Val(sprER20_Sheet1.Cells(19, 1).Value) + Val(sprER20_Sheet1.Cells(19, 2).Value)
        sprER20_Sheet1.Cells(20, 3).Text = Val(sprER20_Sheet1.Cells(20, 1).Value) + Val(sprER20_Sheet1.Cells(20, 2).Value)
        sprER20_Sheet1.Cells(21, 3).Text = Val(sprER20_Sheet1.Cells(21, 1).Value) + Val(sprER20_Sheet1.Cells(21, 2).Value)
        ' Row 13 totals rows 14 to 21, the block below it, and has to be in place before row 30
        ' subtracts it.
        sprER20_Sheet1.Cells(13, 1).Text = Val(sprER20_Sheet1.Cells(14, 1).Value) + Val(sprER20_Sheet1.Cells(15, 1).Value) + Val(sprER20_Sheet1.Cells(16, 1).Value) + Val(sprER20_Sheet1.Cells(17, 1).Value) + Val(sprER20_Sheet1.Cells(18, 1).Value) + Val(sprER20_Sheet1.Cells(19, 1).Value) + Val(sprER20_Sheet1.Cells(20, 1).Value) + Val(sprER20_Sheet1.Cells(21, 1).Value)
        sprER20_Sheet1.Cells(13, 2).Text = Val(sprER20_Sheet1.Cells(14, 2).Value) + Val(sprER20_Sheet1.Cells(15, 2).Value) + Val(sprER20_Sheet1.Cells(16, 2).Value) + Val(sprER20_Sheet1.Cells(17, 2).Value) + Val(sprER20_Sheet1.Cells(18, 2).Value) + Val(sprER20_Sheet1.Cells(19, 2).Value) + Val(sprER20_Sheet1.Cells(20, 2).Value) + Val(sprER20_Sheet1.Cells(21, 2).Value)
        sprER20_Sheet1.Cells(13, 3).Text = Val(sprER20_Sheet1.Cells(14, 3).Value) + Val(sprER20_Sheet1.Cells(15, 3).Value) + Val(sprER20_Sheet1.Cells(16, 3).Value) + Val(sprER20_Sheet1.Cells(17, 3).Value) + Val(sprER20_Sheet1.Cells(18, 3).Value) + Val(sprER20_Sheet1.Cells(19, 3).Value) + Val(sprER20_Sheet1.Cells(20, 3).Value) + Val(sprER20_Sheet1.Cells(21, 3).Value)
        ' Rows 23 to 29 get their column 3 sums. Row 23 is summed here but is not among the rows
        ' that row 30 subtracts.
        sprER20_Sheet1.Cells(23, 3).Text = Val(sprER20_Sheet1.Cells(23, 1).Value) + Val(sprER20_Sheet1.Cells(23, 2).Value)
        sprER20_Sheet1.Cells(24, 3).Text = Val(sprER20_Sheet1.Cells(24, 1).Value) + Val(sprER20_Sheet1.Cells(24, 2).Value)
        sprER20_Sheet1.Cells(25, 3).Text = Val(sprER20_Sheet1.Cells(25, 1).Value) + Val(sprER20_Sheet1.Cells(25, 2).Value)
        sprER20_Sheet1.Cells(26, 3).Text = Val(sprER20_Sheet1.Cells(26, 1).Value) + Val(sprER20_Sheet1.Cells(26, 2).Value)
        sprER20_Sheet1.Cells(27, 3).Text = Val(sprER20_Sheet1.Cells(27, 1).Value) + Val(sprER20_Sheet1.Cells(27, 2).Value)
        sprER20_Sheet1.Cells(28, 3).Text = Val(sprER20_Sheet1.Cells(28, 1).Value) + Val(sprER20_Sheet1.Cells(28, 2).Value)
        sprER20_Sheet1.Cells(29, 3).Text = Val(sprER20_Sheet1.Cells(29, 1).Value) + Val(sprER20_Sheet1.Cells(29, 2).Value)

        ' Row 30 is row 12 less row 13 and rows 24 to 29, worked per column. For example, 1000
        ' minus 300 in row 13 minus 200 in row 24 gives 500.
        sprER20_Sheet1.Cells(30, 1).Text = Val(sprER20_Sheet1.Cells(12, 1).Value) - Val(sprER20_Sheet1.Cells(13, 1).Value) - Val(sprER20_Sheet1.Cells(24, 1).Value) - Val(sprER20_Sheet1.Cells(25, 1).Value) - Val(sprER20_Sheet1.Cells(26, 1).Value) - Val(sprER20_Sheet1.Cells(27, 1).Value) - Val(sprER20_Sheet1.Cells(28, 1).Value) - Val(sprER20_Sheet1.Cells(29, 1).Value)
        ' A negative result is replaced by 0 after it is written, by reading the cell back. Row 30
        ' therefore never shows a shortfall, and row 33 starts from at least zero.
        If (Val(sprER20_Sheet1.Cells(30, 1).Value) < 0) Then sprER20_Sheet1.Cells(30, 1).Text = 0
        sprER20_Sheet1.Cells(30, 2).Text = Val(sprER20_Sheet1.Cells(12, 2).Value) - Val(sprER20_Sheet1.Cells(13, 2).Value) - Val(sprER20_Sheet1.Cells(24, 2).Value) - Val(sprER20_Sheet1.Cells(25, 2).Value) - Val(sprER20_Sheet1.Cells(26, 2).Value) - Val(sprER20_Sheet1.Cells(27, 2).Value) - Val(sprER20_Sheet1.Cells(28, 2).Value) - Val(sprER20_Sheet1.Cells(29, 2).Value)
        If (Val(sprER20_Sheet1.Cells(30, 2).Value) < 0) Then sprER20_Sheet1.Cells(30, 2).Text = 0
        ' Column 3 is derived from the column 3 totals, not from row 30's columns 1 and 2, so
        ' after clamping they can differ. If column 1 comes to -50 (shown as 0) and column 2 to
        ' 100, column 3 is 50, not 100.
        sprER20_Sheet1.Cells(30, 3).Text = Val(sprER20_Sheet1.Cells(12, 3).Value) - Val(sprER20_Sheet1.Cells(13, 3).Value) - Val(sprER20_Sheet1.Cells(24, 3).Value) - Val(sprER20_Sheet1.Cells(25, 3).Value) - Val(sprER20_Sheet1.Cells(26, 3).Value) - Val(sprER20_Sheet1.Cells(27, 3).Value) - Val(sprER20_Sheet1.Cells(28, 3).Value) - Val(sprER20_Sheet1.Cells(29, 3).Value)
        If (Val(sprER20_Sheet1.Cells(30, 3).Value) < 0) Then sprER20_Sheet1.Cells(30, 3).Text = 0

        ' Rows 31 to 33 get their column 3 sums from columns 1 and 2.
        sprER20_Sheet1.Cells(31, 3).Text = Val(sprER20_Sheet1.Cells(31, 1).Value) + Val(sprER20_Sheet1.Cells(31, 2).Value)
        sprER20_Sheet1.Cells(32, 3).Text = Val(sprER20_Sheet1.Cells(32, 1).Value) + Val(sprER20_Sheet1.Cells(32, 2).Value)
        sprER20_Sheet1.Cells(33, 3).Text = Val(sprER20_Sheet1.Cells(33, 1).Value) + Val(sprER20_Sheet1.Cells(33, 2).Value)

        ' Row 33 is row 30 less row 31 plus row 32, clamped at 0 in each column. For example, 700
        ' - 150 + 50 gives 600, while 100 - 300 + 50 gives -150 and is set to 0. Row 30 must
        ' already be final, so this block comes last.
        sprER20_Sheet1.Cells(33, 1).Text = Val(sprER20_Sheet1.Cells(30, 1).Value) - Val(sprER20_Sheet1.Cells(31, 1).Value) + Val(sprER20_Sheet1.Cells(32, 1).Value)
        If (Val(sprER20_Sheet1.Cells(33, 1).Value) < 0) Then sprER20_Sheet1.Cells(33, 1).Text = 0
        sprER20_Sheet1.Cells(33, 2).Text = Val(sprER20_Sheet1.Cells(30, 2).Value) - Val(sprER20_Sheet1.Cells(31, 2).Value) + Val(sprER20_Sheet1.Cells(32, 2).Value)
        If (Val(sprER20_Sheet1.Cells(33, 2).Value) < 0) Then sprER20_Sheet1.Cells(33, 2).Text = 0
        ' The final column 3 value for row 33 comes from column 3 of rows 30 to 32 and is clamped
        ' the same way, so it need not equal row 33's columns 1 plus 2.
        sprER20_Sheet1.Cells(33, 3).Text = Val(sprER20_Sheet1.Cells(30, 3).Value) - Val(sprER20_Sheet1.Cells(31, 3).Value) + Val(sprER20_Sheet1.Cells(32, 3).Value)
        If (Val(sprER20_Sheet1.Cells(33, 3).Value) < 0) Then sprER20_Sheet1.Cells(33, 3).Text = 0
        ' The form's applied amount mirrors row 33 column 3 after every edit. Val turns the cell
        ' back into a number, so a clamped row gives 0.
        txtAmtApplied.Text = Val(sprER20_Sheet1.Cells(33, 3).Value)
    End Sub

End Class

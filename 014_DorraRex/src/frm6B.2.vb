' Resets the form's data-entry controls across its tab pages, and grows each data-entry grid by
' one row whenever the user advances forward past the end of that grid. ClearDetails walks the
' direct child controls of each listed tab page and blanks grids, text boxes, masked boxes and
' combo boxes by type. A control nested inside a panel or group box on a page is therefore not
' reached. The Advance handlers all share one shape: each is wired with Handles to one spread
' control and appends a row to that control's Sheet1, but only when AdvanceNext is set. The two
' parts meet only through the grids: rows appended by the handlers remain after ClearDetails,
' which empties cells without removing rows.
Imports System.Data.SqlClient
Imports System.Windows.Forms.Control
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.ComplexBorder
Imports Syncfusion.Office
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Graphics
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIORenderer
Imports System.Drawing.Printing

Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each page gets its own loop with the same type checks, and a control matching none of them,
    ''' such as a label, button or check box, keeps its state.
    ''' </summary>
    Private Sub ClearDetails()
        For Each c As Control In TabPage1.Controls
            ' ClearRange starts at cell (0,0) and spans the full RowCount by ColumnCount, so it
            ' covers every cell of the active sheet. The final True limits the clear to data, so
            ' cell types and formatting survive. A sheet with 10 rows and 4 columns has 40 cells
            ' emptied and still has 10 rows. Sheets other than ActiveSheet are not touched.
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            ' A combo box with items returns to its first entry. An empty one gets SelectedIndex
            ' -1, meaning no selection, because index 0 is out of range when the list has no
            ' items.
            If TypeOf c Is ComboBox Then If DirectCast(c, ComboBox).Items.Count <> 0 Then DirectCast(c, ComboBox).SelectedIndex = 0 Else DirectCast(c, ComboBox).SelectedIndex = -1
            ' MaskedTextBox derives from TextBoxBase, not TextBox, so the TextBox check above does
            ' not catch it and it needs its own branch. Clearing Text leaves the mask itself in
            ' place.
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage2.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            ' From this page on, SelectedIndex is set to 0 without checking Items.Count, so each
            ' combo box on these pages must hold at least one item when this runs.
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage3.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage4.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage6.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage7.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage8.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
        For Each c As Control In TabPage9.Controls
            If TypeOf c Is FpSpread Then DirectCast(c, FpSpread).ActiveSheet.ClearRange(0, 0, DirectCast(c, FpSpread).ActiveSheet.RowCount, DirectCast(c, FpSpread).ActiveSheet.ColumnCount, True)
            If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = 0
            If TypeOf c Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
        Next
    End Sub

#Region "Advance"
    ''' <summary>
    ''' Spread raises Advance when keyboard navigation would leave the grid past its last cell or
    ''' before its first. AdvanceNext is True only for the forward direction, so backward moves fall
    ''' through and change nothing.
    ''' </summary>
    Private Sub spr15_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr15.Advance
        If e.AdvanceNext Then
            ' Rows.Add(index, count) inserts count rows at index, so passing the current
            ' Rows.Count appends after the last row. For example, a sheet of 5 rows (indexes 0 to
            ' 4) gets a new row at index 5 and grows to 6.
            Me.spr15_Sheet1.Rows.Add(Me.spr15_Sheet1.Rows.Count, 1)
        End If
    End Sub

    ''' <summary>
    ''' Each handler names its own sheet directly instead of going through sender. Copying one for a
    ''' new grid means changing both the Handles clause and the sheet reference, or rows land in the
    ''' wrong grid.
    ''' </summary>
    Private Sub spr13_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr13.Advance
        If e.AdvanceNext Then
            Me.spr13_Sheet1.Rows.Add(Me.spr13_Sheet1.Rows.Count, 1)
        End If
    End Sub

    ''' <summary>
    ''' The spr14 grids grow independently of one another: tabbing off the end of one never adds
    ''' rows to another.
    ''' </summary>
    Private Sub spr14i_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr14i.Advance
        If e.AdvanceNext Then
            Me.spr14i_Sheet1.Rows.Add(Me.spr14i_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr14ii_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr14ii.Advance
        If e.AdvanceNext Then
            Me.spr14ii_Sheet1.Rows.Add(Me.spr14ii_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr14iii_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr14iii.Advance
        If e.AdvanceNext Then
            Me.spr14iii_Sheet1.Rows.Add(Me.spr14iii_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr14iv_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr14iv.Advance
        If e.AdvanceNext Then
            Me.spr14iv_Sheet1.Rows.Add(Me.spr14iv_Sheet1.Rows.Count, 1)
        End If
    End Sub
    ''' <summary>
    ''' Rows are only ever added here, never removed, so a sheet's row count keeps growing for as
    ''' long as the form stays open.
    ''' </summary>
    Private Sub spr10_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr10.Advance
        If e.AdvanceNext Then
            Me.spr10_Sheet1.Rows.Add(Me.spr10_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr11a_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr11a.Advance
        If e.AdvanceNext Then
            Me.spr11a_Sheet1.Rows.Add(Me.spr11a_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr11b_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr11b.Advance
        If e.AdvanceNext Then
            Me.spr11b_Sheet1.Rows.Add(Me.spr11b_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr11c_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr11c.Advance
        If e.AdvanceNext Then
            Me.spr11c_Sheet1.Rows.Add(Me.spr11c_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr12_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr12.Advance
        If e.AdvanceNext Then
            Me.spr12_Sheet1.Rows.Add(Me.spr12_Sheet1.Rows.Count, 1)
        End If
    End Sub
    ''' <summary>
    ''' The same forward-only append rule applies to spr8i and to each handler below it.
    ''' </summary>
    Private Sub spr8i_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr8i.Advance
        If e.AdvanceNext Then
            Me.spr8i_Sheet1.Rows.Add(Me.spr8i_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr8ii_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr8ii.Advance
        If e.AdvanceNext Then
            Me.spr8ii_Sheet1.Rows.Add(Me.spr8ii_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr9a_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr9a.Advance
        If e.AdvanceNext Then
            Me.spr9a_Sheet1.Rows.Add(Me.spr9a_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr9b_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr9b.Advance
        If e.AdvanceNext Then
            Me.spr9b_Sheet1.Rows.Add(Me.spr9b_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr7_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr7.Advance
        If e.AdvanceNext Then
            Me.spr7_Sheet1.Rows.Add(Me.spr7_Sheet1.Rows.Count, 1)
        End If
    End Sub
    ''' <summary>
    ''' spr4raw, spr4finished and spr4by each append only to their own Sheet1.
    ''' </summary>
    Private Sub spr4raw_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr4raw.Advance
        If e.AdvanceNext Then
            Me.spr4raw_Sheet1.Rows.Add(Me.spr4raw_Sheet1.Rows.Count, 1)
        End If
    End Sub

    Private Sub spr4finished_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr4finished.Advance
        If e.AdvanceNext Then
            Me.spr4finished_Sheet1.Rows.Add(Me.spr4finished_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub spr4by_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr4by.Advance
        If e.AdvanceNext Then
            Me.spr4by_Sheet1.Rows.Add(Me.spr4by_Sheet1.Rows.Count, 1)
        End If
    End Sub
#End Region

End Class

' Holds part of a Windows Forms class. It declares two parallel sets of capital gains input boxes
' and grids, a routine that returns the form's grids and tab pages to an empty state, and a click
' handler that starts background work. ClearForm walks every tab page and blanks each FarPoint
' grid it finds, using a starting row and column chosen per grid. It then clears the page's other
' controls through ClearControlText. After that loop it rebuilds fixed pieces that blanking text
' does not restore: the assessment year cell, the single-row deduction grids and the "Details"
' button cells.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label414 As System.Windows.Forms.Label
    Friend WithEvents Label432 As System.Windows.Forms.Label
    Friend WithEvents Label433 As System.Windows.Forms.Label
    ''' <summary>
    ''' The 115AD text boxes and the sprCG115AD grid with its sheet form one group; the 112A block
    ''' below declares the same kinds of fields with the same name stems.
    ''' </summary>
    Friend WithEvents txtBalance115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostAcqWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquisitionCost115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGBeforelowerB1B2115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtFairMktValueCapAst115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtFullValueConsdr115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue115AD As System.Windows.Forms.TextBox
    Friend WithEvents sprCG115AD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG115AD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtBalance112A As System.Windows.Forms.TextBox
    Friend WithEvents txtCostAcqWithoutIndx112A As System.Windows.Forms.TextBox
    Friend WithEvents txtAcquisitionCost112A As System.Windows.Forms.TextBox
    Friend WithEvents txtLTCGBeforelowerB1B2112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFairMktValueCapAst112A As System.Windows.Forms.TextBox
    Friend WithEvents txtFullValueConsdr112A As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx112A As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer112A As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions112A As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue112A As System.Windows.Forms.TextBox
    Friend WithEvents sprCG112A As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG112A_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label434 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label435 As System.Windows.Forms.Label

    ''' <summary>
    ''' Hides the ITR details group and calls FillITRDetails with an empty string before any tab
    ''' content is cleared.
    ''' </summary>
    Private Sub ClearForm()
        grbITRDetails.Visible = False
        FillITRDetails("")

        ' Only grids placed directly on a tab page are visited, so a grid nested inside a panel or
        ' group box on that page is not reached by this loop.
        For Each tp As TabPage In TabControl1.TabPages
            For Each ctrl In tp.Controls
                If TypeOf ctrl Is FarPoint.Win.Spread.FpSpread Then
                    Dim spr = CType(ctrl, FarPoint.Win.Spread.FpSpread)
                    Dim startrowno As Int16 = 0
                    Dim startcolno As Int16 = 0
                    ' Sets where clearing starts. In the loops below, startcolno is used as the
                    ' first row index and startrowno as the first column index, so header rows and
                    ' label columns before them are kept. For example, sprLTCGLand clears from row
                    ' 2 and column 4.
                    Select Case CType(ctrl, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses", "sprSetOffCY",
                                "sprOSAccruDtls", "sprSchAlMobable", "sprDeduction35"
                            startrowno = 1
                        Case "sprCGSetOffLOsses", "sprDEP", "sprDCG", "sprSch80IA", "sprSch80IB", "spr80ICIE"
                            startrowno = 2
                        Case "sprSCHAMT"
                            startrowno = 3
                        Case "sprSTCG", "sprLTCG", "sprOI"
                            startrowno = 4
                        Case "sprSchBP"
                            startrowno = 5
                        Case "sprOtherGross", "sprSec160"
                            startrowno = 1
                        ' Its two cells in column 5 are blanked directly because the clearing loop
                        ' for this grid starts only at row 7.
                        Case "sprSchAMTC"
                            CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(0, 5).Text = ""
                            CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(1, 5).Text = ""
                            startcolno = 7
                            startrowno = 1
                        Case "sprLTCGLand", "sprSTCGLand"
                            startcolno = 2
                            startrowno = 4
                        ' Continue For moves on to the next control, so these grids keep all their
                        ' content.
                        Case "sprBalanceSheet", "sprPLAccount", "sprDPM", "sprDOA", "sprManuAc", "sprTrading", "sprBPSetOff"
                            Continue For
                    End Select
                    ' A grid whose name matches no case keeps both starts at zero. It has all its
                    ' rows dropped and then gets two fresh rows, instead of being blanked cell by
                    ' cell.
                    If startcolno = 0 And startrowno = 0 Then
                        CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount = 0
                        CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount = 2
                    Else
                        ' The bounds come from NonEmptyRowCount and NonEmptyColumnCount, so only
                        ' the used area is visited. If a start index is at or past its bound,
                        ' nothing is cleared.
                        For pg As Integer = startcolno To CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.NonEmptyRowCount - 1
                            For L As Integer = startrowno To CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.NonEmptyColumnCount - 1
                                If TypeOf CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(pg, L).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(pg, L).Value = False
                                ' Cells holding a formula are left in place; only plain entries
                                ' lose their text, and check boxes anywhere in the range are
                                ' unticked.
                                If CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(pg, L).Formula = "" Then CType(ctrl, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(pg, L).Text = ""
                            Next L
                        Next pg
                    End If
                End If
            Next
            ClearControlText(tp)
        Next
        ' The assessment year in strAY is written back into the first cell of sprSchUD after the
        ' generic pass has blanked it.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        ' Setting RowCount to 0 and then to 1 discards every entered deduction row and leaves one
        ' fresh row for new input.
        sprCGDeduction54B_Sheet1.RowCount = 0
        sprCGDeduction54D_Sheet1.RowCount = 0
        sprCGDeduction54EE_Sheet1.RowCount = 0
        sprCGDeduction54G_Sheet1.RowCount = 0
        sprCGDeduction54GA_Sheet1.RowCount = 0
        sprCGDeduction54B_Sheet1.RowCount = 1
        sprCGDeduction54D_Sheet1.RowCount = 1
        sprCGDeduction54EE_Sheet1.RowCount = 1
        sprCGDeduction54G_Sheet1.RowCount = 1
        sprCGDeduction54GA_Sheet1.RowCount = 1

        ' A single ButtonCellType instance is shared by all the cells below, and each of those
        ' cells gets the caption "Details" and the value "0".
        Dim btnDets As FarPoint.Win.Spread.CellType.ButtonCellType
        btnDets = New FarPoint.Win.Spread.CellType.ButtonCellType
        btnDets.Text = "Details"
        ' In both land grids, row 11 gets a button in every column from 4 to the last, the same
        ' column where blanking of those grids started.
        For i = 4 To sprSTCGLand_Sheet1.ColumnCount - 1
            sprSTCGLand_Sheet1.Cells(11, i).CellType = btnDets
            sprSTCGLand_Sheet1.Cells(11, i).Value = "0"
        Next

        For i = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            sprLTCGLand_Sheet1.Cells(11, i).CellType = btnDets
            sprLTCGLand_Sheet1.Cells(11, i).Value = "0"
        Next

        ' These button cells sit at fixed row and column positions, so inserting rows into the
        ' sprSTCG or sprLTCG layouts requires moving these indexes too.
        sprSTCG_Sheet1.Cells(47, 4).CellType = btnDets
        sprSTCG_Sheet1.Cells(47, 4).Value = "0"
        sprSTCG_Sheet1.Cells(50, 4).CellType = btnDets
        sprSTCG_Sheet1.Cells(50, 4).Value = "0"
        sprSTCG_Sheet1.Cells(57, 4).CellType = btnDets
        sprSTCG_Sheet1.Cells(57, 4).Value = "0"

        sprLTCG_Sheet1.Cells(4, 4).CellType = btnDets
        sprLTCG_Sheet1.Cells(4, 4).Value = "0"
        sprLTCG_Sheet1.Cells(88, 4).CellType = btnDets
        sprLTCG_Sheet1.Cells(88, 4).Value = "0"
        sprLTCG_Sheet1.Cells(91, 4).CellType = btnDets
        sprLTCG_Sheet1.Cells(91, 4).Value = "0"
        sprLTCG_Sheet1.Cells(97, 4).CellType = btnDets
        sprLTCG_Sheet1.Cells(97, 4).Value = "0"
    End Sub

    ''' <summary>
    ''' Each click creates a new BackgroundWorker. DoWork runs on a thread-pool thread, so the form
    ''' stays responsive. RunWorkerCompleted is raised back on the UI thread when the worker is
    ''' started from it, which lets the completion handler update controls.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        Dim bwDitLogin As New System.ComponentModel.BackgroundWorker
        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLogin.RunWorkerAsync()
    End Sub

End Class

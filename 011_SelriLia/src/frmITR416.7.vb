' Resets the data-entry side of the form by emptying its FarPoint Spread sheets and text fields
' and restoring a few default cells and selections. ClearForm first wipes a fixed list of sheets
' outright. It then walks every spread on every tab page, blanking only the input area past each
' spread's label rows and columns while keeping formula cells. Still inside that walk it puts back
' the "Details" button cells, hides the capital-gains detail panels with their sheets emptied, and
' sets the assessment-year fields from strAY.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word       'Add a reference in References of Microsoft Word 15.0 Object Library (COM Tab)
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports SelriLia.TPITRMod1
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Mail
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.PhantomJS

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties all entry sheets and controls and puts back the defaults the form needs. Every
    ''' ClearRange call uses True as its last argument, which clears cell data only, so cell types,
    ''' formatting and layout stay in place. Each range runs from cell (0,0) over NonEmptyRowCount
    ''' by NonEmptyColumnCount, which covers everything up to the last used row and column. On a
    ''' sheet that is already empty both counts are 0 and the call clears nothing.
    ''' </summary>
    Private Sub ClearForm()
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)
        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)

        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
        sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
        sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
        sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' The underlying schedule sheet has just been emptied, so its first cell is filled again
        ' with strAY. This is the only cell in the first block that gets a value back.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        sprSch10A_Sheet1.ClearRange(0, 0, sprSch10A_Sheet1.NonEmptyRowCount, sprSch10A_Sheet1.NonEmptyColumnCount, True)
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)

        sprMinorIncome_Sheet1.ClearRange(0, 0, sprMinorIncome_Sheet1.NonEmptyRowCount, sprMinorIncome_Sheet1.NonEmptyColumnCount, True)
        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount, sprSchIFPartenerDetail_Sheet1.NonEmptyColumnCount, True)
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16_Sheet1.ClearRange(0, 0, sprTDS16_Sheet1.NonEmptyRowCount, sprTDS16_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)
        ' Unlike the other sheets, this one is cleared from column 1 for a fixed width of 4
        ' columns, so columns 1 to 4 are emptied and column 0 keeps its contents.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        ' This uses RowCount and ColumnCount instead of the non-empty counts, so the whole
        ' declared grid of this sheet is cleared, not just the used part.
        sprPTI_Sheet1.ClearRange(0, 0, sprPTI_Sheet1.RowCount, sprPTI_Sheet1.ColumnCount, True)
        ' Second pass. Only spreads placed directly on a tab page are inspected, because
        ' t.Controls is not searched recursively.
        For Each t As TabPage In TabControl1.TabPages
            For Each ct As Object In t.Controls
                If TypeOf ct Is FpSpread Then
                    With DirectCast(ct, FpSpread)
                        Dim FromColumn As Int32 = 0
                        Dim FromRow As Int32 = 0
                        ' The spread's Name decides where clearing starts, which protects the
                        ' leading label columns and header rows. For example, sprSTCG starts at
                        ' column 4, so columns 0 to 3 keep their text. Unlisted spreads reach Case
                        ' Else, where Continue For moves to the next control without touching
                        ' them.
                        Select Case DirectCast(ct, FpSpread).Name
                            Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses" : FromColumn = 1
                            Case "sprCGSetOffLOsses", "sprSch80IA", "sprSch80IB" : FromColumn = 2
                            Case "spr80ICIE", "sprSCHAMT" : FromColumn = 3
                            Case "sprSTCG", "sprLTCG", "sprOI" : FromColumn = 4
                            Case "sprSchAL", "sprSchBP" : FromColumn = 5
                            ' This spread clears from row 3 and column 2. Its cells (0,2) and
                            ' (1,2) lie above that starting row, so they are blanked one by one
                            ' first.
                            Case "sprITR2Sch5A" : FromColumn = 2 : FromRow = 3
                                .ActiveSheet.Cells(0, 2).Text = ""
                                .ActiveSheet.Cells(1, 2).Text = ""
                            ' Same pattern as the case above: the loop starts at row 7 and column
                            ' 1, so cells (0,5) and (1,5) above that start are blanked here by
                            ' hand.
                            Case "sprSchAMTC16" : FromColumn = 1 : FromRow = 7
                                .ActiveSheet.Cells(0, 5).Text = ""
                                .ActiveSheet.Cells(1, 5).Text = ""
                            Case Else : Continue For
                        End Select
                        ' If NonEmptyRowCount is not greater than FromRow, the loop body never
                        ' runs. For example, a sprSchAMTC16 sheet with 5 used rows and FromRow 7
                        ' gets only the two header cells cleared. The columns work the same way
                        ' against NonEmptyColumnCount.
                        For r = FromRow To .ActiveSheet.NonEmptyRowCount - 1
                            For c = FromColumn To .ActiveSheet.NonEmptyColumnCount - 1
                                ' Checkbox cells are reset by setting Value to False, since
                                ' blanking their text alone would not untick them.
                                If TypeOf (.ActiveSheet.Cells(r, c).CellType) Is CheckBoxCellType Then .ActiveSheet.Cells(r, c).Value = False
                                ' Only cells without a formula are blanked. Computed cells keep
                                ' their formulas and can recalculate from the cleared inputs.
                                If .ActiveSheet.Cells(r, c).Formula = "" Then .ActiveSheet.Cells(r, c).Text = ""
                            Next
                        Next
                    End With
                End If
            Next
            ' ClearControlText receives the current tab page. Everything below this call is still
            ' inside the tab-page loop, so these steps run once for each tab page.
            ClearControlText(t)
            ' These STCG and deduction sheets are emptied in full, including sprSTCG4 and
            ' sprDeduct8, which the first block did not touch.
            sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
            sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
            sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)

            sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
            sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
            sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
            sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
            sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
            sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
            sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
            sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
            sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
            sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
            ' A single ButtonCellType captioned "Details" is created and assigned to every button
            ' cell below. Column 4 of the listed rows in sprSTCG and sprLTCG becomes a clickable
            ' button again, with its value reset to 0.
            Dim Det As New ButtonCellType
            Det.Text = "Details"
            ' In sprSTCG the button value is the string "0". The sprLTCG cells further down get
            ' the number 0.
            sprSTCG_Sheet1.Cells(11, 4).CellType = Det : sprSTCG_Sheet1.Cells(11, 4).Value = "0"
            sprSTCG_Sheet1.Cells(51, 4).CellType = Det : sprSTCG_Sheet1.Cells(51, 4).Value = "0"
            sprSTCG_Sheet1.Cells(54, 4).CellType = Det : sprSTCG_Sheet1.Cells(54, 4).Value = "0"
            sprSTCG_Sheet1.Cells(57, 4).CellType = Det : sprSTCG_Sheet1.Cells(57, 4).Value = "0"
            ' Each pnlLTCG panel is hidden and then the matching sprDeduct sheet is emptied,
            ' pairing panel N with sheet N (1, 2, 31, 32, 4, 51, 52, 6, 7, 8, 9). A panel reopened
            ' later starts from a blank sheet.
            pnlLTCG1.Visible = False
            sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG2.Visible = False
            sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG31.Visible = False
            sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG32.Visible = False
            sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG4.Visible = False
            sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG51.Visible = False
            sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG52.Visible = False
            sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG6.Visible = False
            sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG7.Visible = False
            sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG8.Visible = False
            sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG9.Visible = False
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, True)

            ' The nine sprLTCG rows that carry a Details button are 11, 17, 27, 37, 42, 52, 70, 73
            ' and 76, all in column 4.
            sprLTCG_Sheet1.Cells(11, 4).CellType = Det : sprLTCG_Sheet1.Cells(11, 4).Value = 0
            sprLTCG_Sheet1.Cells(17, 4).CellType = Det : sprLTCG_Sheet1.Cells(17, 4).Value = 0
            sprLTCG_Sheet1.Cells(27, 4).CellType = Det : sprLTCG_Sheet1.Cells(27, 4).Value = 0
            sprLTCG_Sheet1.Cells(37, 4).CellType = Det : sprLTCG_Sheet1.Cells(37, 4).Value = 0
            sprLTCG_Sheet1.Cells(42, 4).CellType = Det : sprLTCG_Sheet1.Cells(42, 4).Value = 0
            sprLTCG_Sheet1.Cells(52, 4).CellType = Det : sprLTCG_Sheet1.Cells(52, 4).Value = 0
            sprLTCG_Sheet1.Cells(70, 4).CellType = Det : sprLTCG_Sheet1.Cells(70, 4).Value = 0
            sprLTCG_Sheet1.Cells(73, 4).CellType = Det : sprLTCG_Sheet1.Cells(73, 4).Value = 0
            sprLTCG_Sheet1.Cells(76, 4).CellType = Det : sprLTCG_Sheet1.Cells(76, 4).Value = 0
            ' The year text box is refilled from strAY with surrounding spaces trimmed. That is
            ' the same value written into sprSchUD's first cell earlier.
            txtAY.Text = strAY.Trim
            ' Setting SelectedIndex to 1 requires at least two items in cboCivilCode. With fewer
            ' items the assignment throws ArgumentOutOfRangeException.
            cboCivilCode.SelectedIndex = 1
            ' strAssessmentYear takes the first four characters of the year text box. Mid returns
            ' whatever is there when the text is shorter, and an empty string when the box is
            ' empty.
            strAssessmentYear = Mid(txtAY.Text, 1, 4)
            ' The form type is defaulted to the first item only when nothing is shown. A form type
            ' already chosen survives the reset.
            If cboFormType.Text = "" Then
                cboFormType.SelectedIndex = 0
            End If

        Next
    End Sub

End Class

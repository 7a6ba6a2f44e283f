' Prints the FarPoint Spread grid held in the form-level activeSpread field when the user picks
' the print preview menu item, so a grid must be recorded there before the menu is used. The
' handler builds a page header from the assessee name, the assessment year and the Tag of the
' focused control, then dispatches on the grid's Name. Most grids print only when their sheet has
' a non-empty row. Others print only when a related total text box holds a positive number, and
' those add a right-aligned bold total footer. Every print goes through PrintSpreadSheet with the
' grid, header and footer.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form
#Region "Print"

	'=================================================
	'Form       : frmITR4
	'Purpose    : Print Schedules of Corresponding Labels
	'=================================================
	Private Sub mnuPreview_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuPreview.Click
    ' Header is assembled once and shared by every branch below, so any change to its layout
    ' affects every schedule printed from this menu.
    Dim Header As String
    ' Footer starts as Nothing and is assigned only in branches that show a total, so grids
    ' without a total get no footer text; a single click runs only one branch, so no footer
    ' carries over between schedules.
    Dim Footer As String
    ' "/n" is the FarPoint print-header code for a new line, so the name, assessment year and
    ' return type each sit on their own line with blank lines between them; the text box values
    ' are copied verbatim, so an empty box leaves only the label on its line.
    Dim HeaderCenter As String = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-4 /n /n"

    ' Guard for the case where no grid has been recorded yet: the user gets a prompt, and nothing
    ' is printed or previewed.
    If activeSpread Is Nothing = True Then
        MessageBox.Show("Click on sheet after that Click here.")
    Else
        ' The schedule title comes from the Tag of whichever control currently has focus, not from
        ' activeSpread itself; with Option Strict Off the Object Tag is converted to text by late
        ' binding, and an empty Tag just adds a blank line.
        Header = HeaderCenter & Me.ActiveControl.Tag & "/n"

        ' Matching is by exact control Name string, so a grid that is renamed or added to the form
        ' prints nothing, and shows no message, until a Case for it exists here.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount above zero means at least one row holds data; an empty schedule
                ' is skipped silently rather than printing a page of blank cells.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSalary"
                ' Salary and house property are the only branches with no emptiness check, so they
                ' print even when blank. The footer codes set 9-point font (/fz"9"), bold on
                ' (/fb1) and right alignment (/r); for example, a salary box holding 50000 gives a
                ' bold footer reading "Total: 50000" at the right edge.
                Footer = "/fz""9""/fb1/rTotal: " & txtSalaryIncome.Text
                Call PrintSpreadSheet(activeSpread, Header, Footer)
            Case "sprHouseProperty"
                ' Same footer format as salary, using the house property income total; unlike the
                ' later footers it keeps a space after the colon.
                Footer = "/fz""9""/fb1/rTotal: " & txtHousePropIncome.Text
                Call PrintSpreadSheet(activeSpread, Header, Footer)
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct32"
                If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct52"
                If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprCGDeduct"
                ' From here on, many branches gate on Val of a total box instead of row count. Val
                ' reads leading digits and stops at the first character it cannot parse: "" or
                ' "abc" give 0, so nothing prints, while "1,200" gives 1, which passes. The footer
                ' shows the raw box text, not the parsed number.
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprOS2"
                ' This grid's gate and footer both come from txtDTAA rather than from a box named
                ' after the grid, so clearing that box suppresses the print even if the grid has
                ' rows.
                If Val(txtDTAA.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtDTAA.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSchUD"
                ' If txtUD1 holds 0 or blank, the schedule is not printed even when rows are
                ' filled in.
                If Val(txtUD1.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "spr80GA"
                ' Each of the four 80G grids (GA to GD) is tied to its own eligible-amount total;
                ' the gate checks that total, and the footer repeats its text.
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprIncChargebleIT3"
                ' The gate and footer come from txtSITAXTotal, so this grid prints only when that
                ' tax total is positive.
                If Val(txtSITAXTotal.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSchIFPartenerDetail"
                ' Partner details carry no total, so row count decides and Footer stays Nothing.
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprAdvanceTax"
                ' The tax-payment grids (advance tax, the two TDS grids, the 26QB grid and TCS)
                ' each print only when their own total box is positive, with that total in the
                ' footer.
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalTDS16.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSch10A"
                ' This is the one branch that gates on row count yet still sets a footer, taken
                ' from txtTotalSch10A; rows with an empty total box print a footer reading just
                ' "Total:".
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalSch10A.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSch10AA"
                ' Unlike Sch10A just above, this grid is gated on its total box, so rows whose
                ' total is 0 are not printed.
                If Val(txtTotalSch10AA.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotalSch10AA.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchdTR"
                ' The gate and footer use txtTotTaxOnFSI, so this grid prints only when that tax
                ' total is positive.
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    Footer = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSchBA"
                ' From here to the end, every schedule is gated on its own sheet's row count and
                ' printed without a footer.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchFAC"
                ' The FAB to FAG grids each follow the same rows-only rule, checked on their own
                ' Sheet1; a filled sheet prints even if related totals elsewhere are zero.
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
            Case "sprTenantDetails"
                ' Last recognised grid; any other activeSpread name falls out of the Select with
                ' no print and no message.
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, Header, Footer)
                End If
        End Select
    End If
End Sub
#End Region
End Class

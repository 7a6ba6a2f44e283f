' Prints whichever spread grid was last made active, but only when that grid has something to
' show. The Preview menu handler builds one page header from the assessee name, assessment year, a
' fixed return label and the Tag of the focused control, then branches on the grid's Name. Plain
' grids are printed when their sheet has a non-empty row. Grids tied to a totals text box are
' printed only when that total parses above zero, and they also get a bold, right-aligned footer
' carrying the total. activeSpread must be set before this handler runs, and PrintSpreadSheet is
' handed the grid, header and footer.
#Region "Imports"
Imports FarPoint.Win.Spread
Imports System.Resources
#End Region
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        Dim strPageHdr As String
        ' Left unassigned, so it stays Nothing unless a totals case sets it; grids without a
        ' totals box are therefore passed a Nothing footer.
        Dim strPageFtr As String

        ' activeSpread is only checked for Nothing here, so the user is asked to click a sheet
        ' first rather than the Select Case failing on a Nothing reference.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' In Spread print header codes, each "/n" starts a new line, so the header has blank lines
        ' between name, year and label. The last part comes from the Tag of whatever control has
        ' focus when the menu is clicked, not necessarily the grid itself.
        strPageHdr = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-5 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Names not matched by any Case fall out of the Select with nothing printed and no message
        ' to the user.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount counts rows holding data, so a grid with no entered rows is
                ' skipped silently rather than printing an empty page.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprManagingCompany"
                If sprManagingCompany_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprMemberInfo"
                If sprMemberInfo_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprHouseProperty"
                ' Val reads only the leading number, so "25000" gives 25000 and prints, while "",
                ' "0" or text give 0 and skip. "1,500" gives 1 because Val stops at the comma,
                ' which still prints.
                If Val(txtHPTotal.Text) > 0 Then
                    ' The doubled quotes produce a literal /fz"9", which sets font size 9; /fb1
                    ' turns bold on and /r right-aligns the rest. Unlike the later footers, this
                    ' one keeps a space after "Total:".
                    strPageFtr = "/fz""9""/fb1/rTotal: " + txtHPTotal.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprCGDeduct"
                ' For total-driven grids the decision rests on the text box, not the rows: rows
                ' with a zero or negative total are not printed.
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprOSOther"
                ' Same pattern: the footer is assigned only inside the If, so it is set only when
                ' the total parses above zero and printing actually happens.
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtDTAA.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "spr80GA"
                ' Each of the four donation grids checks its own eligible-amount total, so one
                ' grid can print while another with rows but a zero total does not.
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GA.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GB.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GC.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GD.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprAdvanceTax"
                ' The footer shows the text box contents exactly as typed, not the value Val
                ' parsed, so any formatting in the box appears on paper.
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprTDS16A"
                ' The TDS, 26QB and TCS grids each have their own total box; a grid is printed
                ' only if its own total is positive.
                If Val(txtTotalTDS2.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotalTDS2.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprTDS26QB"
                If Val(txtTotalTDS3.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotalTDS3.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprSch10A"
                ' This case mixes both checks: printing depends on the row count, yet a totals
                ' footer is still attached. The grid can therefore print with whatever txtTotal10A
                ' holds, including an empty "Total:".
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotal10A.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprSch10AA"
                If Val(txtTotal10AA.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotal10AA.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprITR2SchdTR"
                ' Printing of this grid is controlled by the total tax on foreign income box, not
                ' by the grid's own rows.
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strPageFtr = "/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
                End If
            Case "sprSchBA" 'Schedule Business Activity
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            ' From here to the end, the grids have no totals box and fall back to the non-empty
            ' row check with no footer.
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
            Case "sprTenantDetails"
                ' This is the last recognised grid; any other active spread prints nothing.
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPageHdr, strPageFtr)
        End Select
    End Sub
End Class

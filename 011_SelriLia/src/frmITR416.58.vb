' Prints whichever spreadsheet grid the user last focused, and keeps the agricultural income
' figures in step as their inputs change. mnuPrint_Click builds a heading from the assessee name,
' the assessment year and the focused control's Tag. It then picks the grid by its Name and prints
' it only when the grid has rows or its matching total textbox holds a positive amount. Some grids
' also get a formatted total line. The form-level activeSpread must already point at a grid before
' printing. The agricultural handlers form a chain: editing any of three inputs recomputes
' txtGrossAgri. Its own TextChanged handler then copies the value on, refreshes the exempt income
' total and reruns the deduction handler.
Imports System.Math

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler that sends the active grid, plus a heading and an optional total line, to
    ''' PrintSpreadSheet. A grid whose Name has no Case below is never printed, so a new printable
    ''' grid needs its own Case.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrint.Click
        Dim PrintHeading As String
        ' Stays Nothing for grids printed without a total line; only the Cases that show a total
        ' assign it before calling PrintSpreadSheet.
        Dim PrintingStartRow As String = Nothing
        ' With no grid chosen yet there is nothing to print, so the user is told to click a sheet
        ' first and the method ends without printing.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
        Else
            ' The /n codes separate the heading lines. The section title comes from the Tag of the
            ' currently focused control, so each grid's Tag should hold its caption, or the
            ' heading loses its title.
            PrintHeading = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-4 /n /n" + Me.ActiveControl.Tag + "/n"

            ' Two kinds of gate are used below: the sheet's NonEmptyRowCount, or Val of a total
            ' textbox being above zero. Val reads only the leading number, so a blank or
            ' non-numeric total gives 0 and skips printing, and "1,200" reads as 1 but still
            ' prints.
            Select Case activeSpread.Name
                Case "sprAuditSec"
                    If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprBusinessActivity"
                    If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprPLDetails1"
                    If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprPLDetails2"
                    If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprPLDetails3"
                    If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprPLDetails4"
                    If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprGoodsTraded" 'Sch BP
                    If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprFinishedProduct"
                    If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprRawmaterial"
                    If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprSalary"
                    If Val(txtSalaryIncome.Text) > 0 Then
                        ' The doubled quotes put literal quote marks in the string. With
                        ' txtSalaryIncome holding 45000 this becomes /fz"9"/fb1/rTotal: 45000, a
                        ' size 9 bold total line. This Case and House Property keep a space after
                        ' the colon; the others do not.
                        PrintingStartRow = "/fz""9""/fb1/rTotal: " + txtSalaryIncome.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprHouseProperty"
                    If Val(txtHousePropIncome.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal: " + txtHousePropIncome.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprSTCG1"
                    If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprSTCG2"
                    If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprSTCG3"
                    If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprSTCG4"
                    If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct1"
                    If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct2"
                    If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct31"
                    If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct32"
                    If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct4"
                    If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct51"
                    If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct52"
                    If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct6"
                    If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct7"
                    If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct8"
                    If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprDeduct9"
                    If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprCGDeduct"
                    ' The gate and the printed total both come from the same textbox, so the line
                    ' shows exactly the amount that allowed printing.
                    If Val(txtTotalDeductClaim.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprSch10A"
                    ' This grid is gated on its row count rather than on its total, so it prints
                    ' even when txtTotalSch10A is blank. In that case the total line reads just
                    ' "Total:".
                    If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalSch10A.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprSch10AA"
                    If Val(txtTotalSch10AA.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalSch10AA.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprOSOther"
                    If Val(txtOtherGrossIncome.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprO2"
                    If Val(txtDTAA.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprSchUD"
                    If Val(txtUD1.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtUD1.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprDeduction"
                    If Val(txtTotalDeduction.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "spr80GA"
                    If Val(txtElgAmtTotal80GA.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GA.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "spr80GB"
                    If Val(txtElgAmtTotal80GB.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GB.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "spr80GC"
                    If Val(txtElgAmtTotal80GC.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GC.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "spr80GD"
                    If Val(txtElgAmtTotal80GD.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtElgAmtTotal80GD.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                ' The partner-detail grid has no total textbox, so its row count alone decides
                ' printing and no total line is added.
                Case "sprSchIFPartenerDetail"
                    If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprIncChargebleIT3"
                    ' From here to the TCS Case, each tax-payment grid prints only when its own
                    ' total is positive, and that same total appears on the printed line.
                    If Val(txtSITAXTotal.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprAdvanceTax"
                    If Val(txtTotalAdvanceTax.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprTDS16"
                    If Val(txtTotalTDS16.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalTDS16.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprTDS16A"
                    If Val(txtTDS16A.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTDS16A.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprTDS26QB"
                    If Val(txtSellerTDS.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtSellerTDS.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprTCS"
                    If Val(txtTotalTCS.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotalTCS.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchdTR"
                    If Val(txtTotTaxOnFSI.Text) > 0 Then
                        PrintingStartRow = "/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprSchBA"
                    If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprMinorIncome"
                    If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprITR2SchdFSI"
                    ' The foreign income and foreign asset grids from here on print on row count
                    ' alone, with no total line, because PrintingStartRow is still Nothing.
                    If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchFAC"
                    If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchFAD"
                    If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchFAE"
                    If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchFAF"
                    If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchFAG"
                    If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprSchITR2FAA"
                    If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2SchFAB"
                    If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                    End If
                Case "sprITR2CoOwnerProp"
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                Case "sprTenantDetails"
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, PrintHeading, PrintingStartRow)
                ' Any other grid name falls through silently, with no message and no printing.
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' One handler serves three textboxes, so editing any of net income, expenditure or unabsorbed
    ''' amount recalculates the gross figure. The result is net minus expenditure minus unabsorbed,
    ''' floored at zero. With 100000, 30000 and 80000 it first writes -10000, then the clamp writes
    ''' 0.
    ''' </summary>
    Private Sub txtNetAgriIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        ' Assigning a number to Text converts it to a string. Each change of txtGrossAgri.Text
        ' raises txtGrossAgri_TextChanged, so a clamped result runs that handler twice: once with
        ' the negative value and once with 0.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        ' Val of the just-written text is checked, so a negative gross agricultural figure never
        ' stays in the box.
        If Val(txtGrossAgri.Text) < 0 Then txtGrossAgri.Text = 0
    End Sub

    ''' <summary>
    ''' Runs whenever the gross agricultural figure changes, whether typed in or set by the handler
    ''' above. It passes the new figure on to the dependent totals.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGrossAgri.TextChanged
        ' Copying the text keeps the agricultural income shown elsewhere on the form identical to
        ' the gross figure, including a clamped 0.
        txtAgriIncome.Text = txtGrossAgri.Text
        ' The exempt income total is the sum of interest, dividend, long-term capital gain,
        ' agricultural and other exempt amounts, each read with Val so blanks count as 0. For
        ' example, 5000 + 0 + 0 + 20000 + 1000 gives 26000.
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
        ' The deduction handler is called directly with Nothing for both arguments, after the
        ' exempt total is updated. It therefore recalculates from the refreshed figures, and it
        ' must not depend on sender or e.
        txtDeductionChapVIA_TextChanged(Nothing, Nothing)
    End Sub
End Class

' Part of the frmITR317 form: it prints whichever spreadsheet grid was last selected, and it keeps
' the agricultural-income figures in step with their input boxes. Printing reads the form's
' activeSpread field and dispatches on the grid's Name. Each branch prints only when the grid has
' rows or its matching total box holds a positive value, and some branches add a total line to the
' printout. The income handlers chain through TextChanged. Editing any of the three agricultural
' boxes rewrites txtGrossAgri, which fires its own handler to refresh the Schedule EI total and
' then the Chapter VI-A deduction handler.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

#Region "Print Spread Sheet Details"
    ''' <summary>
    ''' Builds one shared header string, then lets the grid's Name decide whether anything is
    ''' printed and whether a total line is appended. Grids whose names match no case, and grids
    ''' that fail their guard, are skipped with no message to the user.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' Without a selected grid there is nothing to print, so the user is told to click a sheet
        ' first and the handler stops.
        If (activeSpread Is Nothing) Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' strPrintTotal stays Nothing unless a case below assigns it, so grids printed without an
        ' explicit total get no total line from this handler.
        Dim strPrintText As String, strPrintTotal As String
        ' The "/n" sequences are FarPoint Spread print header codes for line breaks. The header
        ' stacks the assessee name, the assessment year, the fixed "ITR-3" label and the Tag of
        ' the form's currently active control, each on its own line.
        strPrintText = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-3 /n /n" + ActiveControl.Tag + "/n"

        ' Every case follows one of two guards before calling PrintSpreadSheet: the sheet's
        ' NonEmptyRowCount is above zero, or Val of a related total text box is above zero. An
        ' empty grid or a zero total therefore produces no printout.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount counts only rows holding data, so a grid with its default blank
                ' rows still counts 0 and is not printed.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSalary"
                ' Val reads only the leading number in the text. "25000" gives 25000 and prints,
                ' while an empty box or "abc" gives 0 and is skipped. "1,200" gives 1, because
                ' parsing stops at the comma.
                If Val(txtSalaryIncome.Text) > 0 Then
                    ' "/fz" with a quoted "9" sets a 9-point font, "/fb1" turns bold on and "/r"
                    ' right-aligns the rest. The printout therefore ends with a bold,
                    ' right-aligned "Total: " followed by the salary box text exactly as typed.
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtSalaryIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprHouseProperty"
                ' Same pattern as salary: the house-property total box both gates the print and
                ' supplies the figure shown on the total line.
                If Val(txtHousePropIncome.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtHousePropIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            ' The deduction grids from here to sprDeduct9 are gated on row count only and are
            ' printed without a total line.
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct32"
                If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct52"
                If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            ' From here most cases gate on a summary text box rather than on row count, and each
            ' of those prints that box's text as the total. Unlike the salary and house-property
            ' totals, these total strings have no space after "Total:".
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeductClaim.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSch10A"
                ' This case gates on the grid's row count but still appends a total, taken from
                ' txtTotalSch10A. A grid with rows but an empty total box prints "Total:" with
                ' nothing after it.
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSch10A.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSch10AA.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprO2"
                If Val(txtDTAA.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSchIFPartenerDetail"
                ' Partner details are gated on row count alone and carry no total line.
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprIncChargebleIT3"
                ' The income-chargeable grid is gated on txtSITAXTotal, and that same text is
                ' shown as the total.
                If Val(txtSITAXTotal.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprAdvanceTax"
                ' Each tax-payment grid from here through sprITR2SchdTR prints its own summary box
                ' as the total, and only when that box parses above zero.
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTDS16.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTDS16A.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSellerTDS.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strPrintTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSchBA"
                ' The remaining cases, from Schedule BA through tenant details, all gate on row
                ' count and print without a total line.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrintText, strPrintTotal)
                End If
        End Select

    End Sub
#End Region

#Region "Calculate Gross Agricultural Income"
    ''' <summary>
    ''' Handles TextChanged for all three agricultural input boxes, so editing any one of them
    ''' recomputes the gross figure from all three.
    ''' </summary>
    Private Sub txtNetAgriIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetAgriIncome.TextChanged, txtExpenditureIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        ' Gross is net minus expenditure minus unabsorbed, each read with Val so that blank boxes
        ' count as 0. For example, 50000 − 12000 − 8000 gives 30000, and the number is converted
        ' to text on assignment.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        ' A negative result is clamped to 0. For example, 10000 − 15000 − 0 first writes "-5000"
        ' and then "0". Because the text changes twice, txtGrossAgri's TextChanged handler also
        ' runs twice.
        If Val(txtGrossAgri.Text) < 0 Then
            txtGrossAgri.Text = 0
        End If
    End Sub
#End Region

#Region "Calculate Agricultural Income Total of Schedule EI & MI"
    ''' <summary>
    ''' Runs on every change to the gross agricultural figure, including the clamped rewrite above,
    ''' and spreads the new value to the dependent totals.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossAgri.TextChanged
        ' Mirrors the gross value into txtAgriIncome verbatim, so both boxes always show the same
        ' text.
        txtAgriIncome.Text = txtGrossAgri.Text
        ' The Schedule EI total is the Val sum of the interest, dividend, LTCG, gross agricultural
        ' and other exempt boxes. For example, 1000 + 2000 + 0 + 30000 + 500 gives 33500. Blank
        ' boxes count as 0.
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
        ' The deduction handler is invoked directly with Nothing for both sender and e. It is
        ' called after both assignments above, so it runs against the updated agricultural and EI
        ' totals.
        Call txtDeductionChapVIA_TextChanged(Nothing, Nothing)
    End Sub
#End Region

End Class

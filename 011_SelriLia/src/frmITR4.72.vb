' Handles two kinds of events on the ITR-4 form: the Print menu, which prints whichever
' spreadsheet is held in the shared activeSpread field, and a chain of text-change handlers that
' recompute agricultural and exempt income totals. Printing needs activeSpread to be set before
' the menu is used. Each sheet prints only when it has content, judged either by its non-empty row
' count or by a related total textbox being positive. The agricultural handlers cascade: editing
' any of three inputs rewrites txtGrossAgri, and its own TextChanged handler then carries the
' value into the exempt-income total and the Chapter VI-A deduction handler.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a header from the assessee name, assessment year and the focused control's Tag. It
    ''' then dispatches on the active spread's Name to decide whether anything is printed and
    ''' whether a total line is added. A spread whose name has no case here falls through silently,
    ''' and nothing is printed.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        ' Stays unassigned for sheets with no total line, so those branches pass it to
        ' PrintSpreadSheet without a footer string.
        Dim strTotal As String
        Dim strPrint As String

        ' Without this guard, reading activeSpread.Name below would throw when activeSpread is
        ' Nothing.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' The "/n" sequences are markers embedded in the text for PrintSpreadSheet, not VB line
        ' breaks. The Tag of whichever control currently has focus is inserted between them as it
        ' is.
        strPrint = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-4 /n /n" + ActiveControl.Tag + "/n"

        ' Matching is by the control's Name string, so renaming a spread in the designer drops it
        ' from printing until its case label here is updated to match.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' Row-count checks like this one skip a grid whose cells are all empty. These
                ' cases print without a total line.
                If Me.sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprBusinessActivity"
                If Me.sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprPLDetails1"
                If Me.sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprPLDetails2"
                If Me.sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprPLDetails3"
                If Me.sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprPLDetails4"
                If Me.sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprGoodsTraded"
                If Me.sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprFinishedProduct"
                If Me.sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprRawmaterial"
                If Me.sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprSalary"
                ' Val parses only the leading numeric part of the text, so an empty box gives 0
                ' and "1,250" gives 1. The sheet prints only when the salary total is strictly
                ' positive; a zero or negative total suppresses the whole printout.
                If Val(txtSalaryIncome.Text) > 0 Then
                    ' The total line wraps the textbox value in the same embedded formatting codes
                    ' used by every total below, and Chr(34) supplies the double quotes around the
                    ' 9.
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtSalaryIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprHouseProperty"
                If Val(txtHousePropIncome.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtHousePropIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprSTCG1"
                If Me.sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprSTCG2"
                If Me.sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprSTCG3"
                If Me.sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprSTCG4"
                If Me.sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct1"
                If Me.sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct2"
                If Me.sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct31"
                If Me.sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct32"
                If Me.sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct4"
                If Me.sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct51"
                If Me.sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct52"
                If Me.sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct6"
                If Me.sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct7"
                If Me.sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct8"
                If Me.sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprDeduct9"
                If Me.sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)

            ' From here most cases use a total-based test: the sheet prints only when its summary
            ' textbox parses to a positive number, and that figure is appended after "Total:".
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeductClaim.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprSch10A"
                ' Unlike its total-based neighbours, this case decides by row count but still
                ' prints txtTotalSch10A. A sheet with rows and a blank total therefore prints
                ' "Total:" followed by nothing.
                If Me.sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSch10A.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalSch10AA.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprO2"
                If Val(txtDTAA.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprSchIFPartenerDetail"
                If Me.sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTDS16.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTDS16A.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSellerTDS.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If

            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strTotal = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
                End If
            ' From here to the end the cases return to the row-count test with no total line,
            ' covering the schedule, minor-income, co-owner and tenant grids.
            Case "sprSchBA"
                If Me.sprSchBA_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprMinorIncome"
                If Me.sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchdFSI"
                If Me.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchFAC"
                If Me.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchFAD"
                If Me.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchFAE"
                If Me.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchFAF"
                If Me.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchFAG"
                If Me.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprSchITR2FAA"
                If Me.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2SchFAB"
                If Me.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprITR2CoOwnerProp"
                If Me.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
            Case "sprTenantDetails"
                If Me.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then Call PrintSpreadSheet(activeSpread, strPrint, strTotal)
        End Select
    End Sub
    ''' <summary>
    ''' One handler serves three textboxes, so a change to the net income, expenditure or unabsorbed
    ''' amount recomputes the gross figure.
    ''' </summary>
    Private Sub txtNetAgriIncome_TextChanged(sender As Object, e As EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        ' Worked example: net 50000, expenditure 10000 and unabsorbed 5000 give 50000 - 10000 -
        ' 5000 = 35000. The Double result is converted to text implicitly when it is assigned.
        ' Blank boxes count as 0 through Val.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        ' Clamps negatives to zero: net 1000 with expenditure 3000 gives -2000, which is replaced
        ' by 0. Each assignment that changes the text fires txtGrossAgri_TextChanged, so the
        ' downstream totals run once for -2000 and again for 0.
        If Val(txtGrossAgri.Text) < 0.0 Then txtGrossAgri.Text = 0
    End Sub
    ''' <summary>
    ''' Runs whenever txtGrossAgri changes, including when the handler above writes it. It keeps the
    ''' agricultural figure and the totals that depend on it in step.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(sender As Object, e As EventArgs) Handles txtGrossAgri.TextChanged
        ' Copies the text unchanged, so txtAgriIncome shows exactly what txtGrossAgri holds,
        ' including a clamped 0.
        txtAgriIncome.Text = txtGrossAgri.Text

        ' Sums six exempt-income boxes, each through Val so blank boxes count as 0. Agricultural
        ' income enters through txtGrossAgri, the value just computed. For example, interest 2000,
        ' dividend 3000 and agricultural 35000 with the rest blank give 40000.
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) +
            Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)

        ' Called directly with Nothing for both sender and e, so the Chapter VI-A deduction logic
        ' recomputes against the new exempt total. That handler therefore must not depend on its
        ' arguments.
        txtDeductionChapVIA_TextChanged(Nothing, Nothing)
    End Sub
End Class

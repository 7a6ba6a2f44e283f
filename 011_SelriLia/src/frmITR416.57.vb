' Previews or prints whichever spread grid on the ITR-4 return form was last activated, handing it
' to PrintSpreadSheet with a page header and, for some grids, a footer line holding a total. The
' handler relies on the form-level activeSpread field having been set before the menu is clicked.
' A Select Case on the grid's Name decides two things for each grid: whether it is worth printing
' at all (judged by filled rows or by a positive total in a text box), and which text box, if any,
' supplies the footer total.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop.Word
Imports SelriLia.TPITRMod1
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the Preview menu item is clicked. The call is skipped entirely, with no message,
    ''' when the chosen grid's gating test fails, so the user sees nothing happen for an empty
    ''' schedule.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        ' strgHead holds the page header. strg holds the optional footer and is only filled in by
        ' the cases that print a total; for the other grids it reaches PrintSpreadSheet
        ' unassigned.
        Dim strg, strgHead As String
        ' Print the spread that was last activated
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' The header stacks the assessee name, the assessment year, a fixed ITR-4 label and the
        ' Tag of the currently focused control, separated by the /n markers that PrintSpreadSheet
        ' receives inside the header text. The Tag lets each tab or control supply its own
        ' schedule title.
        strgHead = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text + "/n /n Return of Income : ITR-4 /n /n" + Me.ActiveControl.Tag + "/n"

        ' Matching is on the grid's exact Name string, so a grid that is renamed or added without
        ' a matching Case here produces no output at all.
        Select Case activeSpread.Name


            ' Grids with no meaningful total use NonEmptyRowCount on their first sheet: a sheet
            ' with zero filled rows is not printed, and no footer is sent.
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            ' Salary is printed whenever it is the active grid, even when empty, with a footer
            ' showing the salary income total.
            Case "sprSalary"
                ' The doubled quotes put literal quote characters into the text, giving
                ' /fz"9"/fb1/rTotal: followed by the amount; the added empty string changes
                ' nothing. With txtSalaryIncome holding 250000, the footer reads
                ' /fz"9"/fb1/rTotal: 250000.
                strg = "/fz""9""/fb1/rTotal: " & "" & txtSalaryIncome.Text
                PrintSpreadSheet(activeSpread, strgHead, strg)

            ' House property follows the salary pattern: it always prints, and its footer carries
            ' the house property income total.
            Case "sprHouseProperty"
                strg = "/fz""9""/fb1/rTotal: " & "" & txtHousePropIncome.Text
                PrintSpreadSheet(activeSpread, strgHead, strg)
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprDeduct32"
                If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct52"
                If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' From here on, many grids are gated by their total box instead of by row count. Val
            ' reads the leading number of the text, so an empty box gives 0 and is skipped, "1500"
            ' gives 1500 and prints, "-20" is skipped, and "1,500" gives 1 because Val stops at
            ' the comma.
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    ' Unlike the salary and house-property footers, this one has no space after
                    ' "Total:", so the amount follows the colon directly.
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtUD1.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' The overall deduction schedule prints only when the deduction total is positive; the
            ' footer repeats that same total.
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            ' The four 80G grids (80GA to 80GD) each test and print their own eligible-amount
            ' total, so one schedule can print while another with a zero total does not.
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            ' This grid is gated by txtSITAXTotal, and that same value appears as its footer.
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' The partner-detail grid has no total, so it falls back to the row-count test and
            ' prints without a footer.
            Case "sprSchIFPartenerDetail"
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' The tax-payment grids (advance tax, TDS, TDS under 26QB, TCS) all follow the same
            ' pattern: each is printed only when its own total box is positive, with that total in
            ' the footer.
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' Schedule 10A mixes the two styles: it is gated on filled rows, yet it still prints a
            ' footer with txtTotalSch10A, even when that box is empty or zero.
            Case "sprSch10A"
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalSch10A.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotalSch10AA.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            ' Gated on the total tax on foreign source income; rows present with a zero total are
            ' not printed.
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strg = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' The remaining grids (BA, minor income, FSI, the FA schedules, co-owners and tenants)
            ' use only the row-count test and print with no footer.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

            ' The foreign-asset grids are matched one by one, FAC through FAG here and FAA and FAB
            ' below, so each one needs its own Case to be printable.
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If
            ' Tenant details is the last case. With no Case Else, any other active grid, such as
            ' an unlisted one, leaves the handler without printing and without a message.
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strgHead, strg)
                End If

        End Select
    End Sub


End Class

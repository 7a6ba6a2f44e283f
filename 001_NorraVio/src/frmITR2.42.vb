' Prints the spreadsheet the user last activated by passing it to TPITRMod1.PrintSpreadSheet with
' a header built from form fields. The code picks the branch by the spread control's Name. Most
' branches print only when a matching total textbox holds a positive number, and they add that
' total as a footer. The branches from sprSchBA onward print only when the sheet has at least one
' non-empty row, and they add no footer. TPITRMod1.activeSpread must be set elsewhere before the
' menu is clicked, and a sheet name with no matching Case prints nothing.
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the preview menu item is chosen; it only shows a message or calls PrintSpreadSheet
    ''' and changes no form data.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click

        Dim strTitle As String
        ' Set only inside the total-based branches, so it stays Nothing for the row-count branches
        ' and for the salary branch when its total is not positive.
        Dim strFooter As String

        ' Without an active spread there is nothing to print, so the user is told to click a sheet
        ' first and no header is built.
        If TPITRMod1.activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
        Else
            ' The header stacks assessee name, assessment year, a fixed return-type line and the
            ' active control's Tag, separating them with "/n" codes. ActiveControl is whatever has
            ' focus when the menu is clicked, so the last line depends on focus at that moment.
            strTitle = "/n /n " + "Assessee Name : " + txtFullName.Text + _
                "/n /n " + "A. Y.  : " + txtAY.Text + _
                "/n /n " + "Return of Income : ITR-3 " + _
                "/n /n" + ActiveControl.Tag + _
                "/n"
            ' The match is on the control's Name string, so a renamed spread control silently
            ' drops out of this Select.
            Select Case TPITRMod1.activeSpread.Name
            Case "sprSalary" '"Salary Schedule"
                ' Val reads leading digits only, so a blank or non-numeric total gives 0 and no
                ' footer is set. For a total of "125000" the footer is /fz"9"/fb1/rTotal: 125000,
                ' where Chr(34) supplies the quotes around 9. The print call on the next line sits
                ' outside this single-line If, so this sheet prints even when the total is not
                ' positive, just with no footer.
                If Val(txtSalaryIncome.Text) > 0 Then strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total: " + txtSalaryIncome.Text
                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
            Case "sprHouseProperty" '"House Property"
                ' From here on, both the footer and the print call sit inside the If, so a zero or
                ' blank total means nothing is printed for that sheet.
                If Val(txtHousePropIncome.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total: " + txtHousePropIncome.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprCGDeduct" '"Capital Gain"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    ' These footers use "Total:" with no space after the colon, unlike the salary
                    ' and house-property footers.
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtTotalDeductClaim.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprOSOther" '"Income from Other Sources"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtOtherGrossIncome.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The DTAA sheet is keyed on txtDTAA, and the same footer pattern and positive-total
            ' check apply.
            Case "sprDTAA"
                If Val(txtDTAA.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtDTAA.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduction" '"Deductions under Chapter VI-A"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtTotalDeduction.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The four 80G sheets (80GA to 80GD) each check their own eligible-amount total
            ' textbox rather than a shared one.
            Case "spr80GA" '"80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtElgAmtTotal80GA.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "spr80GB" '"80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtElgAmtTotal80GB.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "spr80GC" '"80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtElgAmtTotal80GC.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "spr80GD" '"80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtElgAmtTotal80GD.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The summary sheet is gated on txtSITAXTotal, so it prints only when that tax total
            ' is positive.
            Case "sprIncChargebleIT3" '"Summary"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtSITAXTotal.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprAdvanceTax" '"Taxes Paid"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtTotalAdvanceTax.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The three TDS sheets are keyed on txtTotalTDS16, txtTDS16A and txtSellerTDS
            ' respectively.
            Case "sprTDS16" '"Schedule TDS1"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtTotalTDS16.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprTDS16A" 'TDS2
                If Val(txtTDS16A.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtTDS16A.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprTDS26QB" ' Sch TDS3
                If Val(txtSellerTDS.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtSellerTDS.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The tax-relief sheet uses txtTotTaxOnFSI as both the gate and the footer value.
            Case "sprITR2SchdTR" '"Part C-Tax Relief"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strFooter = "/fz" + Chr(34) + "9" + Chr(34) + "/fb1" + "/r" + "Total:" + txtTotTaxOnFSI.Text
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' From this case on, the gate is the sheet's own NonEmptyRowCount instead of a
            ' textbox. strFooter is still Nothing here, so these sheets print with only the
            ' header.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprMinorIncome" 'Minor Income
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The FSI schedule is checked through its first sheet object only; rows on any other
            ' sheet of the control do not count toward the gate.
            Case "sprITR2SchdFSI" 'Schedule FSI
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The FA schedule cases (FAA through FAG) each gate on their own Sheet1. The FAA case
            ' follows the G case and carries a differently ordered name, sprSchITR2FAA.
            Case "sprITR2SchFAC" '"FA Schedule C"

                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprITR2SchFAD" '"FA Schedule D"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprITR2SchFAE" '"FA Schedule E"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprITR2SchFAF" '"FA schedule F"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprITR2SchFAG" '"FA schedule G"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprITR2SchFAB" '"FA schedule B"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The co-owner and tenant property sheets print only when they hold at least one
            ' non-empty row.
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The two short-term capital gain sheets each check their own row count independently.
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' The deduction sheets use the names sprDeduct1, 2, 31, 4, 51, 6, 7 and 8 exactly as
            ' listed, so a new deduction sheet needs its own Case with its exact control name.
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

            ' This is the last handled sheet. With no Case Else, any other active spread passes
            ' through without a message or a printout.
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strTitle, strFooter)
                End If

        End Select
        End If
    End Sub

End Class

' Prints the spreadsheet the user last picked on the ITR-5 form, but only when that sheet holds
' something worth printing. The menu handler reads the shared activeSpread field, which other code
' must set before this runs. It builds a page header from the assessee name, the assessment year
' and the active control's Tag. It then uses the spread's Name to choose a gate and an optional
' footer before handing off to PrintSpreadSheet. A spread whose Name matches no Case is silently
' not printed.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two ways. List-style sheets print when any row is filled. Sheets with a computed
    ''' total print only when the total box beside them has a positive value, and that total goes in
    ''' the footer.
    ''' </summary>
    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        ' Without a selected spread there is nothing to print, so the user is told to click a
        ' sheet first and the handler stops.
        If activeSpread Is Nothing Then
            System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' Starts as Nothing, so every Case that never assigns it passes PrintSpreadSheet a footer
        ' with no content.
        Dim strFooter As String
        ' The "/n" sequences are Spread print header codes for a new line, so each field sits on
        ' its own line with blank lines between them. The text read from Me.ActiveControl.Tag, the
        ' control focused when the menu is used, is added as the last line.
        Dim strHeader As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-5 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Matching is by the control's Name string, so renaming a spread in the designer needs the
        ' same rename here or its Case will never match.
        Select Case (activeSpread.Name)
            Case "sprAuditSec"
                ' NonEmptyRowCount is greater than zero once any row holds data, so a sheet with
                ' no rows filled produces no printout at all.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprManagingCompany"
                If sprManagingCompany_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprMemberInfo"
                If sprMemberInfo_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            ' The gate here is the total text box, not the sheet's rows, so a sheet with rows
            ' whose total is zero or blank does not print.
            Case "sprHouseProperty"
                ' Val reads the leading number and returns 0 for blank or non-numeric text. For
                ' example, Val("") is 0 and nothing prints, while Val("1,500") stops at the comma
                ' and gives 1, which still passes the gate.
                If Val(txtHPTotal.Text) > 0 Then
                    ' Footer codes: /fz"9" sets a 9-point font, /fb1 turns on bold and /r
                    ' right-aligns, so the page ends with a bold "Total: " followed by the box
                    ' text as typed, not the Val result.
                    strFooter = "/fz""9""/fb1/rTotal: " & txtHPTotal.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            ' From here on, each footer leaves out the space after "Total:", so these print as
            ' "Total:1234" and the house property footer prints with a space.
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtUD1.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            ' The tax-paid sheets follow the same pattern as the deductions. The sum in each total
            ' box decides whether the sheet prints and is also the amount shown in the footer.
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS16A"
                If Val(txtTotalTDS2.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotalTDS2.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS26QB"
                If Val(txtTotalTDS3.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotalTDS3.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            ' This Case mixes both styles. Any filled row lets the sheet print, and the footer
            ' shows txtTotal10A even when that box is blank or zero.
            Case "sprSch10A"
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotal10A.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSch10AA"
                If Val(txtTotal10AA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotal10AA.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If

            ' Placed with the total-gated cases, so the sheet prints only when txtTotTaxOnFSI has
            ' a positive value.
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If

            ' The remaining sheets, including the foreign-asset, co-owner and tenant tables, use
            ' only the row-count gate and print with no footer, since strFooter is still
            ' unassigned.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)
            ' Last match. Any other spread name falls through End Select with no print and no
            ' message to the user.
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeader, strFooter)

        End Select
    End Sub

End Class

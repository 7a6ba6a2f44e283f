' Event handlers for an ITR-5 return entry form built on FarPoint Spread grids. The MouseDown
' handlers store the clicked grid in the shared field activeSpread, and mnuPrint_Click reads that
' field to pick what to print. The print heading combines the assessee name, the assessment year
' and the focused control's Tag. Some grids print only when their sheet has a non-empty row;
' others print only when a related total text box is positive, and then add a right-aligned
' "Total" footer. The remaining handlers set toolbar tooltips, re-round the tax payable and refund
' boxes as they change, add rows when the user tabs past a sheet's end, and enlarge the member
' grid while it has focus.
Imports FarPoint.Win.Spread

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        ' activeSpread stays Nothing until one of the grid MouseDown handlers has run, so printing
        ' requires the user to click a sheet first; the message tells them to do that.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
        Else
            Dim strHeading As String
            ' strFooter is assigned only in the branches that print a total; every other branch
            ' passes it to PrintSpreadSheet still unassigned.
            Dim strFooter As String
            ' In FarPoint print header codes, /n starts a new line, so the heading gets blank
            ' lines around the name, year and form lines. Me.ActiveControl.Tag is the Tag of
            ' whichever control has focus when the menu is used, so its text becomes the last
            ' heading line.
            strHeading = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-5 /n /n" + Me.ActiveControl.Tag + "/n"
            ' The grid is matched by its Name string, so renaming a grid in the designer silently
            ' drops it from this Select. A clicked grid whose name has no Case, such as sprBP1,
            ' prints nothing and shows no message.
            Select Case activeSpread.Name
                Case "sprAuditSec"
                    ' NonEmptyRowCount > 0 skips printing a sheet that holds no data, again
                    ' without any message to the user.
                    If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprManagingCompany"
                    If sprManagingCompany_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprMemberInfo"
                    If sprMemberInfo_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprBusinessActivity"
                    If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprPLDetails1"
                    If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprPLDetails2"
                    If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprPLDetails3"
                    If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprPLDetails4"
                    If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprGoodsTraded"
                    If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprFinishedProduct"
                    If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprRawmaterial"
                    If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprHouseProperty"
                    ' This grid is gated on its total rather than on its rows. Val reads only the
                    ' leading numeric part, so "" gives 0 and "4500abc" gives 4500. A zero, blank
                    ' or negative total skips printing even when rows are filled.
                    If Val(txtHPTotal.Text) > 0 Then
                        ' Footer codes: /fz"9" sets font size 9, /fb1 turns bold on and /r
                        ' right-aligns; the doubled quotes put literal quotes in the string. With
                        ' txtHPTotal "45000" the footer is /fz"9"/fb1/rTotal: 45000. This footer
                        ' has a space after the colon, while the others below do not.
                        strFooter = "/fz""9""/fb1/rTotal: " & txtHPTotal.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprSTCG1"
                    If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprSTCG2"
                    If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprSTCG3"
                    If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprSTCG4"
                    If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprDeduct1"
                    If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprDeduct2"
                    If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprDeduct8"
                    If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprDeduct9"
                    If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprCGDeduct"
                    ' From here down, most cases follow the house-property pattern: check a total
                    ' text box with Val, build a bold, right-aligned size-9 footer from that same
                    ' box, then print.
                    If Val(txtTotalDeductClaim.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprSch10A"
                    ' Unlike its neighbours, sprSch10A is gated on its row count, yet its footer
                    ' comes from txtTotal10A. It therefore prints with whatever that box holds,
                    ' even zero or blank.
                    If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotal10A.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprSch10AA"
                    If Val(txtTotal10AA.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotal10AA.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprOSOther"
                    If Val(txtOtherGrossIncome.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprO2"
                    If Val(txtDTAA.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtDTAA.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprSchUD"
                    If Val(txtUD1.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtUD1.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprDeduction"
                    If Val(txtTotalDeduction.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "spr80GA"
                    If Val(txtElgAmtTotal80GA.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "spr80GB"
                    If Val(txtElgAmtTotal80GB.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "spr80GC"
                    If Val(txtElgAmtTotal80GC.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "spr80GD"
                    If Val(txtElgAmtTotal80GD.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprIncChargebleIT3"
                    If Val(txtSITAXTotal.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprAdvanceTax"
                    If Val(txtTotalAdvanceTax.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprTDS16A"
                    ' The advance-tax, TDS and TCS cases follow the same total-gated pattern, each
                    ' checking its own total box.
                    If Val(txtTotalTDS2.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotalTDS2.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprTDS26QB"
                    If Val(txtTotalTDS3.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotalTDS3.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If

                Case "sprTCS"
                    If Val(txtTotalTCS.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprITR2SchdTR"
                    If Val(txtTotTaxOnFSI.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                        PrintSpreadSheet(activeSpread, strHeading, strFooter)
                    End If
                Case "sprSchBA"
                    ' The remaining cases go back to gating on the sheet's row count, with no
                    ' footer.
                    If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchdFSI"
                    If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchFAC"
                    If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchFAD"
                    If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchFAE"
                    If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchFAF"
                    If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchFAG"
                    If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprSchITR2FAA"
                    If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2SchFAB"
                    If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprITR2CoOwnerProp"
                    If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
                Case "sprTenantDetails"
                    If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, strHeading, strFooter)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each MouseDown handler records its grid as activeSpread, so the last grid clicked is the one
    ''' printed. Moving into a grid by keyboard does not update this field.
    ''' </summary>
    Private Sub sprSchBA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprBP1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1
    End Sub

    Private Sub sprSTCG1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprSTCG3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG3.MouseDown
        activeSpread = sprSTCG3
    End Sub

    Private Sub sprDeduct1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub

    Private Sub sprDeduct2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    ''' <summary>
    ''' Each tooltip is set again on every MouseEnter; the text shows the action and its shortcut
    ''' key.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs) Handles PicSave.MouseEnter
        ' DBPath is read each time the mouse enters, so the tooltip shows the path value current
        ' at that moment.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub txtTaxPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPayable.TextChanged
        ' Setting Text inside its own TextChanged handler raises the event again. The re-entry
        ' stops once the rounded text equals the text already in the box, because assigning an
        ' identical Text raises no further change. Val turns non-numeric typing into 0 before
        ' rounding.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub

    Private Sub txtRefund_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRefund.TextChanged
        ' Same self-rounding as txtTaxPayable, applied to the refund amount.
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub

    ''' <summary>
    ''' Triples the control's height and brings it to the front, so the enlarged grid overlaps
    ''' neighbouring controls instead of pushing them aside. For example, height 120 becomes 360.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()

    End Sub
    ''' <summary>
    ''' Reverses MaximiseSpread by dividing by 3, so 360 goes back to 120. This only restores the
    ''' size if calls alternate with MaximiseSpread. A call without a prior enlarge shrinks the
    ''' grid, for example 100 to 33 after the Integer conversion.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

    ''' <summary>
    ''' FarPoint raises Advance when the user tries to move past the last cell or before the first.
    ''' </summary>
    Private Sub sprAuditSec_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAuditSec.Advance
        ' AdvanceNext is true only for forward movement off the end. Adding one row gives the
        ' cursor a new blank row to enter, so the sheet grows as the user tabs through it; moving
        ' backward adds nothing.
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAuditSec_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub

    ''' <summary>
    ''' Same grow-on-advance rule for the managing-company sheet.
    ''' </summary>
    Private Sub sprManagingCompany_Advance(sender As Object, e As AdvanceEventArgs) Handles sprManagingCompany.Advance
        If e.AdvanceNext Then
            sprManagingCompany_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same grow-on-advance rule for the member sheet.
    ''' </summary>
    Private Sub sprMemberInfo_Advance(sender As Object, e As AdvanceEventArgs) Handles sprMemberInfo.Advance
        If e.AdvanceNext Then
            sprMemberInfo_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprManagingCompany_MouseDown(sender As Object, e As MouseEventArgs) Handles sprManagingCompany.MouseDown
        activeSpread = sprManagingCompany
    End Sub

    ''' <summary>
    ''' Enter enlarges the member grid and Leave shrinks it. Their alternation keeps the height from
    ''' drifting, as MaximiseSpread and MinimisedSprad require.
    ''' </summary>
    Private Sub sprMemberInfo_Enter(sender As Object, e As EventArgs) Handles sprMemberInfo.Enter
        MaximiseSpread(sprMemberInfo)
    End Sub

    Private Sub sprMemberInfo_Leave(sender As Object, e As EventArgs) Handles sprMemberInfo.Leave
        MinimisedSprad(sprMemberInfo)
    End Sub

    Private Sub sprMemberInfo_MouseDown(sender As Object, e As MouseEventArgs) Handles sprMemberInfo.MouseDown
        activeSpread = sprMemberInfo
    End Sub

    ''' <summary>
    ''' Same grow-on-advance rule for the business-activity sheet.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub
End Class

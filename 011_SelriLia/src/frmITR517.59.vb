' Prints, resizes and labels the ITR-5 form's grid sheets. The MouseDown handlers store the
' clicked grid in the shared activeSpread field, and the Print menu reads that field later to
' choose what to print, under a header built from the assessee name, assessment year and the
' focused control's Tag. Some grids add a row when the user advances past their last cell, and two
' grids grow while they have focus and shrink back when they lose it. The tax payable and refund
' boxes re-round their own text whenever it changes.
Imports System.Data.OleDb
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmITR517
    ''' <summary>
    ''' Prints whichever grid was last clicked, but only if it holds something. Most sheets are
    ''' gated on NonEmptyRowCount and get no footer. Sheets that have a totals textbox are gated on
    ''' that total instead, and carry it as a right-aligned "Total:" footer. The real printing is
    ''' done by PrintSpreadSheet.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim strChallanDetails As String = Nothing
        Dim strHeader As String
        Dim strFooter As String

        ' activeSpread is set only by the MouseDown handlers below, so a grid reached by keyboard
        ' alone is never selected here. If nothing has been clicked yet, the user gets a prompt
        ' instead of a printout.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' In the FarPoint print header string "/n" is a line break, so this yields name,
        ' assessment year, return type and a title line, each separated by blank lines.
        ' Me.ActiveControl is read when the menu is clicked, and its Tag supplies the last line. A
        ' Nothing Tag concatenates as an empty string.
        strHeader = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-5 /n /n" & Me.ActiveControl.Tag & "/n"

        ' Dispatch is by the grid's Name string, so a renamed control silently stops matching.
        ' There is no Case Else: a grid not listed here falls through with no printout and no
        ' message.
        Select Case activeSpread.Name

            ' strChallanDetails is never assigned, so these row-count cases pass Nothing as the
            ' footer argument to PrintSpreadSheet.
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprManagingCompany"
                If sprManagingCompany_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprMemberInfo"
                If sprMemberInfo_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprHouseProperty"
                ' Val reads leading numeric characters and stops at the first character it cannot
                ' parse. For example, "" and "abc" give 0 and skip printing, and "1,250" gives 1,
                ' which passes. A zero or negative total also means the sheet is not printed, even
                ' if it has rows.
                If Val(txtHPTotal.Text) > 0 Then
                    ' In the footer codes, /fz"9" sets a 9-point font, /fb1 turns bold on and /r
                    ' right-aligns the rest. The doubled quotes in the literal produce the single
                    ' quotes the code needs.
                    strFooter = "/fz""9""/fb1/r" & "Total: " & txtHPTotal.Text
                
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
                

            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprCGDeduct"
                ' This case prints only when the claimed-deduction total is positive, however many
                ' rows the grid holds.
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotalDeductClaim.Text

                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSch10A"
                ' Unlike its neighbours, this case is gated on rows rather than on the total. It
                ' therefore still prints, with whatever txtTotal10A holds, even when that box is
                ' empty or zero.
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotal10A.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSch10AA"
                If Val(txtTotal10AA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotal10AA.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprO2"
                ' For sprO2 both the gate and the footer come from txtDTAA, so the printed total
                ' is exactly the value that was tested.
                If Val(txtDTAA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtDTAA.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtElgAmtTotal80GA.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtElgAmtTotal80GB.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtElgAmtTotal80GC.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtElgAmtTotal80GD.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS16A"
                ' The TDS and TCS sheets each pair with their own total box (txtTotalTDS2,
                ' txtTotalTDS3, txtTotalTCS). Adding a new tax sheet means adding both a Case and
                ' its matching total control.
                If Val(txtTotalTDS2.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotalTDS2.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTDS26QB"
                If Val(txtTotalTDS3.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotalTDS3.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/r" & "Total:" & txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSchBA"
                ' The foreign-asset, co-owner and tenant sheets below have no total box, so the
                ' row count alone decides printing and no footer is passed.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strHeader, strChallanDetails)
                End If
        End Select
    End Sub
    
    ''' <summary>
    ''' Recording the grid on MouseDown, before any menu click moves focus, is what lets
    ''' mnuPrint_Click know which sheet the user meant.
    ''' </summary>
    Private Sub sprSchBA_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub
    
    ''' <summary>
    ''' sprBP1 is recorded here, but mnuPrint_Click has no Case for its name, so Print after
    ''' clicking it produces nothing.
    ''' </summary>
    Private Sub sprBP1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBP1.MouseDown
        activeSpread = sprBP1
    End Sub
    
    ''' <summary>
    ''' The three STCG handlers shown here let Print pick those sheets. sprSTCG4 has a print Case
    ''' but no MouseDown handler in this code.
    ''' </summary>
    Private Sub sprSTCG1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub
    
    Private Sub sprSTCG2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub
    
    Private Sub sprSTCG3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG3.MouseDown
        activeSpread = sprSTCG3
    End Sub
    
    Private Sub sprDeduct1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub
    
    Private Sub sprDeduct2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub
    
    ''' <summary>
    ''' Tooltips are reassigned on every hover, and each shows the function-key shortcut for that
    ''' button.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub
    
    Private Sub PicGenerateXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(Me.PicGenerateXML, "Generate XML [F6]")
    End Sub
    
    Private Sub PicImportXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(Me.PicImportXML, "Import XML File [F10]")
    End Sub
    
    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(Me.PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]")
    End Sub
    
    Private Sub PicPreview_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(Me.PicPreview, "Preview [F8]")
    End Sub
    
    Private Sub PicPrint_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(Me.PicPrint, "Print [F9]")
    End Sub
    
    Private Sub PicSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ' DBPath is read at hover time, so the tooltip always shows the current data folder
        ' followed by "\ITR".
        ToolTip1.SetToolTip(Me.PicSave, "Data Saved in ( " & DBPath & "\ITR" & ") [F3]")
    End Sub
    
    Private Sub PicUploadReturn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(Me.PicUploadReturn, "Upload Return [F11]")
    End Sub
    
    Private Sub PicValidateData_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(Me.PicValidateData, "Validate Data [F4]")
    End Sub
    
    Private Sub picValidateXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(Me.picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub
    
    ''' <summary>
    ''' Assigning Text inside TextChanged raises TextChanged again whenever the new string differs.
    ''' The handler therefore repeats until rounding returns the same text, and only then settles.
    ''' Val turns any text it cannot read into 0 before rounding.
    ''' </summary>
    Private Sub txtTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayable.TextChanged
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub
    
    ''' <summary>
    ''' Works the same way as the tax-payable box: the refund shown is always the value after
    ''' RoundNumberToNearest10 and Math.Round.
    ''' </summary>
    Private Sub txtRefund_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefund.TextChanged
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub
    
    ''' <summary>
    ''' Triples the control's height and moves it above sibling controls so the enlarged grid
    ''' overlaps whatever sits below it. It must be balanced by exactly one MinimisedSprad call, or
    ''' the height drifts.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()
    End Sub
    
    ''' <summary>
    ''' Undoes MaximiseSpread by dividing by three; for example 120 becomes 360 on Enter and 120
    ''' again here. Because the height was exactly tripled, the division has no remainder. The
    ''' z-order set by BringToFront is not reversed.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub
    
    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell. Adding a row then gives
    ''' them a fresh line to keep typing into instead of leaving the grid. Moving backward does
    ''' nothing.
    ''' </summary>
    Private Sub sprAuditSec_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext = True Then
            sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1
        End If
    End Sub
    
    Private Sub sprAuditSec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub
    
    ''' <summary>
    ''' Same row-growing rule as sprAuditSec. Each press only ever adds one row, and rows are never
    ''' removed here.
    ''' </summary>
    Private Sub sprManagingCompany_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprManagingCompany.Advance
        If e.AdvanceNext = True Then
            sprManagingCompany_Sheet1.RowCount = sprManagingCompany_Sheet1.RowCount + 1
        End If
    End Sub
    
    ''' <summary>
    ''' Grows sprMemberInfo the same way. Since this grid is also enlarged on Enter, the added rows
    ''' stay visible while it has focus.
    ''' </summary>
    Private Sub sprMemberInfo_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMemberInfo.Advance
        If e.AdvanceNext = True Then
            sprMemberInfo_Sheet1.RowCount = sprMemberInfo_Sheet1.RowCount + 1
        End If
    End Sub
    
    Private Sub sprManagingCompany_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprManagingCompany.MouseDown
        activeSpread = sprManagingCompany
    End Sub
    
    ''' <summary>
    ''' Enter and Leave arrive in pairs for the same control, which keeps the triple and
    ''' divide-by-three steps balanced for sprMemberInfo.
    ''' </summary>
    Private Sub sprMemberInfo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprMemberInfo.Enter
        MaximiseSpread(sprMemberInfo)
    End Sub
    
    Private Sub sprMemberInfo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprMemberInfo.Leave
        MinimisedSprad(sprMemberInfo)
    End Sub
    
    ''' <summary>
    ''' sprExempt uses the same grow-on-focus pair. It has no MouseDown handler in this code, so it
    ''' is never recorded as activeSpread for printing.
    ''' </summary>
    Private Sub sprExempt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprExempt.Enter
        MaximiseSpread(sprExempt)
    End Sub
    
    Private Sub sprExempt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprExempt.Leave
        MinimisedSprad(sprExempt)
    End Sub
    
    ''' <summary>
    ''' Clicking sprMemberInfo both records it for Print and, through Enter, enlarges it. The Tag
    ''' that Print reads comes from whatever control has focus at menu time.
    ''' </summary>
    Private Sub sprMemberInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprMemberInfo.MouseDown
        activeSpread = sprMemberInfo
    End Sub
    
End Class

' Drives an income-tax return entry form built from many spreadsheet grids and text boxes. Each
' grid's MouseDown handler records the clicked grid in activeSpread, and mnuPrint_Click reads that
' shared field to decide what to print and which total to put in the footer. Grids that hold long
' schedules are enlarged while they have focus and shrunk back when focus leaves, so the Enter and
' Leave handlers must stay paired. Grid Advance handlers add rows as the user tabs past the end.
' The ICDS schedule feeds its net total into fixed cells of the sprOI grid.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.IO
Imports System
Imports Microsoft.Office.Interop

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints only the grid most recently clicked, and only when it holds data. A grid with no
    ''' total box counts as filled when its sheet has a non-empty row. Grids with a total use that
    ''' box instead, and a total of zero, negative or non-numeric text prints nothing. Val reads
    ''' only the leading number, so "12,500" gives 12, which still counts as positive. A grid whose
    ''' Name has no Case here, such as spr80GGA, prints nothing.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim headertext, footertext As String
        Dim SheetName As String
        ' activeSpread is only set by the grids' MouseDown handlers, so a grid has to be clicked
        ' before the print menu can do anything.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' The "/n" sequences are print-header codes that start new lines, so name, assessment year
        ' and form title each print on their own line.
        headertext = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-5 /n /n"
        ' Adds the Tag of whichever control has focus as a further header line.
        headertext = headertext + ActiveControl.Tag + "/n"
        ' The Case labels below match the grid's Name property, so renaming a grid control means
        ' updating its Case too.
        SheetName = activeSpread.Name

        Select Case SheetName


            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprManagingCompany"
                If sprManagingCompany_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprMemberInfo"
                If sprMemberInfo_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprHouseProperty"
                If CDbl(Val(txtHPTotal.Text)) > 0 Then
                    ' The footer codes set a 9-point bold font and right alignment, so the total
                    ' prints flush right under the grid. The same format is used for every grid
                    ' that has a total.
                    footertext = "/fz""9""/fb1/rTotal: " & txtHPTotal.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprCGDeduct"
                If CDbl(Val(txtTotalDeductClaim.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprSch10AA"
                If CDbl(Val(txtTotal10AA.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotal10AA.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprOSOther"
                If CDbl(Val(txtOtherGrossIncome.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprO2"
                If CDbl(Val(txtDTAA.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtDTAA.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprSchUD"
                If CDbl(Val(txtUD1.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprDeduction"
                If CDbl(Val(txtTotalDeduction.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprIncChargebleIT3"
                If CDbl(Val(txtSITAXTotal.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprAdvanceTax"
                If CDbl(Val(txtTotalAdvanceTax.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprTDS16A"
                If CDbl(Val(txtTotalTDS2.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotalTDS2.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprTDS26QB"
                If CDbl(Val(txtTotalTDS3.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotalTDS3.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprTCS"
                If CDbl(Val(txtTotalTCS.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprITR2SchdTR"
                If CDbl(Val(txtTotTaxOnFSI.Text)) > 0 Then
                    footertext = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If


            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

                'Schedule FA

            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

                'End Scheduke FA

            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, headertext, footertext)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' MouseDown handlers like this one only record the grid for mnuPrint_Click. They do not change
    ''' focus or size.
    ''' </summary>
    Private Sub sprSchBA_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub spr80GGA_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA

    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip2.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter

    End Sub

    Private Sub PicImportXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip2.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip2.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]")

    End Sub

    Private Sub PicPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip2.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip2.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ' The tooltip is built each time the pointer enters, so it always shows the current DBPath
        ' with the ITR subfolder added.
        ToolTip2.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip2.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip2.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip2.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub txtTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayable.TextChanged
        ' Replaces whatever is typed with the value RoundNumberToNearest10 returns, then rounded
        ' to a whole number. Any non-numeric text becomes 0 through Val.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub

    Private Sub txtRefund_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefund.TextChanged

        ' Uses the same rounding as tax payable, so the refund shown is always a whole rounded
        ' figure.
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub

    ''' <summary>
    ''' Triples the control's height and raises it above its neighbours, so the enlarged grid
    ''' overlaps the controls below it instead of being hidden by them.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()
    End Sub

    ''' <summary>
    ''' Undoes MaximiseSpread by dividing the height by 3. For example, 120 becomes 360 on Enter and
    ''' 120 again on Leave. This only holds while every Enter is followed by exactly one Leave,
    ''' because two shrinks in a row would leave the grid a third of its size.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

    ''' <summary>
    ''' AdvanceNext means the user moved forward past the last cell, so a blank row is added at the
    ''' end and entry can go on without a separate insert command.
    ''' </summary>
    Private Sub sprAuditSec_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAuditSec_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAuditSec.MouseDown
        activeSpread = sprAuditSec
    End Sub

    Private Sub sprManagingCompany_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprManagingCompany.Advance
        If e.AdvanceNext Then
            sprManagingCompany_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprMemberInfo_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMemberInfo.Advance
        If e.AdvanceNext Then
            sprMemberInfo_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprManagingCompany_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprManagingCompany.MouseDown
        activeSpread = sprManagingCompany
    End Sub

    ''' <summary>
    ''' The member grid grows while it has focus and shrinks in the Leave handler below. The FA
    ''' schedule grids and the exemption grid use the same pairing.
    ''' </summary>
    Private Sub sprMemberInfo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprMemberInfo.Enter
        MaximiseSpread(sprMemberInfo)
    End Sub

    Private Sub sprMemberInfo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprMemberInfo.Leave
        MinimisedSprad(sprMemberInfo)
    End Sub

    Private Sub sprExempt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprOtherExemptDetails.Enter
        MaximiseSpread(sprOtherExemptDetails)
    End Sub

    Private Sub sprExempt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprOtherExemptDetails.Leave
        MinimisedSprad(sprOtherExemptDetails)
    End Sub
    Private Sub sprMemberInfo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprMemberInfo.MouseDown
        activeSpread = sprMemberInfo
    End Sub

    Private Sub sprBusinessActivity_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    Private Sub sprSchITR2FAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprITR2SchFAB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)

    End Sub

    Private Sub sprITR2SchFAB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub


    Private Sub sprITR2SchFAG_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub

    Private Sub sprITR2SchFAG_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub

    ''' <summary>
    ''' Converts n to Roman numerals one decimal digit at a time: units, then tens, then hundreds.
    ''' Each digit is prepended to the text built so far. Whatever is left after the hundreds
    ''' becomes repeated M's. bytCase 1 gives upper case and any other value gives lower case. For
    ''' example, 1994 gives units 4 "IV", tens 9 "XC", hundreds 9 "CM", then one M, so the result is
    ''' "MCMXCIV".
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Dim strRomanTable As String, intTensExp As Integer, strRoman As String
        Dim intValue As Integer, intDigit As Integer

        ' Roman numerals have no zero, so 0 is returned as the digit "0".
        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If

        If bytCase = 1 Then
            strRomanTable = "IVXLCDM"
        Else
            strRomanTable = "ivxlcdm"
        End If

        ' Works on the magnitude, and the sign is put back as a leading "-" at the end.
        intValue = System.Math.Abs(n)
        strRoman = ""
        ' intTensExp indexes the table at 1, 3 and 5, so for each power of ten the one-letter,
        ' five-letter and ten-letter are at intTensExp, intTensExp+1 and intTensExp+2.
        intTensExp = 1

        Do
            intDigit = intValue Mod 10

            intValue = intValue \ 10

            Select Case intDigit
                Case 0 To 3
                    ' PadLeft adds intDigit copies of the one-letter to the left. For example,
                    ' digit 3 in the tens gives "XXX" before the existing text, and digit 0 adds
                    ' nothing.
                    strRoman = strRoman.PadLeft(intDigit + Len(strRoman), CChar(Mid(strRomanTable, intTensExp, 1)))

                Case 4
                    ' Mid takes the one-letter and five-letter together, such as "XL" for 4 tens.
                    strRoman = Mid(strRomanTable, intTensExp, 2) & strRoman

                Case 5 To 8
                    ' Puts the five-letter first, followed by digit minus 5 copies of the
                    ' one-letter. For example, 7 units gives "V" then "II".
                    strRoman = Mid(strRomanTable, intTensExp + 1, 1) & strRoman.PadLeft((intDigit - 5) + Len(strRoman), CChar(Mid(strRomanTable, intTensExp, 1)))

                Case 9
                    ' Nine is the one-letter followed by the letter two places on, such as "XC"
                    ' for 9 tens or "CM" for 9 hundreds.
                    strRoman = Mid(strRomanTable, intTensExp, 1) & _
                    Mid(strRomanTable, intTensExp + 2, 1) & strRoman

            End Select

            intTensExp = intTensExp + 2
        Loop While intTensExp <= 5

        ' After three passes intValue holds the thousands, which are written as that many M's. So
        ' 3000 gives "MMM", and larger values just give longer runs.
        strRoman = strRoman.PadLeft(intValue + Len(strRoman), "M"c)
        If n < 0 Then strRoman = "-"c & strRoman

        Return strRoman
    End Function
    Private Sub lblDSCUseManual_Click(sender As System.Object, e As System.EventArgs)
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    Private Sub PicDSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicDSC.Click
        ' Shows frmITR80C through its default instance and brings it in front of this form.
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub

    Private Sub Label351_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label351.Click
        ' Opens the ITR-5 validation rules PDF in the system's default handler for that address.
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-5/ITR5_Rules_AY2018-19_V1.0.pdf")
    End Sub

    ''' <summary>
    ''' Recomputes the ICDS net total from scratch on every cell change by summing column 1 of the
    ''' sheet's non-empty rows. Both result boxes are reset to 0 first, so only one of them is
    ''' non-zero afterwards. A positive sum goes to txtSchICDSTotal and a negative sum goes to the
    ''' negative box as a positive amount. For example, rows of 500 and -800 give -300, so the
    ''' negative box shows 300 and the total shows 0.
    ''' </summary>
    Private Sub sprSchICDS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        Dim NetProfit As Double = 0
        txtSchICDSTotalNegative.Text = 0
        txtSchICDSTotal.Text = 0
        For K As Int16 = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            NetProfit = NetProfit + Val(sprSchICDS_Sheet1.Cells(K, 1).Value)
        Next
        If NetProfit < 0 Then
            txtSchICDSTotalNegative.Text = -NetProfit
        Else
            txtSchICDSTotal.Text = NetProfit
        End If
        ' Copies both results into column 4, rows 2 and 3, of sprOI, so that grid always reflects
        ' the latest ICDS figures. Moving either cell there would break this link.
        sprOI_Sheet1.Cells(2, 4).Text = Val(txtSchICDSTotal.Text)
        sprOI_Sheet1.Cells(3, 4).Text = Val(txtSchICDSTotalNegative.Text)
    End Sub

    Private Sub sprPTI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext Then
            ' Unlike the other Advance handlers, this inserts one row at the index equal to the
            ' sheet's non-empty row count rather than growing the sheet's RowCount.
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If

    End Sub

End Class

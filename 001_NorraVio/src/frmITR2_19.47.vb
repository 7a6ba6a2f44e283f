' Partial form code for an income-tax return entry screen. It prints whichever grid the user last
' clicked, keeps summary text boxes in step with grid rows and with each other, shows shortcut
' tooltips on toolbar pictures, and hands return data to a browser form or to a background upload.
' The field activeSpread links the pieces: MouseDown handlers store a grid in it and
' mnuPrint_Click reads it, so a grid must be clicked before printing. Totals flow one way through
' Change and TextChanged events, for example sprOS2 cells into txtDTAA and the three TDS boxes
' into txtTDSPaid. txtAggregateLiability and txtTotalTaxesPaid together decide payable versus
' refund.
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one print header from the assessee name, the assessment year and the Tag of the
    ''' focused control, then chooses a footer by the name of activeSpread. Most grids print only
    ''' when their matching total box parses to more than zero, and the footer then shows that
    ''' total. The remaining grids print only when their sheet has a non-empty row, with strTotal
    ''' never assigned. A grid name that matches no case prints nothing.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

        Dim strPrintNot As String
        Dim strTotal As String

        ' activeSpread is set only by the grids' MouseDown handlers, so until a grid is clicked
        ' there is nothing to print.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' The slash sequences are formatting codes inside the header text handed to
        ' PrintSpreadSheet. ActiveControl is the control focused when the menu is used, so its Tag
        ' becomes the sheet's caption line.
        strPrintNot = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-3 /n /n" + ActiveControl.Tag + "/n"

        Select Case activeSpread.Name
            Case "sprSalary"
                ' Unlike the other total cases this If is single-line, so sprSalary is printed
                ' even when its total is zero or blank, and then strTotal is still Nothing.
                ' Chr(34) wraps the 9 in double quotes inside the font-size code.
                If Val(txtSalaryIncome.Text) > 0 Then strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal: " + txtSalaryIncome.Text
                PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
            Case "sprHouseProperty"
                ' From here on, each case prints only when Val of its total box is above zero. Val
                ' reads only leading digits, so "1,200" counts as 1, and "abc" counts as 0, which
                ' skips printing.
                If Val(txtHousePropIncome.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal: " + txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprDTAA"
                If Val(txtDTAA.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtDTAA.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "spr80GA"
                If Val(txtELgAmtDonationA.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtELgAmtDonationA.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "spr80GB"
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strTotal = "/fz" + Chr(34) + "9" + Chr(34) & "/fb1/rTotal:" + txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprSchBA"
                ' Grids without a total box test NonEmptyRowCount instead. An empty sheet is
                ' skipped, and strTotal is passed without ever being assigned, so no total footer
                ' is built.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If
            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strPrintNot, strTotal)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds txtDTAA from scratch whenever sprOS2 changes: it resets the box to 0, then adds
    ''' column 0 of rows 0 to NonEmptyRowCount - 1. With cells 100, blank and 50 the box ends at
    ''' 150, since Val of a blank cell is 0. mnuPrint_Click uses this same box as the sprDTAA total.
    ''' </summary>
    Private Sub spros2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Short

        txtDTAA.Text = 0

        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1

            ' The running sum is kept in the Text property itself, so each row rewrites the box
            ' and Val parses the text again on the next pass.
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 0).Value)

        Next i

    End Sub

    ''' <summary>
    ''' Splits the difference between liability and taxes paid into exactly one of payable or
    ''' refund, and sets the other to 0. Example: liability 12345 and paid 10000 give 2345, which
    ''' passes through RoundNumberToNearest10 and Math.Round into txtTaxPayable. With paid 15000
    ''' instead, 2655 goes to txtRefund.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged

        ' A difference of exactly zero takes the Else branch, so equal amounts put the rounded
        ' zero in txtRefund and 0 in txtTaxPayable.
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            txtTaxPayable.Text = System.Math.Round(RoundNumberToNearest10(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)))
            txtRefund.Text = 0
        Else
            txtRefund.Text = System.Math.Round(RoundNumberToNearest10(Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)))
            txtTaxPayable.Text = 0
        End If

    End Sub

    Private Sub txtTotalDeductionAllowable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        ' Copies the allowable deduction total into txtDeductionChapVIA through Val, so text that
        ' does not start with a number becomes 0.
        txtDeductionChapVIA.Text = Val(txtTotalDeductionAllowable.Text)
    End Sub

    ''' <summary>
    ''' One handler serves three boxes, so a change to any of them recomputes txtTDSPaid as the sum
    ''' of all three. A blank box adds 0.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    Private Sub txtTotalTCS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTCS.TextChanged
        ' Mirrors txtTotalTCS into txtTCSPaid through Val, so text that does not start with a
        ' number shows as 0.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' Each toolbar picture sets its tooltip when the mouse enters, and the bracketed key in the
    ''' text names the shortcut shown to the user.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicGenerateXML, "Generate XML [F6]")
    End Sub
    Private Sub PicImportXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicImportXML, "Import XML File [F10]")
    End Sub
    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ' The save tooltip is rebuilt on every entry, so it always shows the current DBPath with
        ' an ITR subfolder appended.
        Me.ToolTip1.SetToolTip(Me.PicSave, "Data Saved in ( " + DBPath + "\ITR) [F3]")

    End Sub

    Private Sub PicUploadReturn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        Me.ToolTip1.SetToolTip(Me.PicValidateData, "Validate Data [F4]")

    End Sub

    Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        Me.ToolTip1.SetToolTip(Me.picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when rdoYes is checked and when it is unchecked, and both times
    ''' this enables the representative name, address and PAN fields. Nothing in this handler
    ''' disables them.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged
        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True
    End Sub

    Private Sub PicDSC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicDSC.Click
        ' Shows the default frmITR80C instance. BringToFront raises it if it was already open
        ' behind other windows.
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub

    Private Sub Label112_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label112.Click
        ' Opens a validation-rules document through the system's default handler for the address.
        ' The form does not wait for it or check the result.
        System.Diagnostics.Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-2/ITR_2_Rules_AY_2018-19_V1.4.pdf")
    End Sub

    Private Sub txtAggregateLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged
        ' Same payable/refund split as txtTotalTaxesPaid_TextChanged, so an edit to either box
        ' recomputes both results. The two bodies must stay identical, or the result would depend
        ' on which box was edited last.
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            txtTaxPayable.Text = System.Math.Round(RoundNumberToNearest10(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)))
            txtRefund.Text = 0
        Else
            txtRefund.Text = System.Math.Round(RoundNumberToNearest10(Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)))
            txtTaxPayable.Text = 0
        End If
    End Sub

    Private Sub sprPTI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        ' When the user advances forward past the end of sprPTI, one row is inserted at index
        ' NonEmptyRowCount, just after the last row holding data, so entry can continue.
        If e.AdvanceNext Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Totals sprPTI over rows 0 to NonEmptyRowCount - 1. Column 4 is summed into txtSchPTIIncome
    ''' and column 5 into txtSchPTITDS, and both boxes restart from 0 on every change.
    ''' </summary>
    Private Sub sprPTI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        Dim i As Short

        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1

            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(i, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(i, 5).Value)

        Next
    End Sub

    Private Sub sprPTI_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        ' Records sprPTI as the grid mnuPrint_Click will act on. sprPTI has no case there, so
        ' printing from it does nothing.
        activeSpread = sprPTI
    End Sub

    ''' <summary>
    ''' Copies login details into frmWebBrowser's labels before showing it: the date of birth, the
    ''' PAN as user ID, the stored password, the joined name, and a code from 1 to 4 chosen by year
    ''' and status.
    ''' </summary>
    Private Sub lblDITLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text

        ' strAY is compared as text, which orders correctly only while both sides keep the yyyy-yy
        ' form. "2018-19" gives code 1 for HUF and 2 otherwise, while "2016-17" gives 3 or 4.
        If strAY >= "2017-18" Then
            If cboStatus.Text = "HUF" Then
                frmWebBrowser.lblITR.Text = 1
            Else
                frmWebBrowser.lblITR.Text = 2
            End If
        Else
            If cboStatus.Text = "HUF" Then
                frmWebBrowser.lblITR.Text = 3
            Else
                frmWebBrowser.lblITR.Text = 4
            End If
        End If

        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim removes only the outer spaces, so a blank middle name leaves two spaces inside.
        ' First name A, a blank middle name and last name B give "A  B".
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)

        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    ''' <summary>
    ''' Runs the portal upload on a BackgroundWorker so the form stays responsive. A new worker is
    ''' created on each click, and both of its handlers are wired before RunWorkerAsync starts it.
    ''' </summary>
    Private Sub lblChrome_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bwDitLogin As New BackgroundWorker()

        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted

        bwDitLogin.RunWorkerAsync()
    End Sub

    Private Sub bwDitLogin_DoWork(sender As Object, e As DoWorkEventArgs)
        ' Fills a login object with the assessee number, year, PAN, password and return file path,
        ' and fixes Chrome as browser, ITR-2 as return type and Upload as task. It then calls
        ' DIT_Upload_Return on the worker thread.
        Dim UpReturn As New ElvaTec.clsLogin

        UpReturn.intAssesseeNo = intAssesseeNo
        UpReturn.strAY = strAY
        UpReturn.strPAN = txtPAN.Text
        UpReturn.strPWD = strefilingPwd
        UpReturn.strXMLFile = strITRFile
        UpReturn.strWebBrowser = "Chrome"
        UpReturn.strITR = "ITR-2"
        UpReturn.strTask = "Upload"

        UpReturn.DIT_Upload_Return()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)

    End Sub

    Private Sub txtSurcharge25per_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtSurcharge25per.TextChanged
        ' A change to either surcharge box recomputes txtTotSurcharge as the numeric sum of both.
        txtTotSurcharge.Text = Val(txtSurcharge.Text) + Val(txtSurcharge25per.Text)
    End Sub

    Private Sub sprImmovableAsset_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        ' Appends one row at the very end of sprImmovableAsset on a forward advance, unlike
        ' sprPTI, which inserts after the last filled row.
        If e.AdvanceNext Then

            sprImmovableAsset_Sheet1.RowCount += 1

        End If

    End Sub

    Private Sub sprBankForeign_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Marks sprBankForeign for mnuPrint_Click, which has no case for this name, so printing
        ' from it does nothing.
        activeSpread = sprBankForeign
    End Sub

    Private Sub sprImmovableAsset_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Enlarges the grid while it has focus, and the matching Leave handler shrinks it back.
        MaximiseSpread(sprImmovableAsset)
    End Sub

    Private Sub sprImmovableAsset_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        MinimisedSprad(sprImmovableAsset)
    End Sub

    Private Sub sprImmovableAsset_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Marks sprImmovableAsset for mnuPrint_Click, which has no case for it, so the print menu
        ' does nothing for this grid.
        activeSpread = sprImmovableAsset
    End Sub

    Private Sub sprOtherAllowanceDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherAllowanceDetails.Advance
        ' Grows sprOtherAllowanceDetails by one row at the end on a forward advance, so the list
        ' can extend as the user types.
        If e.AdvanceNext Then

            sprOtherAllowanceDetails_Sheet1.RowCount += 1

        End If

    End Sub

    ''' <summary>
    ''' Re-totals column 1 into txtTotalOtherAllowance on every change. The box starts as an empty
    ''' string rather than 0, so with no rows it stays blank. Val("") is 0, so the first row still
    ''' adds correctly.
    ''' </summary>
    Private Sub sprOtherAllowanceDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherAllowanceDetails.Change
        Dim i As Short

        txtTotalOtherAllowance.Text = ""
        For i = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalOtherAllowance.Text = CStr(Val(txtTotalOtherAllowance.Text) + Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 1).Value))
        Next
    End Sub
End Class

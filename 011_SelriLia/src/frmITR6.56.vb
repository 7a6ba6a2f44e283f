' Event handlers for the ITR6 return form: toolbar pictures that print, preview the non e-return
' acknowledgement, import an XML return and start an upload, plus FarPoint Spread grid events that
' grow grids and recompute linked totals. Printing and the acknowledgement both rebuild the shared
' ReportToPreview from an .rpt file under the startup folder, fill it, then hand it to
' frmReportViewerSrc. Grid change handlers push summary cells from one schedule into another, such
' as depreciation, profit and loss and deduction totals into Schedule BP, or current-year set-off
' into the brought-forward schedules. The Schedule BP links from depreciation and profit and loss
' are written only while blnAutoCalculate is True.
Option Strict Off
Option Explicit On
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        ' Any failure in the steps below jumps to L1, where it is logged and reported, and Resume
        ' L0 then leaves the handler.
        On Error GoTo L1
        Cursor = Cursors.WaitCursor
        ' A fresh ReportClass is built on every print so that values from an earlier print cannot
        ' carry over into this one.
        ReportToPreview = Nothing
        ReportToPreview = New ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\ITR6-15.rpt"
        ReportToPreview.Load(Application.StartupPath & "\Report\ITR6-15.rpt", OpenReportMethod.OpenReportByDefault)
        ' Rows for this assessee and assessment year are removed first, so the SaveTablePrint
        ' calls below start from an empty set; single quotes in the year are doubled to keep the
        ' SQL literal intact.
        strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
        Call Connect.RunSql(strsql)


        ' The table rows have to be written before the Preview calls run, since the report is
        ' populated after this point.
        Call SaveTablePrintIT()
        Call SaveTablePrintTDS2()
        Call SaveTablePrintTCS()
        Call SaveTablePrintBankAccount()

        Call PreviewGeneralInfo()
        Call PreviewCompanyDetails()
        Call PreviewPartABS()
        Call PreviewPartAPL()
        Call PreviewPartAOI()
        Call PreviewScheduleQD()
        Call PreviewPartBTI()
        Call PreviewPartBTTI()
        Call PreviewScheduleHP()
        Call PreviewScheduleBP()
        Call PreviewScheduleDPM()
        Call PreviewScheduleDOA()
        Call PreviewScheduleDEP()
        Call PreviewScheduleDCG()
        Call PreviewScheduleESR()
        Call PreviewScheduleCG()
        Call PreviewScheduleOS()
        Call PreviewScheduleCYLA()
        Call PreviewScheduleBFLA()
        Call PreviewScheduleCFL()
        Call PreviewScheduleUD()
        Call PreviewSchedule10A()
        Call PreviewSchedule10AA()
        Call PreviewSchedule80G()
        Call PreviewSchedule80IA()
        Call PreviewSchedule80IB()
        Call PreviewSchedule80IC()
        Call PreviewScheduleVIA()
        Call PreviewScheduleMAT()
        Call PreviewScheduleMATC()
        Call PreviewScheduleDDT()
        Call PreviewScheduleBBS()
        Call PreviewScheduleFSI()
        Call PreviewScheduleEI()
        Call PreviewScheduleSI()
        Call PreviewScheduleTR()
        Call PreviewScheduleFA()
        Call PreviewSubReport()

        ' strFormToPrint is set before frmPrint is shown, and the viewer already holds the filled
        ' report.
        strFormToPrint = "ITR6"
        frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
        Cursor = Cursors.Default
        frmPrint.Show()

L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR6 - PicPrint_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
        ' If the user cancels, the handler restores the cursor and returns before ClearForm, so
        ' the data already on the form is kept.
        Cursor = Cursors.WaitCursor
        Dim Dlg = New OpenFileDialog
        Dlg.DefaultExt = ".xml"
        Dlg.Filter = "XML File (*.xml)|*.xml"

        If Dlg.ShowDialog() = DialogResult.Cancel Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' The form is cleared before the import so that fields missing from the XML do not keep
        ' old values.
        Call ClearForm()
        ImportFromXML(Dlg.FileName)
        ' The label records that the current data came from an imported XML file rather than from
        ' another source.
        lblFillFrom.Text = "Fill From Import XML"
        lblFillFrom.ForeColor = Color.Blue
        Cursor = Cursors.Default
    End Sub
    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click


        Cursor = Cursors.WaitCursor
        ' Same rebuild pattern as printing, but this report is loaded only when the .rpt file
        ' exists; otherwise a message is shown and nothing is previewed.
        ReportToPreview = Nothing
        ReportToPreview = New ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt"

        If File.Exists(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt") Then
            ReportToPreview.Load(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt", OpenReportMethod.OpenReportByDefault)
            Call PopulateNonERetAck()
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
            frmReportViewerSrc.Show()
        Else
            MessageBox.Show("File Not Exit.")
        End If

        Cursor = Cursors.Default


    End Sub
    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' Each MouseEnter handler sets its picture's tooltip on hover, with the shortcut key shown
        ' in brackets.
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
        ToolTip1.SetToolTip(PicSave, "Save [F3]")
    End Sub
    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub
    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub
    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        ' Moving past the last cell adds one empty row, so the user can keep typing new deduction
        ' lines without a separate add command.
        If e.AdvanceNext = True Then sprDeduction_Sheet1.RowCount += 1
    End Sub
    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        ' All three totals are rebuilt from scratch on every edit; Val on an empty box gives 0, so
        ' clearing to "" acts as a reset.
        txtDeductVIAI.Text = ""
        txtDeductVIAII.Text = ""
        txtTotalDeduction.Text = 0

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(i, 0).Text.Trim
                ' Codes in neither list still count toward the total, but they are not added to
                ' either subtotal.
                Case "80G", "80GGC", "80GGA", "80GGB"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80LA", "80JJAA"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            End Select
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(i, 1).Value
        Next i
    End Sub
    Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged

    End Sub
    '*********sprIncChargebleIT3***********
    Private Sub sprIncChargebleIT3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        ' Each Advance handler below uses the same pattern: AdvanceNext grows its sheet by one
        ' row.
        If e.AdvanceNext = True Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        ' Column 1 is the rate as a fraction, column 2 the income and column 3 the tax; for
        ' example 100000 at 0.15 gives a rounded tax of 15000, and the two totals become 100000
        ' and 15000.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For i = 0 To (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1) Step 1
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value * sprIncChargebleIT3_Sheet1.Cells(i, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 3).Value
        Next i
    End Sub
    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged
        ' Setting the special income total fires this handler, which copies it into two more boxes
        ' so they stay equal to it.
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub
    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged
        ' The tax total is mirrored into the special-rate tax box in the same way.
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        ' SpcRate starts at 0, so a section text that matches none of the cases below writes a
        ' rate of 0.
        Dim SpcRate As Integer
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            ' Only a pick in column 0, the section column, sets a rate; closing a combo in any
            ' other column leaves the row unchanged.
            If e.Column = 0 Then
                Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                    Case "111A (STCG on shares where STT paid)"     'STCG on shares where STT paid 15%
                        SpcRate = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"    'STCG for FIIs on securities where STT not paid 30%
                        SpcRate = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"    'LTCG on listed securities/ units without indexation 10%
                        SpcRate = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"  'LTCG on unlisted securities in case of non-residents 10%
                        SpcRate = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"   'LTCG for non-resident on bonds/GDR 10%
                        SpcRate = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"    'LTCG for an employee of specified company on GDR 10%
                        SpcRate = 10
                    Case "115AD (LTCG for FIIs on securities)"  'LTCG for FIIs on securities 10%
                        SpcRate = 10
                    Case "115E(b) - Income by way of long term capital gains"   '115E(b) - Income by way of long term capital gains 10%
                        SpcRate = 10
                    Case "112 (LTCG on others)" '112 (LTCG on others) 20%
                        SpcRate = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"      '115BB (Winnings from lotteries, puzzles, races, games etc.) 30%
                        SpcRate = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"  '115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident 10%
                        SpcRate = 10
                End Select
                ' The percentage is stored as a fraction, for example 15 becomes 0.15, which the
                ' change handler multiplies by the income in column 2.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = SpcRate / 100
            End If
        End If
    End Sub
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        ' Row 10, columns 2 through 8, holds the current-year loss figures; their sum becomes the
        ' losses-of-current-year total.
        txtLossesOfCrYear.Text = 0
        For I = 2 To 8
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, I).Value)
        Next I
    End Sub
    Private Sub sprCGDeduct_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        txtTotalDeductClaim.Text = 0
        For i = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(i, 1).Value)
        Next i
    End Sub
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        ' The sum of row 12, columns 2 to 4, is shown only when it is positive; zero or a negative
        ' sum is shown as 0.
        If Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value)
        Else
            txtLossesOfCurrentYear.Text = 0
        End If
        ' The last column of rows 1 to NonEmptyRowCount-2 is copied one row up into column 1 of
        ' the brought-forward set-off grid; with 14 non-empty rows, source rows 1 to 12 fill
        ' target rows 0 to 11.
        For i = 1 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(i - 1, 1).Text = sprCurrYearSetoff_Sheet1.Cells(i, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        ' Row 13, columns 2 and 3, feeds row 10 of the brought-forward and carried-forward grid,
        ' the same row that sprBfCfLosses_Change totals.
        sprBfCfLosses_Sheet1.Cells(10, 2).Value = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value)
        sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value)

    End Sub
    Private Sub sprDCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change
        ' The deemed capital gains total is copied into row 56 of the short-term capital gains
        ' grid.
        sprSTCG_Sheet1.Cells(56, 4).Value = Val(sprDCG_Sheet1.Cells(17, 2).Value)
    End Sub
    Private Sub sprDeduction35_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction35.Change
        ' The total of this deduction grid goes to row 40, column 5, of Schedule BP.
        sprSchBP_Sheet1.Cells(40, 5).Value = Val(sprDeduction35_Sheet1.Cells(9, 3).Value)
    End Sub
    Private Sub sprDEP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        ' While blnAutoCalculate is False, depreciation edits do not change Schedule BP, so a
        ' value typed there is kept.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprDEP_Sheet1.Cells(17, 2).Value)
        End If
    End Sub
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        ' Edits in either capital gains grid run the same CalculateTotalCG recomputation.
        Call CalculateTotalCG()
    End Sub
    Private Sub sprMAT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMAT.Change, sprMAT15.Change
        ' Both MAT grids share this handler, and it always reads from SheetView7 whichever grid
        ' was edited.
        txtDeemedncome115JB.Text = Val(SheetView7.Cells(19, 4).Value)
        txtdeemedIncome.Text = Val(SheetView7.Cells(20, 4).Value)
    End Sub
    Private Sub sprOI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOI.Change
    End Sub
    Private Sub sprPLAccount_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate = True Then
            ' Only the Schedule BP link depends on blnAutoCalculate; the MAT link on the next line
            ' is written on every change.
            sprSchBP_Sheet1.Cells(20, 5).Value = Val(sprPLAccount_Sheet1.Cells(123, 5).Value)
        End If
        SheetView7.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(127, 5).Value)
    End Sub
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' The brought-forward set-off total is the sum of row 11, columns 2 to 4, each read
        ' through Val so that empty cells count as 0.
        txtBfLossesSetOff.Text = Val(Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value))
    End Sub
    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        Call CalculateTotalCG()
    End Sub
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprTenantDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext = True Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchdFSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchITR2FAA_Advance1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        ' The PAN, the stored e-filing password and the date of birth text from the form are
        ' passed to DITLogin.
        Call DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub
    Private Sub sprHouseProperty_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext = True Then
            ' House property rows are added through HPAdvanceNext rather than a plain row
            ' increment like the other grids.
            Call HPAdvanceNext()
        End If
    End Sub
    Private Sub sprHouseProperty_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is skipped for the calculation; any other edited column is recalculated through
        ' HPCalculation with its index converted to Short.
        If e.Column > 0 Then
            Call HPCalculation(CShort(e.Column))
        End If
        ' This check runs for every edited column, including 0: when row 4 of that column reads
        ' False, row 5 is set to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
    End Sub
End Class

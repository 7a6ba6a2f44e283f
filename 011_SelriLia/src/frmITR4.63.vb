' Keeps the running totals of an income-tax return entry form in step and fills a Crystal Reports
' acknowledgement from the form's fields. A spread-grid Change handler sums the rows of a donation
' grid into two total text boxes. Their TextChanged handlers then roll those totals into grand
' totals, so one cell edit cascades through two levels of handlers. Paint handlers re-run the
' Change handlers on every repaint. The acknowledgement path loads a report file, writes form
' values into the report's text and picture objects through putValues and SetCrText, and only then
' hands the report to the viewer form.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Math
Imports FarPoint.Win.Spread
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both totals are reset to 0 and rebuilt from scratch on each change, so a deleted or edited
    ''' row cannot leave a stale sum. Column 6 feeds the amount total and column 7 feeds the
    ''' eligible-amount total. Each assignment to a Text property fires TextChanged, so the grand
    ''' totals are recomputed once per row. For example, column 6 values of 100 and 250 leave "350"
    ''' in txtTotal80GD.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For IntRowCnt = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(IntRowCnt, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(IntRowCnt, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Works the same way as the 80GD handler, using the same column numbers, 6 and 7, on the 80GC
    ''' grid.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For IntRowCnt = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(IntRowCnt, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(IntRowCnt, 7).Value
        Next
    End Sub
    
    ''' <summary>
    ''' Builds a ChangeEventArgs for the active cell and calls the grid's Change handler directly.
    ''' The totals are therefore recomputed on every repaint, which also picks up cell values set
    ''' from code that raised no Change event.
    ''' </summary>
    Private Sub spr80GA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' One handler serves all four section totals, so any of them changing refreshes the grand
    ''' total. Val turns a blank box into 0; for example, 350, 0, blank and 100 give 450.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged, txtTotal80GB.TextChanged, txtTotal80GC.TextChanged, txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' Does the same four-way roll-up as the previous handler, but for the eligible-amount totals
    ''' feeding txtTotalElgDonation.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GB.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' Both capital-gains grids route to the same CalculateTotalCG, so an edit in either grid
    ''' refreshes the combined figure.
    ''' </summary>
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Short-term gains are added with their sign, while a negative long-term figure is floored to
    ''' 0. For example, STCG -500 with LTCG -200 gives -500, and STCG 1000 with LTCG 300 gives 1300.
    ''' </summary>
    Private Sub txtTotalLTCG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub

    ''' <summary>
    ''' The shared ReportToPreview is replaced with a fresh ReportClass on each click, so values
    ''' from an earlier preview are not carried over. The order matters: the report must be loaded
    ''' before PopulateNonERetAck writes into its objects, and it is filled before it is given to
    ''' the viewer. The cursor is restored on both branches.
    ''' </summary>
    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        Me.Cursor = Cursors.WaitCursor
        TPITRMod1.ReportToPreview = Nothing
        TPITRMod1.ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass
        TPITRMod1.ReportToPreview.FileName = Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt"
        If File.Exists(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt") Then
            TPITRMod1.ReportToPreview.Load(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt")
            PopulateNonERetAck()
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = TPITRMod1.ReportToPreview
            frmReportViewerSrc.Show()
        Else
            MessageBox.Show("File Not Exit.")
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sums column 1 of the given sheet and shows the result as a button in sprLTCG_Sheet1 at
    ''' RowToSet and ColToSet. A zero total shows the caption "Details" and stores 0. For example,
    ''' column 1 values of 1000 and 500 give the caption and value 1500.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim bt As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TotalDeduction As Double = 0

        For X As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotalDeduction += Val(Spread.Cells(X, 1).Value)
        Next

        If TotalDeduction = 0 Then
            bt.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = bt
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            bt.Text = TotalDeduction
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = bt
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = TotalDeduction
        End If
    End Sub

    ''' <summary>
    ''' Because of On Error Resume Next, a failing step is skipped and the steps after it still run.
    ''' That covers a report object name that is absent from the loaded report, and reading Rows(0)
    ''' of an empty dtAssesseeInfo. Text fields go through putValues with a prefix, a length and a
    ''' start position. Marks such as sex, return type and sign are shown by turning off
    ''' EnableSuppress on named report objects.
    ''' </summary>
    Private Sub PopulateNonERetAck()
        '****************** PopulateNonERetAck *******************
        On Error Resume Next
        TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic5").ObjectFormat.EnableSuppress = False
        putValues(TPITRMod1.ReportToPreview, txtFirstName.Text, 26, "txtF", 1)
        putValues(TPITRMod1.ReportToPreview, txtMiddleName.Text, 20, "txtM", 1)
        putValues(TPITRMod1.ReportToPreview, txtLastName.Text, 31, "txtL", 1)
        putValues(TPITRMod1.ReportToPreview, txtPAN.Text, 10, "txtP", 1)
        ' Only the exact texts "Male" and "Female" clear the suppression on a picture; any other
        ' value leaves both sex pictures as the report defines them.
        If cboSex.Text = "Male" Then
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("PicMale").ObjectFormat.EnableSuppress = False
        ElseIf cboSex.Text = "Female" Then
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("PicFemale").ObjectFormat.EnableSuppress = False
        End If
        ' The date of birth is written only when IsDate accepts it. Removing the slashes turns
        ' "15/08/1980" into "15081980", which matches the length of 8 passed here.
        If IsDate(mskDOB.Text) = True Then
            putValues(TPITRMod1.ReportToPreview, mskDOB.Text.Replace("/", ""), 8, "txtD", 1)
        End If
        SetCrText(TPITRMod1.ReportToPreview, "txtIncTaxWardCirlce", txtAssDesignation.Text)
        putValues(TPITRMod1.ReportToPreview, txtAddress1.Text, 24, "txtA", 1)
        putValues(TPITRMod1.ReportToPreview, txtAddress2.Text, 22, "txtB", 1)
        putValues(TPITRMod1.ReportToPreview, txtAddress3.Text, 18, "txtC", 1)
        putValues(TPITRMod1.ReportToPreview, txtAddress4.Text, 32, "txtC", 19)
        putValues(TPITRMod1.ReportToPreview, txtCity.Text, 14, "txtE", 1)
        putValues(TPITRMod1.ReportToPreview, cboState.Text, 24, "txtG", 1)
        putValues(TPITRMod1.ReportToPreview, cboCountry.Text, 12, "txtz", 1)
        SetCrText(TPITRMod1.ReportToPreview, "txtRecWiThanks", txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        SetCrText(TPITRMod1.ReportToPreview, "txtFileNo", dtAssesseeInfo.Rows(0)("File_No").ToString)
        putValues(TPITRMod1.ReportToPreview, txtPIN.Text, 9, "txtH", 1)
        ' The match is on the exact combo text, so any other text leaves every return-type mark
        ' unchanged.
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic8").ObjectFormat.EnableSuppress = False
            Case "12-After due date-139(4)"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic9").ObjectFormat.EnableSuppress = False
            Case "13-In Response to Notice-u/s 142(1)"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic16").ObjectFormat.EnableSuppress = False
            Case "14-In Response to Notice-u/s 148"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic11").ObjectFormat.EnableSuppress = False
            Case "16-Response to Notice-u/s 153C r/w153A"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic13").ObjectFormat.EnableSuppress = False
            Case "17-Revised Return-139(5)"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic10").ObjectFormat.EnableSuppress = False
            Case "18-Response to Notice-u/s 139(9)"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic12").ObjectFormat.EnableSuppress = False
            Case "19-Modified Return-92CD"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic81").ObjectFormat.EnableSuppress = False
            Case "20-u/s 119(2)(b)"
                TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtPic15").ObjectFormat.EnableSuppress = False
        End Select
        ' For a non-negative value the sign object is suppressed. The start position 12 - length +
        ' 1 right-aligns the digits in 12 places; for example, "45000" has length 5, so it starts
        ' at 8 and fills positions 8 to 12.
        If Val(txtGrossTotalIncome.Text) >= 0 Then
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtSign1").ObjectFormat.EnableSuppress = True
            putValues(TPITRMod1.ReportToPreview, Replace(Val(txtGrossTotalIncome.Text), "-", ""), 12, "txtI", 12 - txtGrossTotalIncome.Text.Length + 1)
        Else
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtSign1").ObjectFormat.EnableSuppress = False
            putValues(TPITRMod1.ReportToPreview, Replace(Val(txtGrossTotalIncome.Text), "-", ""), 12, "txtI", 12 - txtGrossTotalIncome.Text.Length + 2)

        End If
        ' Deductions, and the tax amounts from txtNetTaxLiability on, are right-aligned in the
        ' same way but have no sign object or minus removal.
        putValues(TPITRMod1.ReportToPreview, Val(txtDeductionChapVIA.Text), 12, "txtJ", 12 - txtDeductionChapVIA.Text.Length + 1)
        If Val(txtBalanceTotalIncome.Text) >= 0 Then
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtSign2").ObjectFormat.EnableSuppress = True
            putValues(TPITRMod1.ReportToPreview, Replace(Val(txtBalanceTotalIncome.Text), "-", ""), 12, "txtK", 12 - txtBalanceTotalIncome.Text.Length + 1)
        Else
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtSign2").ObjectFormat.EnableSuppress = False
            putValues(TPITRMod1.ReportToPreview, Replace(Val(txtBalanceTotalIncome.Text), "-", ""), 12, "txtK", 12 - txtBalanceTotalIncome.Text.Length + 2)
        End If
        If Val(txtLossesOfCrYear.Text) >= 0 Then
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtSign3").ObjectFormat.EnableSuppress = True
            putValues(TPITRMod1.ReportToPreview, Replace(Val(txtLossesOfCrYear.Text), "-", ""), 12, "txtN", 12 - txtLossesOfCrYear.Text.Length + 1)
        Else
            TPITRMod1.ReportToPreview.ReportDefinition.ReportObjects("txtSign3").ObjectFormat.EnableSuppress = False
            putValues(TPITRMod1.ReportToPreview, Replace(Val(txtLossesOfCrYear.Text), "-", ""), 12, "txtN", 12 - txtLossesOfCrYear.Text.Length + 2)
        End If
        putValues(TPITRMod1.ReportToPreview, Val(txtNetTaxLiability.Text), 12, "txtO", 12 - txtNetTaxLiability.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtTotalInterest.Text), 12, "txtQ", 12 - txtTotalInterest.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtAggregateLiability.Text), 12, "txtR", 12 - txtAggregateLiability.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtAdvTaxPaid.Text), 12, "txtS", 12 - txtAdvTaxPaid.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtSATaxPaid.Text), 12, "txtT", 12 - txtSATaxPaid.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtTDSPaid.Text), 12, "txtU", 12 - txtTDSPaid.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtTCSPaid.Text), 12, "txtV", 12 - txtTCSPaid.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtTotalTaxesPaid.Text), 12, "txtW", 12 - txtTotalTaxesPaid.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtTaxPayable.Text), 12, "txtX", 12 - txtTaxPayable.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtRefund.Text), 12, "txtY", 12 - txtRefund.Text.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtGrossAgri.Text), 12, "txAA", 12 - txtGrossAgri.Text.Length + 1)
        ' This field holds total exempt income minus agricultural income. Its start position comes
        ' from the length of that computed number rather than from a text box. For example, 80000
        ' - 30000 = 50000, which has length 5 and so starts at 8.
        putValues(TPITRMod1.ReportToPreview, Val(txtISchEITotal.Text) - Val(txtGrossAgri.Text), 12, "txAB", 12 - (Val(txtISchEITotal.Text) - Val(txtGrossAgri.Text)).ToString.Length + 1)
        putValues(TPITRMod1.ReportToPreview, Val(txtISchEITotal.Text), 12, "txAC", 12 - txtISchEITotal.Text.Length + 1)
    End Sub
    ''' <summary>
    ''' Adds columns 2 to 4 of the fixed row 12 in the set-off grid. Rows added or moved above it
    ''' would shift which row is read.
    ''' </summary>
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value)
    End Sub
    ''' <summary>
    ''' Five handlers each recompute the same sum of six exempt-income fields, so a change to the
    ''' formula has to be repeated in every one of them.
    ''' </summary>
    Private Sub txtOtherExemptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)
    End Sub
    Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)
    End Sub
    Private Sub txtDividendExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)
    End Sub
    Private Sub txtLTCGExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTCGExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)
    End Sub
    Private Sub txtShareProfitFirm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShareProfitFirm.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)
    End Sub
End Class

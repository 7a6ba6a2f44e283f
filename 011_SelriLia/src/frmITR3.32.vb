' Keeps the income-tax return form's derived figures in step with what the user types, and fills a
' Crystal Reports acknowledgement from the same controls. Each handler recomputes totals from grid
' cells or text boxes and writes them into other text boxes, whose own TextChanged handlers then
' pass the values further along. For example, choosing a section in the special-income grid sets
' that row's rate, the grid's Change handler turns rates into per-row tax and totals, and the
' total boxes copy themselves onward. The form's controls hold all shared state, and
' ReportToPreview must already hold a loaded report before PopulateNonERetAck runs.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.Common
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Acts only when a section is picked in column 0 of a non-empty cell. The matched text sets a
    ''' whole-number rate, and column 1 receives it as a fraction.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp

        ' Starts at 0, so text that matches no Case writes 0 into column 1.
        Dim rate As Integer
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text

                    Case "111A (STCG on shares where STT paid)"

                        rate = 15

                    Case "115AD (STCG for FIIs on securities where STT not paid)"

                        rate = 30

                    Case "112 proviso (LTCG on listed securities/ units without indexation)"

                        rate = 10

                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"

                        rate = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        rate = 10

                    Case "115ACA (LTCG for an employee of specified company on GDR)"

                        rate = 10

                    Case "115AD (LTCG for FIIs on securities)"

                        rate = 10

                    Case "115E(b) - Income by way of long term capital gains"

                        rate = 10

                    Case "112 (LTCG on others)"

                        rate = 20

                    Case "115BBDA -Dividend income from domestic company"

                        rate = 10

                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"

                        rate = 30

                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"

                        rate = 10

                End Select
                ' In VB "/" divides as Double, so a rate of 15 becomes 0.15 rather than truncating
                ' to 0. The Change handler multiplies by this fraction.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = rate / 100
            End If
        End If
    End Sub
    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' A negative long-term figure counts as zero, but a negative short-term figure is kept.
        ' For example, STCG 1000 and LTCG -500 give 1000, while STCG -300 and LTCG 200 give -100.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub
    ''' <summary>
    ''' Copies the form's values onto report objects. Most calls pass a field width and a starting
    ''' position, and other calls unsuppress picture objects to mark choices.
    ''' </summary>
    Private Sub PopulateNonERetAck()
        ' Any failing step, such as a report object name the report lacks or an empty assessee
        ' table, is skipped and the remaining fields are still filled.
        On Error Resume Next
        ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic3").ObjectFormat.EnableSuppress = False
        putValues(ReportToPreview, txtFirstName.Text, 26, "txtF", 1)
        putValues(ReportToPreview, txtMiddleName.Text, 20, "txtM", 1)
        putValues(ReportToPreview, txtLastName.Text, 31, "txtL", 1)
        putValues(ReportToPreview, txtPAN.Text, 10, "txtP", 1)
        If cboSex.Text = "Male" Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("PicMale").ObjectFormat.EnableSuppress = False
        ElseIf cboSex.Text = "Female" Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("PicFemale").ObjectFormat.EnableSuppress = False
        End If

        ' The date is written only when it parses. The slashes are removed so only the digits are
        ' passed.
        If IsDate(mskDOB.Text) Then
            putValues(ReportToPreview, mskDOB.Text.Replace("/", ""), 8, "txtD", 1)
        End If


        Call SetCrText(ReportToPreview, "txtIncTaxWardCirlce", txtAssDesignation.Text)

        putValues(ReportToPreview, txtAddress1.Text, 24, "txtA", 1)
        putValues(ReportToPreview, txtAddress2.Text, 22, "txtB", 1)
        putValues(ReportToPreview, txtAddress3.Text, 18, "txtC", 1)
        ' Passes the same "txtC" prefix as the line above, starting at 19 instead of 1.
        putValues(ReportToPreview, txtAddress4.Text, 32, "txtC", 19)
        putValues(ReportToPreview, txtCity.Text, 14, "txtE", 1)
        putValues(ReportToPreview, cboState.Text, 24, "txtG", 1)
        putValues(ReportToPreview, cboCountry.Text, 12, "txtz", 1)
        Call SetCrText(ReportToPreview, "txtRecWiThanks", txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' Reads the first row of dtAssesseeInfo, so that table must already hold the assessee's
        ' record.
        Call SetCrText(ReportToPreview, "txtFileNo", dtAssesseeInfo.Rows(0).Item("File_No").ToString())
        putValues(ReportToPreview, txtPIN.Text, 9, "txtH", 1)
        ' Exactly one return-code picture is unsuppressed. Text matching no Case leaves all of
        ' them in their current state.
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic8").ObjectFormat.EnableSuppress = False

            Case "12-After due date-139(4)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic9").ObjectFormat.EnableSuppress = False

            Case "13-In Response to Notice-u/s 142(1)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic16").ObjectFormat.EnableSuppress = False

            Case "14-In Response to Notice-u/s 148"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic11").ObjectFormat.EnableSuppress = False

            Case "16-Response to Notice-u/s 153C r/w153A"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic13").ObjectFormat.EnableSuppress = False

            Case "17-Revised Return-139(5)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic10").ObjectFormat.EnableSuppress = False


            Case "18-Response to Notice-u/s 139(9)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic12").ObjectFormat.EnableSuppress = False
            Case "19-Modified Return-92CD"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic81").ObjectFormat.EnableSuppress = False
            Case "20-u/s 119(2)(b)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic15").ObjectFormat.EnableSuppress = False

        End Select

        ' A non-negative value hides the sign object. The start argument is 12 minus the text
        ' length plus 1, so "5000" gives 9.
        If Val(txtGrossTotalIncome.Text) >= 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign1").ObjectFormat.EnableSuppress = True
            putValues(ReportToPreview, Replace(Val(txtGrossTotalIncome.Text), "-", ""), 12, "txtI", 12 - (txtGrossTotalIncome.Text.Length) + 1)
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign1").ObjectFormat.EnableSuppress = False
            putValues(ReportToPreview, Replace(Val(txtGrossTotalIncome.Text), "-", ""), 12, "txtI", 12 - (txtGrossTotalIncome.Text.Length) + 2)
        End If
        ' The unsigned amounts that follow use the same 12 - length + 1 start, taken from the
        ' box's raw text rather than from the Val result.
        putValues(ReportToPreview, Val(txtDeductionChapVIA.Text), 12, "txtJ", 12 - (txtDeductionChapVIA.Text.Length) + 1)
        If Val(txtBalanceTotalIncome.Text) >= 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign2").ObjectFormat.EnableSuppress = True
            putValues(ReportToPreview, Replace(Val(txtBalanceTotalIncome.Text), "-", ""), 12, "txtK", 12 - (txtBalanceTotalIncome.Text.Length) + 1)
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign2").ObjectFormat.EnableSuppress = False
            putValues(ReportToPreview, Replace(Val(txtBalanceTotalIncome.Text), "-", ""), 12, "txtK", 12 - (txtBalanceTotalIncome.Text.Length) + 2)
        End If
        If Val(txtLossesOfCrYear.Text) >= 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign3").ObjectFormat.EnableSuppress = True
            putValues(ReportToPreview, Replace(Val(txtLossesOfCrYear.Text), "-", ""), 12, "txtN", 12 - (txtLossesOfCrYear.Text.Length) + 1)
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign3").ObjectFormat.EnableSuppress = False
            putValues(ReportToPreview, Replace(Val(txtLossesOfCrYear.Text), "-", ""), 12, "txtN", 12 - (txtLossesOfCrYear.Text.Length) + 2)
        End If

        putValues(ReportToPreview, Val(txtNetTaxLiability.Text), 12, "txtO", 12 - (txtNetTaxLiability.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTotalInterest.Text), 12, "txtQ", 12 - (txtTotalInterest.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtAggregateLiability.Text), 12, "txtR", 12 - (txtAggregateLiability.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtAdvTaxPaid.Text), 12, "txtS", 12 - (txtAdvTaxPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtSATaxPaid.Text), 12, "txtT", 12 - (txtSATaxPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTDSPaid.Text), 12, "txtU", 12 - (txtTDSPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTCSPaid.Text), 12, "txtV", 12 - (txtTCSPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTotalTaxesPaid.Text), 12, "txtW", 12 - (txtTotalTaxesPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTaxPayable.Text), 12, "txtX", 12 - (txtTaxPayable.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtRefund.Text), 12, "txtY", 12 - (txtRefund.Text.Length) + 1)

        'Schedule EI

        putValues(ReportToPreview, Val(txtGrossAgri.Text), 12, "txAA", 12 - (txtGrossAgri.Text.Length) + 1)
        ' No text box holds this difference, so its length comes from the computed number's
        ' string. For example, a total of 50000 and agricultural income of 20000 give 30000, whose
        ' length 5 yields a start of 8.
        putValues(ReportToPreview, Val(txtISchEITotal.Text) - Val(txtGrossAgri.Text), 12, "txAB", 12 - ((Val(txtISchEITotal.Text) - Val(txtGrossAgri.Text)).ToString().Length) + 1)
        putValues(ReportToPreview, Val(txtISchEITotal.Text), 12, "txAC", 12 - (txtISchEITotal.Text.Length) + 1)
    End Sub

    ''' <summary>
    ''' Recomputes the share and capital totals from columns 5 and 6 of every non-empty row.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        ' Clearing first makes Val read 0, so the loop sums from zero instead of adding onto the
        ' old totals.
        txtTotalAmtOfShare.Text = ""
        txtCapitalBalance.Text = ""
        For i As Int16 = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Value)
        Next i

    End Sub

    ''' <summary>
    ''' Derives two columns for each row and then sums all five columns into their total boxes.
    ''' </summary>
    Private Sub sprDetailsofInvfrmPartener_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDetailsofInvfrmPartener.Change
        txtTotalRemuneration.Text = ""
        txtTotalInterestReceived.Text = ""
        txtTotalFirmIncome.Text = ""
        txtTotalExpenses.Text = ""
        txtNetFirmIncome.Text = ""
        For i As Int16 = 0 To sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is remuneration plus interest, and column 5 is that sum minus column 4. For
            ' example, 40000 + 10000 gives 50000, and minus 5000 leaves 45000.
            sprDetailsofInvfrmPartener_Sheet1.Cells(i, 3).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 1).Value) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 2).Value)
            sprDetailsofInvfrmPartener_Sheet1.Cells(i, 5).Value = Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 3).Value) - Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 4).Value)
            ' Each total is re-read through Val and added to, so the boxes cleared above are the
            ' starting zeros.
            txtTotalRemuneration.Text = Val(txtTotalRemuneration.Text) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 1).Value)
            txtTotalInterestReceived.Text = Val(txtTotalInterestReceived.Text) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 2).Value)
            txtTotalFirmIncome.Text = Val(txtTotalFirmIncome.Text) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 3).Value)
            txtTotalExpenses.Text = Val(txtTotalExpenses.Text) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 4).Value)
            txtNetFirmIncome.Text = Val(txtNetFirmIncome.Text) + Val(sprDetailsofInvfrmPartener_Sheet1.Cells(i, 5).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Runs when either input changes. Writing the result fires txtNetTotalFromBP_TextChanged next.
    ''' </summary>
    Private Sub txtNetFirmIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetFirmIncome.TextChanged, txtDeduction35AC.TextChanged
        txtNetTotalFromBP.Text = Val(txtNetFirmIncome.Text) - Val(txtDeduction35AC.Text)
    End Sub

    ''' <summary>
    ''' Sends the business figure both to txtBPIncome and to the current-year set-off grid, placing
    ''' it by sign.
    ''' </summary>
    Private Sub txtNetTotalFromBP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetTotalFromBP.TextChanged
        txtBPIncome.Text = txtNetTotalFromBP.Text
        ' A loss goes into row 0, column 3 as a positive amount and clears row 3, column 1. For
        ' example, -2000 puts 2000 in the loss cell.
        If Val(txtNetTotalFromBP.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(-Val(txtNetTotalFromBP.Text))
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Text = ""

        Else
            ' A non-negative figure goes into row 3, column 1, and the loss cell is blanked, so
            ' only one of the two cells ever holds a value.
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = ""
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Text = txtNetTotalFromBP.Text

        End If


    End Sub

    ''' <summary>
    ''' Column 3 is income (column 2) times the fractional rate in column 1, rounded to a whole
    ''' number. For example, 100000 × 0.15 gives 15000. Both totals are rebuilt from every non-empty
    ''' row.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For r As Int32 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            sprIncChargebleIT3_Sheet1.Cells(r, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(r, 2).Value * sprIncChargebleIT3_Sheet1.Cells(r, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(r, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(r, 3).Value
        Next

    End Sub

    ''' <summary>
    ''' Copies the special-income total into two other boxes, and each of those may trigger its own
    ''' handlers.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
        txtSplIncome.Text = txtSchdSITotal.Text

    End Sub

    ''' <summary>
    ''' Sums row 10 of the losses grid, starting at column 2 so the first two columns are left out.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        ' Resets to 0 so the loop does not add onto the previous total.
        txtLossesOfCrYear.Text = (0)
        For i As Integer = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, i).Value)
        Next
    End Sub

    ''' <summary>
    ''' A negative total tax becomes 0 in txtSplRateTax.
    ''' </summary>
    Private Sub txtSITAXTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = IIf(Val(txtSITAXTotal.Text) < 0, 0, Val(txtSITAXTotal.Text))
    End Sub

    ''' <summary>
    ''' The relief box mirrors the total-income figure unchanged on every edit.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = txtTotIncDTANotAppl.Text
    End Sub
End Class

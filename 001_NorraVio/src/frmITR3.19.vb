' Handles the deductions and taxes-paid steps of a return-entry form. Each sprDeduction row holds
' a section code in column 0, a claimed amount in column 1 and an allowable amount in column 2.
' Change handlers group these rows into Part B, Part C and Part CA-and-D totals, and chained
' TextChanged handlers roll those into overall and VI-A totals. The 80D amounts sit in separate
' text boxes and are added on top of the grid sums. FillTaxDetails copies figures from the first
' row of dtTaxDetails and from database lookups into the tax, relief and interest fields, then
' picks a return code from the filing and due dates.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the raw ReturnFileOn text read in FillTaxDetails.
    ''' </summary>
    Dim strVerDate As String
    ''' <summary>
    ''' Scratch table that FillTaxDetails reuses, first for relief rows and then for interest rows.
    ''' </summary>
    Dim dt1 As DataTable


#Region "Step 1 : Personal Info"
#End Region

#Region "Step 2 : Income from Business/Profession etc"

#End Region

#Region "Step 3 : Deductions"
    ''' <summary>
    ''' Rebuilds the three part totals from scratch on every grid edit. Val turns blank or
    ''' non-numeric cells into 0, so such rows add nothing.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        ' The six boxes are zeroed before summing because the loop adds to their current text.
        ' Each assignment fires the part-total TextChanged handlers, so the overall totals are
        ' recomputed many times during one pass.
        txtPartBDeduction.Text = 0
        txtPartCDeduction.Text = 0
        txtPartCAandDDeduction.Text = 0
        txtPartBDeductionAllowable.Text = 0
        txtPartCDeductionAllowable.Text = 0
        txtPartCAandDDeductionAllowable.Text = 0
        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(i, 0).Text
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80CCG", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGC"
                    ' For example, rows 80C (claimed 150000, allowable 150000) and 80G (claimed
                    ' 10000, allowable 5000) give Part B 160000 claimed and 155000 allowable
                    ' before 80D is added.
                    txtPartBDeduction.Text = Val(txtPartBDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    txtPartBDeductionAllowable.Text = Val(txtPartBDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IBA", "80IC", "80JJA", "80JJAA", "80RRB", "80QQB"
                    txtPartCDeduction.Text = Val(txtPartCDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    txtPartCDeductionAllowable.Text = Val(txtPartCDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80TTA", "80U"
                    txtPartCAandDDeduction.Text = Val(txtPartCAandDDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
                    txtPartCAandDDeductionAllowable.Text = Val(txtPartCAandDDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            End Select
        Next
        ' The 80D codes chosen in the combo, such as 80DHealthInsurancePremium, match none of the
        ' cases above. 80D therefore reaches Part B only here: the claimed side adds the three 80D
        ' boxes, and the allowable side adds the capped 80D total.
        txtPartBDeduction.Text = Val(txtPartBDeduction.Text) + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        txtPartBDeductionAllowable.Text = Val(txtPartBDeductionAllowable.Text) + Val(txtTotal80DDeduction.Text)
    End Sub

    ''' <summary>
    ''' Sets a guidance note on the amount cell of the row whose section was just picked. Several
    ''' sections also pass their code, row and sheet to Set80ComboCellTypeText.
    ''' </summary>
    Private Sub sprDeduction_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        Select Case sprDeduction_Sheet1.Cells(e.Row, 0).Text
            Case "80CCG"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount"
            Case "80DHealthInsurancePremium"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)" & _
                    "      2. Individual + Parents = Maximum Rs. 30,000/-" & _
                    "      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-" & _
                    "        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                Call Set80ComboCellTypeText("80DHealthInsurancePremium", e.Row, sprDeduction_Sheet1)
            Case "80DMedicalExpenditure"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)" & _
                    "      2. Individual + Parents = Maximum Rs. 30,000/-" & _
                    "      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-" & _
                    "        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                Call Set80ComboCellTypeText("80DMedicalExpenditure", e.Row, sprDeduction_Sheet1)
            Case "80DPreventiveHealthCheckUp"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)" & _
                    "      2. Individual + Parents = Maximum Rs. 30,000/-" & _
                    "      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-" & _
                    "        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                Call Set80ComboCellTypeText("80DPreventiveHealthCheckUp", e.Row, sprDeduction_Sheet1)
            Case "80DD"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Call Set80ComboCellTypeText("80DD", e.Row, sprDeduction_Sheet1)
            Case "80DDB"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000"
                Call Set80ComboCellTypeText("80DDB", e.Row, sprDeduction_Sheet1)
            Case "80CCDEmployeeOrSE"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employees/Self Employed Contribution"
            Case "80CCDEmployer"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employers Contribution"
            Case "80U"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Call Set80ComboCellTypeText("80U", e.Row, sprDeduction_Sheet1)
            ' Clears the note so a note from a previously chosen section does not stay on the row.
            Case Else
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = ""
        End Select
    End Sub

    Private Sub sprDeduction_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        ' Stores this grid in activeSpread whenever it is clicked.
        activeSpread = sprDeduction
    End Sub

    ''' <summary>
    ''' Runs when any of the three 80D boxes changes. It totals every grid row regardless of
    ''' section, then adds 80D, and writes txtTotalDeduction directly. The value shown is the one
    ''' from whichever handler wrote that box last.
    ''' </summary>
    Private Sub txt80DHealth_TextChanged(sender As Object, e As EventArgs) Handles txt80DMedical.TextChanged, txt80DPreventive.TextChanged, txt80DHealth.TextChanged
        txtTotalDeductionAllowable.Text = 0
        txtTotalDeduction.Text = 0
        'Total Part VI-A Deduction Claimed
        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            txtTotalDeductionAllowable.Text = Val(txtTotalDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
        Next
        txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        txtTotalDeductionAllowable.Text = Val(txtTotalDeductionAllowable.Text) + Val(txtTotal80DDeduction.Text)
    End Sub

    Private Sub txtTotal80DDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80DDeduction.TextChanged
        ' Caps the 80D total at 60000. The assignment re-enters this handler once; on that pass
        ' Val equals the cap, so the recursion stops.
        If Val(txtTotal80DDeduction.Text) > 60000 Then txtTotal80DDeduction.Text = 60000
        ' The event arguments are unused by sprDeduction_Change, so passing Nothing simply reruns
        ' the part totals with the new allowable 80D figure.
        sprDeduction_Change(Nothing, Nothing)
    End Sub

    Private Sub txtPartBDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtPartCDeduction.TextChanged, txtPartBDeduction.TextChanged, txtPartCAandDDeduction.TextChanged
        ' Claimed total is the sum of the three parts, for example 160000 + 20000 + 10000 =
        ' 190000.
        txtTotalDeduction.Text = Val(txtPartBDeduction.Text) + Val(txtPartCDeduction.Text) + Val(txtPartCAandDDeduction.Text)
    End Sub

    Private Sub txtPartBDeductionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtPartCDeductionAllowable.TextChanged, txtPartBDeductionAllowable.TextChanged, txtPartCAandDDeductionAllowable.TextChanged
        txtDeductVIAI.Text = Val(txtPartBDeductionAllowable.Text) + Val(txtPartCAandDDeductionAllowable.Text)
        txtDeductVIAII.Text = Val(txtPartCDeductionAllowable.Text)
        txtTotalDeductionAllowable.Text = Val(txtPartBDeductionAllowable.Text) + Val(txtPartCDeductionAllowable.Text) + Val(txtPartCAandDDeductionAllowable.Text)
    End Sub

#End Region

#Region "Step4 : Taxes Paid"
    ' Data coming from DSC Utility
    Private Sub FillTaxDetails()
        ' The tax, relief and agriculture fields are filled only when a tax row exists. The
        ' interest block further down runs either way.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim ddltaxpayable As Double, ddlRegularTax As Double, ddlLtcgTax As Double
            ddltaxpayable = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString())
            ddlRegularTax = Val(dtTaxDetails.Rows(0)("RegularTax").ToString())
            ddlLtcgTax = Val(dtTaxDetails.Rows(0)("LTCGTax").ToString())
            'If taxable income is nill then no need to fill theTax Amounts
            If ddltaxpayable + ddlLtcgTax > 0 And Val(txtAggregateIncome.Text) > 0 Then
                ' When tax on total income is zero, the normal-rate and rebate boxes keep their
                ' current values. Otherwise the larger of the two figures wins: payable 5000 with
                ' regular 6000 gives 6000 plus the agriculture tax as rebate, and payable 7000
                ' with regular 6000 gives 7000.
                If ddltaxpayable = 0 Then

                ElseIf ddltaxpayable <= ddlRegularTax Then
                    txtNormalRateTax.Text = ddlRegularTax
                    txtRebate.Text = Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString())
                Else
                    txtNormalRateTax.Text = ddltaxpayable
                End If
            End If
            strsql = "select Tax from TaxDetailsOther where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY + "' and Description='Regular Income'"
            Dim ddlRelief As Double = Val(Getsqlvalue(strsql, Nothing).ToString())
            ' The Regular Income tax looked up above can override the choice just made. With no
            ' rebate it replaces the normal-rate tax outright. With a rebate but a zero lookup,
            ' both boxes are cleared.
            If Val(txtRebate.Text) = 0 Then
                txtNormalRateTax.Text = ddlRelief
            Else
                If ddlRelief = 0 And Val(txtRebate.Text) > 0 Then
                    txtNormalRateTax.Text = 0
                    txtRebate.Text = 0
                End If
            End If

            txtRebate87A.Text = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString())
            txtSurcharge.Text = Val(dtTaxDetails.Rows(0)("SurCharge").ToString())
            ' Called directly with no arguments so the dependent figures are refreshed once the
            ' rebate and surcharge have been set.
            txtTaxPybleOnRebate_TextChanged(Nothing, Nothing)
            ' Computed as 60% of the 115BBE income times 25%: 100000 gives 15000. Math.Round uses
            ' banker's rounding at exact halves by default.
            txtSurcharge25per.Text = Math.Round(Val(txtOS115BBE.Text) * 0.6 * 0.25)
            txtTaxPaid115JD.Text = Val(dtTaxDetails.Rows(0)("TaxCredit").ToString())
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString())
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0)("SAPaid").ToString())
            ' Self-assessment paid is the SAPaid amount plus TaxPaidBeforeSA, accumulated through
            ' the text box.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString())
            txtNetAgriIncome.Text = Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString())
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString())
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString())

            ' Relief rows are read only when the summary shows a positive relief. Only sections
            ' 89, 90 and 91 are used, and a later row for the same section overwrites an earlier
            ' one.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString()) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM)("Section").ToString() = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM)("Amount").ToString())
                        ElseIf dt1.Rows(intM)("Section").ToString() = "90" Then
                            txtRelief90.Text = Val(dt1.Rows(intM)("Amount").ToString())
                        ElseIf dt1.Rows(intM)("Section").ToString() = "91" Then
                            txtRelief91.Text = Val(dt1.Rows(intM)("Amount").ToString())
                        End If
                    Next
                End If
            End If
        End If
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' For each interest type, a Tic flag of 1 or more selects the user-entered amount;
        ' otherwise the system amount is used. The text is copied as-is, without Val.
        If dt1.Rows.Count > 0 Then
            If Val(dt1.Rows(0)("Int234ATic").ToString()) >= 1 Then
                txtInt234A.Text = dt1.Rows(0)("Int234AUser").ToString()
            Else
                txtInt234A.Text = dt1.Rows(0)("Int234ASystem").ToString()
            End If
            If Val(dt1.Rows(0)("Int234BTic").ToString()) >= 1 Then
                txtInt234B.Text = dt1.Rows(0)("Int234BUser").ToString()
            Else
                txtInt234B.Text = dt1.Rows(0)("Int234BSystem").ToString()
            End If
            If Val(dt1.Rows(0)("Int234CTic").ToString()) >= 1 Then
                txtInt234C.Text = dt1.Rows(0)("Int234CUser").ToString()
            Else
                txtInt234C.Text = dt1.Rows(0)("Int234CSystem").ToString()
            End If
            If Val(dt1.Rows(0)("Int234FTic").ToString()) >= 1 Then
                txtInt234F.Text = dt1.Rows(0)("Int234FUser").ToString()
            Else
                txtInt234F.Text = dt1.Rows(0)("Int234FSystem").ToString()
            End If
            strVerDate = dt1.Rows(0)("ReturnFileOn").ToString()
            ' A return code is chosen only for Original returns where both dates parse. CDate
            ' reads the date literals using the current culture's date order.
            If IsDate(dt1.Rows(0)("DueDate").ToString()) And IsDate(dt1.Rows(0)("ReturnFileOn").ToString()) And cboReturnType.Text = "Original" Then
                ' Index 0 is chosen in two cases: the due date equals the fixed due date and
                ' filing is no later than the fixed cutoff, or filing is on or before the due
                ' date. Any other case gets index 1.
                If CDate(dt1.Rows(0)("ReturnFileOn").ToString()) <= CDate("31/10/2018") And CDate(dt1.Rows(0)("DueDate").ToString()) = CDate("30/09/2018") Then
                    cboReturnCode.SelectedIndex = 0
                ElseIf CDate(dt1.Rows(0)("DueDate").ToString()) >= CDate(dt1.Rows(0)("ReturnFileOn").ToString()) Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If
        End If
        ' Called last, with no sender or arguments, so it sees every field filled above.
        Call sprSchAMTC16_Change(Nothing, Nothing)

    End Sub
#End Region

End Class

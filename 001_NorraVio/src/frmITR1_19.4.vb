' Loads a saved return for the assessee and assessment year in intAssesseeNo and strAY into this
' form's grids and text boxes. FillTDSTCSDetails sorts TDSDetails rows into four grids by
' description and type. FillDeductionDetails fills the deduction grid and the 80D boxes, pulling
' detail rows from Investment80CCE and Deduction80D, then trims amounts down to the stored total
' in dtTaxDetails. FillTaxDetails copies tax, payment, relief and interest figures and picks the
' return code from the filing and due dates. The methods share strsql and dt1 as scratch state,
' and the last two read the first row of dtTaxDetails, which must already be loaded.
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every tax deducted or collected record for the assessee and year, writes each one to
    ''' the next free row of one grid, and then invokes the four grids' change handlers.
    ''' </summary>
    Private Sub FillTDSTCSDetails()

        ' i, j, k and l are separate write cursors for the 16AB, 16A, TCS and 26QC grids, and all
        ' start at 0.
        Dim i, j, k, l As Integer
        Dim dtTDSTCS As New DataTable

        strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,TaxDeducted,AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTDSTCS = Connect.GetTable(strsql)

        If (dtTDSTCS.Rows.Count > 0) Then
            For m As Integer = 0 To dtTDSTCS.Rows.Count - 1

                ' All four grids are grown before the target grid is known. A grid not chosen for
                ' this record keeps a spare empty row at its cursor, and the next record routed to
                ' it fills that row.
                If (i >= sprTDS16AB_Sheet1.RowCount) Then sprTDS16AB_Sheet1.RowCount += 1
                If (j >= sprTDS16A_Sheet1.RowCount) Then sprTDS16A_Sheet1.RowCount += 1
                If (k >= sprTCS_Sheet1.RowCount) Then sprTCS_Sheet1.RowCount += 1
                If (l >= sprTDS26QC_Sheet1.RowCount) Then sprTDS26QC_Sheet1.RowCount += 1

                ' The order of the tests decides the grid. A "from Salary" description wins even
                ' when TDSTCS is "TCS", then come TCS, then the 194IB rent text, and every other
                ' record lands in the 16A grid.
                If (dtTDSTCS.Rows(m)("Description").ToString = "from Salary") Then
                    sprTDS16AB_Sheet1.Cells(i, 0).Text = dtTDSTCS.Rows(m)("DeductorTAN").ToString
                    sprTDS16AB_Sheet1.Cells(i, 1).Text = dtTDSTCS.Rows(m)("DeductorName").ToString
                    sprTDS16AB_Sheet1.Cells(i, 2).Text = dtTDSTCS.Rows(m)("AmountPaid").ToString
                    sprTDS16AB_Sheet1.Cells(i, 3).Text = dtTDSTCS.Rows(m)("TaxDeducted").ToString
                    i += 1
                ElseIf (dtTDSTCS.Rows(m)("TDSTCS").ToString = "TCS") Then
                    sprTCS_Sheet1.Cells(k, 0).Text = dtTDSTCS.Rows(m)("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(k, 1).Text = dtTDSTCS.Rows(m)("DeductorName").ToString
                    ' Val turns blank or non-numeric text into a number, so "" gives 0 and
                    ' "1500abc" gives 1500.
                    sprTCS_Sheet1.Cells(k, 2).Text = Val(dtTDSTCS.Rows(m)("AmountPaid").ToString)
                    sprTCS_Sheet1.Cells(k, 3).Text = dtTDSTCS.Rows(m)("DeductedYear").ToString
                    ' Tax and claimed amounts go into Value as numbers, while TAN, name and year
                    ' stay as Text.
                    sprTCS_Sheet1.Cells(k, 4).Value = Val(dtTDSTCS.Rows(m)("TaxDeducted").ToString)
                    sprTCS_Sheet1.Cells(k, 5).Value = Val(dtTDSTCS.Rows(m)("AmountClaimed").ToString)
                    k += 1
                ElseIf (dtTDSTCS.Rows(m)("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB") Then
                    sprTDS26QC_Sheet1.Cells(l, 0).Text = dtTDSTCS.Rows(m)("DeductorTAN").ToString
                    sprTDS26QC_Sheet1.Cells(l, 1).Text = dtTDSTCS.Rows(m)("DeductorName").ToString
                    sprTDS26QC_Sheet1.Cells(l, 2).Text = Val(dtTDSTCS.Rows(m)("AmountPaid").ToString)
                    sprTDS26QC_Sheet1.Cells(l, 3).Text = dtTDSTCS.Rows(m)("DeductedYear").ToString
                    sprTDS26QC_Sheet1.Cells(l, 4).Value = Val(dtTDSTCS.Rows(m)("TaxDeducted").ToString)
                    sprTDS26QC_Sheet1.Cells(l, 5).Value = Val(dtTDSTCS.Rows(m)("AmountClaimed").ToString)
                    l += 1
                Else
                    ' 16A rows copy TaxDeducted and AmountClaimed as raw text without Val, unlike
                    ' the TCS and 26QC grids.
                    sprTDS16A_Sheet1.Cells(j, 0).Text = dtTDSTCS.Rows(m)("DeductorTAN").ToString
                    sprTDS16A_Sheet1.Cells(j, 1).Text = dtTDSTCS.Rows(m)("DeductorName").ToString
                    sprTDS16A_Sheet1.Cells(j, 2).Text = Val(dtTDSTCS.Rows(m)("AmountPaid").ToString)
                    sprTDS16A_Sheet1.Cells(j, 3).Text = dtTDSTCS.Rows(m)("DeductedYear").ToString
                    sprTDS16A_Sheet1.Cells(j, 4).Text = dtTDSTCS.Rows(m)("TaxDeducted").ToString
                    sprTDS16A_Sheet1.Cells(j, 5).Text = dtTDSTCS.Rows(m)("AmountClaimed").ToString
                    j = j + 1
                End If
            Next
        End If

        ' The handlers are called directly with built event arguments pointing at row 0, column 0,
        ' so their edit-time logic runs once after the bulk fill. sprTDS26QC_Change gets Nothing
        ' for both arguments.
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS16AB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16AB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        sprTDS26QC_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Builds the deduction grid one row per stored section, and for 80CCE expands the row into 80C
    ''' and employee 80CCD(1) rows from the investment detail.
    ''' </summary>
    Private Sub FillDeductionDetails()
        ' Any runtime error jumps to ERR, where it is logged and reported, and Resume EXT leaves
        ' the sub with whatever was already filled.
        On Error GoTo ERR

        Dim lDeduc80C As Long = 0
        Dim lDeduc80CCD1A As Long = 0
        Dim i As Int16 = 0
        Dim lDeduc80CCDEmployer As Long = 0
        Dim lDeduc80CCDEmployee As Long = 0
        Dim dtitr As New DataTable
        Dim V As String = ""
        Dim J As Int16

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtitr = Connect.GetTable(strsql)

        If dtitr.Rows.Count > 0 Then
            For p As Integer = 0 To dtitr.Rows.Count - 1
                If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                ' The section key is the text before the first hyphen, trimmed, so "80D - Medical"
                ' gives "80D". Exact equality keeps "80D", "80DD" and "80DDB" apart.
                If (dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim = "80CCE") Then
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    V = "" : dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    If (dt1.Rows.Count > 0) Then
                        For intM = 0 To dt1.Rows.Count - 1
                            V = dt1.Rows(intM)("InvestmentDesc").ToString
                            ' Investment lines whose description contains "80CCD(1)" add to the
                            ' employee contribution, and all other lines add to 80C.
                            If (V.Contains("80CCD(1)")) Then lDeduc80CCDEmployee += Val(dt1.Rows(intM)("InvestmentAmt").ToString) _
                            Else lDeduc80C += Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                        Next
                    End If
                    sprDeduction_Sheet1.Cells(i, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(i, 1).Text = lDeduc80C
                    ' Column 1 keeps the gross 80C total and column 2 caps it at 150000, so 180000
                    ' gross shows 150000 deductible.
                    sprDeduction_Sheet1.Cells(i, 2).Text = IIf(lDeduc80C > 150000, 150000, lDeduc80C)
                    i = i + 1

                    ' The employee 80CCD(1) row is written only when that contribution is
                    ' positive.
                    If lDeduc80CCDEmployee > 0 Then
                        If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                        sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(i, 1).Text = lDeduc80CCDEmployee

                        ' The employee share gets only the room left under the same 150000 cap.
                        ' With 80C at 120000 and the employee at 50000, the room is 30000, so
                        ' 30000 is written. When 80C reaches 150000 the share becomes 0.
                        If (lDeduc80C < 150000) Then
                            lDeduc80CCDEmployee = If(lDeduc80CCDEmployee > (150000 - lDeduc80C), (150000 - lDeduc80C), lDeduc80CCDEmployee)
                        Else
                            lDeduc80CCDEmployee = 0
                        End If

                        sprDeduction_Sheet1.Cells(i, 2).Text = lDeduc80CCDEmployee
                        i = i + 1
                        If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                    End If
                ElseIf (dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim = "80D") Then
                    strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                    " and AY='" & strAY.ToString & "'"
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    If (dt1.Rows.Count > 0) Then
                        For intM = 0 To dt1.Rows.Count - 1
                            Select Case dt1.Rows(intM)("Desc80D").ToString
                                Case "Medical Expenditure"
                                    cbo80DMedical.Text = dt1.Rows(intM)("PremiumDesc").ToString
                                    txt80DMedical.Text = Val(dt1.Rows(intM)("PremiumAmt").ToString)
                                Case "Preventive Health CheckUp"
                                    cbo80DPreventive.Text = dt1.Rows(intM)("PremiumDesc").ToString
                                    txt80DPreventive.Text = Val(dt1.Rows(intM)("PremiumAmt").ToString)
                                ' Any Desc80D other than the two named kinds is shown in the
                                ' health insurance pair.
                                Case Else
                                    cbo80DHealth.Text = dt1.Rows(intM)("PremiumDesc").ToString
                                    txt80DHealth.Text = Val(dt1.Rows(intM)("PremiumAmt").ToString)
                            End Select
                        Next
                    End If
                    ' The 80D total comes from the Deduction row's DeductibleAmt, not from adding
                    ' up the three boxes.
                    txtTotal80DDeduction.Text = Val(dtitr.Rows(p)("DeductibleAmt").ToString)
                ElseIf (dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim = "80DD") Then
                    sprDeduction_Sheet1.Cells(i, 0).Text = "80DD"
                    sprDeduction_Sheet1.Cells(i, 1).Text = Val(dtitr.Rows(p)("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(i, 2).Text = Val(dtitr.Rows(p)("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80DD", i, sprDeduction_Sheet1)
                    ' DedOtherInfo of "False" or empty selects the ordinary disability text, and
                    ' any other value selects the severe one. 80U below follows the same rule.
                    sprDeduction_Sheet1.Cells(i, 3).Text = If(dtitr.Rows(p)("DedOtherInfo").ToString = "False" Or dtitr.Rows(p)("DedOtherInfo").ToString = "", "Dependent person with Disability", "Dependent person with Severe Disability")
                    i = i + 1
                    If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                ElseIf (dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim = "80DDB") Then
                    sprDeduction_Sheet1.Cells(i, 0).Text = "80DDB"
                    sprDeduction_Sheet1.Cells(i, 1).Text = Val(dtitr.Rows(p)("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(i, 2).Text = Val(dtitr.Rows(p)("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80DDB", i, sprDeduction_Sheet1)
                    ' For 80DDB, DedOtherInfo is shown exactly as stored.
                    sprDeduction_Sheet1.Cells(i, 3).Text = dtitr.Rows(p)("DedOtherInfo").ToString
                    i = i + 1
                    If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                ElseIf (dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim = "80U") Then
                    sprDeduction_Sheet1.Cells(i, 0).Text = "80U"
                    sprDeduction_Sheet1.Cells(i, 1).Text = Val(dtitr.Rows(p)("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(i, 2).Text = Val(dtitr.Rows(p)("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80U", i, sprDeduction_Sheet1)
                    sprDeduction_Sheet1.Cells(i, 3).Text = If(dtitr.Rows(p)("DedOtherInfo").ToString = "False" Or dtitr.Rows(p)("DedOtherInfo").ToString = "", "Self with disability", "Self with severe disability")
                    i = i + 1
                    If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                ElseIf (dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim = "80CCD(2)") Then
                    ' The stored key "80CCD(2)" is shown under the label "80CCDEmployer".
                    sprDeduction_Sheet1.Cells(i, 0).Text = "80CCDEmployer"
                    sprDeduction_Sheet1.Cells(i, 1).Text = dtitr.Rows(p)("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(i, 2).Text = dtitr.Rows(p)("DeductibleAmt").ToString
                    i = i + 1
                    If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                Else
                    ' Any other section uses its key as the label, and its amounts are copied as
                    ' raw text.
                    sprDeduction_Sheet1.Cells(i, 0).Text = dtitr.Rows(p)("Deduction").ToString.Split("-")(0).Trim
                    sprDeduction_Sheet1.Cells(i, 1).Text = dtitr.Rows(p)("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(i, 2).Text = dtitr.Rows(p)("DeductibleAmt").ToString
                    i = i + 1
                    If (i >= sprDeduction_Sheet1.RowCount) Then sprDeduction_Sheet1.RowCount += 1
                End If

            Next
        End If
        dtitr.Dispose()

        ' txtTotalDeduction is compared right after this call.
        sprDeduction_Change(Nothing, Nothing)

        ' When the form's total is above the stored DeductibleAmtTotal, that stored total is
        ' spread over the rows in order. Each row keeps what fits and the rest become 0. With a
        ' stored 200000 and rows of 150000 and 30000, 20000 is left for 80D. If 80D is 25000 it
        ' drops to 20000.
        If Val(txtTotalDeduction.Text) > Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString) Then
            Dim DeductionAmt As Double = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)
            For J = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                ' Once the remainder reaches 0, every later row passes this test and is set to 0.
                If Val(sprDeduction_Sheet1.Cells(J, 2).Value) >= DeductionAmt And DeductionAmt >= 0 Then
                    sprDeduction_Sheet1.Cells(J, 2).Value = DeductionAmt
                    DeductionAmt = 0
                Else
                    DeductionAmt = DeductionAmt - Val(sprDeduction_Sheet1.Cells(J, 2).Value)
                End If
            Next
            ' The 80D total is trimmed last with whatever remainder is left after the grid rows.
            If Val(txtTotal80DDeduction.Text) >= DeductionAmt And DeductionAmt >= 0 Then
                txtTotal80DDeduction.Text = DeductionAmt
                DeductionAmt = 0
            Else
                DeductionAmt = DeductionAmt - Val(txtTotal80DDeduction.Text)
            End If
        End If

        ' The handler runs again so that it sees the trimmed amounts.
        sprDeduction_Change(Nothing, Nothing)

EXT:
        Exit Sub
ERR:
        ClsError.LogError("frmITR1 - FillDeduction()")
        ClsError.ReportErrors()
        Resume EXT
    End Sub

    ''' <summary>
    ''' Fills tax, rebate, payment, relief and interest boxes from dtTaxDetails and the
    ''' InterestDetails table, and sets the return code.
    ''' </summary>
    Private Sub FillTaxDetails()
        On Error GoTo ERR

        ' With no tax row, the tax fields are skipped but the interest details are still loaded.
        If dtTaxDetails.Rows.Count > 0 Then
            txtTaxPayableIncome.Text = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
            txt87A.Text = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString)
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            ' The self-assessment box shows SAPaid plus TaxPaidBeforeSA, so 5000 and 2000 show as
            ' 7000.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            ' ReliefDetails is read only when the stored Relief is positive. Only section "89"
            ' rows are used, and the last one wins.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If (dt1.Rows.Count > 0) Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM)("Section").ToString = "89" Then txtRelief89.Text = Val(dt1.Rows(intM)("Amount").ToString)
                    Next
                End If
            End If
        End If

        ' Only the first InterestDetails row is used.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' A Tic flag of 1 or more selects the user-entered amount, and otherwise the system
            ' figure is shown. The same rule applies to 234B, 234C and 234F.
            If Val(dt1.Rows(0)("Int234ATic").ToString) >= 1 Then
                txtInterest234A.Text = dt1.Rows(0)("Int234AUser").ToString
            Else
                txtInterest234A.Text = dt1.Rows(0)("Int234ASystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234BTic").ToString) >= 1 Then
                txtInterest234B.Text = dt1.Rows(0)("Int234BUser").ToString
            Else
                txtInterest234B.Text = dt1.Rows(0)("Int234BSystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234CTic").ToString) >= 1 Then
                txtInterest234C.Text = dt1.Rows(0)("Int234CUser").ToString
            Else
                txtInterest234C.Text = dt1.Rows(0)("Int234CSystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234FTic").ToString) >= 1 Then
                txtInterest234F.Text = dt1.Rows(0)("Int234FUser").ToString
            Else
                txtInterest234F.Text = dt1.Rows(0)("Int234FSystem").ToString
            End If
            ' strVerDate is set from ReturnFileOn whether or not it parses as a date.
            strVerDate = dt1.Rows(0)("ReturnFileOn").ToString
            ' Return code index 0 is chosen when the return was filed on or before the due date,
            ' and 1 when it was filed later. If either date does not parse, the selection is left
            ' unchanged.
            If IsDate(dt1.Rows(0)("DueDate").ToString) And IsDate(dt1.Rows(0)("ReturnFileOn").ToString) Then
                If CDate(dt1.Rows(0)("DueDate").ToString) >= CDate(dt1.Rows(0)("ReturnFileOn").ToString) Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If
        End If

EXT:
        Exit Sub
ERR:
        ClsError.LogError("frmITR-1 - FillTaxDetails()")
        ClsError.ReportErrors()
        Resume EXT
    End Sub

End Class

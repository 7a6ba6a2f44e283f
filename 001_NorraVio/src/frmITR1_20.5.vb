' Loads one assessee's tax-deducted and tax-collected records and their chapter VI-A deduction
' records for the year in strAY into the form's spreadsheet grids and 80D controls.
' FillTDSTCSDetails sorts each TDSDetails row into one of four sheets, then calls those sheets'
' change handlers so logic tied to cell edits runs on the loaded data. FillDeductionDetails does
' the same for the Deduction table: it folds 80CCE investments into 80C and 80CCD(1) rows under a
' shared 150000 limit, trims deductible amounts to the total in dtTaxDetails, and copies rows to
' the Schedule DI grid when any deduction has an April-to-June 2020 amount. Both methods read
' intAssesseeNo and strAY, which must be set before either is called, and both overwrite the
' shared strsql field.
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub FillTDSTCSDetails()
        ' One counter per target sheet, each holding the next free row on that sheet; all start at
        ' 0 and move independently.
        Dim intRowDedu16AB, intRowDedu16A, intRowTCS, intRowDedu26QC As Integer
        Dim dt As New DataTable
        strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,TaxDeducted,AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For intRow As Integer = 0 To dt.Rows.Count - 1
                ' All four sheets are checked on every record, not just the one that receives it.
                ' A sheet grows only when its own counter has reached its row count, so if a sheet
                ' starts with 0 rows, the first record gives it one row, which stays blank unless
                ' a matching record arrives.
                If intRowDedu16AB >= sprTDS16AB_Sheet1.RowCount Then sprTDS16AB_Sheet1.RowCount += 1
                If intRowDedu16A >= sprTDS16A_Sheet1.RowCount Then sprTDS16A_Sheet1.RowCount += 1
                If intRowTCS >= sprTCS_Sheet1.RowCount Then sprTCS_Sheet1.RowCount += 1
                If intRowDedu26QC >= sprTDS26QC_Sheet1.RowCount Then sprTDS26QC_Sheet1.RowCount += 1
                ' The order of tests decides the target sheet. "from Salary" is checked first, so
                ' a salary row never goes to the TCS sheet whatever its TDSTCS value. Rent and
                ' house-property rows go to the 26QC sheet, and every other row falls through to
                ' the 16A sheet.
                If dt.Rows(intRow)("Description").ToString() = "from Salary" Then
                    sprTDS16AB_Sheet1.Cells(intRowDedu16AB, 0).Text = dt.Rows(intRow)("DeductorTAN").ToString()
                    sprTDS16AB_Sheet1.Cells(intRowDedu16AB, 1).Text = dt.Rows(intRow)("DeductorName").ToString()
                    sprTDS16AB_Sheet1.Cells(intRowDedu16AB, 2).Text = dt.Rows(intRow)("AmountPaid").ToString()
                    sprTDS16AB_Sheet1.Cells(intRowDedu16AB, 3).Text = dt.Rows(intRow)("TaxDeducted").ToString()
                    intRowDedu16AB += 1
                ElseIf dt.Rows(intRow)("TDSTCS").ToString() = "TCS" Then
                    sprTCS_Sheet1.Cells(intRowTCS, 0).Text = dt.Rows(intRow)("DeductorTAN").ToString()
                    sprTCS_Sheet1.Cells(intRowTCS, 1).Text = dt.Rows(intRow)("DeductorName").ToString()
                    ' Val reads the leading numeric part of the text and returns 0 when there is
                    ' none, so a blank or non-numeric amount shows as 0 rather than raising an
                    ' error.
                    sprTCS_Sheet1.Cells(intRowTCS, 2).Text = Val(dt.Rows(intRow)("AmountPaid").ToString())
                    sprTCS_Sheet1.Cells(intRowTCS, 3).Text = dt.Rows(intRow)("DeductedYear").ToString()
                    sprTCS_Sheet1.Cells(intRowTCS, 4).Value = Val(dt.Rows(intRow)("TaxDeducted").ToString())
                    sprTCS_Sheet1.Cells(intRowTCS, 5).Value = Val(dt.Rows(intRow)("AmountClaimed").ToString())
                    intRowTCS += 1
                ElseIf dt.Rows(intRow)("Description").ToString() = "Rent Paid by Ind/HUF u/s 194IB" Or dt.Rows(intRow)("Description").ToString() = "from House Property" Then


                    sprTDS26QC_Sheet1.Cells(intRowDedu26QC, 0).Text = dt.Rows(intRow)("DeductorTAN").ToString()
                    ' Column 1 of the 26QC sheet is not written here, and the remaining fields sit
                    ' one column further right than on the TCS sheet.
                    sprTDS26QC_Sheet1.Cells(intRowDedu26QC, 2).Text = dt.Rows(intRow)("DeductorName").ToString()
                    sprTDS26QC_Sheet1.Cells(intRowDedu26QC, 3).Text = Val(dt.Rows(intRow)("AmountPaid").ToString())
                    sprTDS26QC_Sheet1.Cells(intRowDedu26QC, 4).Text = dt.Rows(intRow)("DeductedYear").ToString()
                    sprTDS26QC_Sheet1.Cells(intRowDedu26QC, 5).Value = Val(dt.Rows(intRow)("TaxDeducted").ToString())
                    sprTDS26QC_Sheet1.Cells(intRowDedu26QC, 6).Value = Val(dt.Rows(intRow)("AmountClaimed").ToString())
                    intRowDedu26QC += 1
                Else
                    sprTDS16A_Sheet1.Cells(intRowDedu16A, 0).Text = dt.Rows(intRow)("DeductorTAN").ToString()
                    sprTDS16A_Sheet1.Cells(intRowDedu16A, 1).Text = dt.Rows(intRow)("DeductorName").ToString()
                    sprTDS16A_Sheet1.Cells(intRowDedu16A, 2).Text = Val(dt.Rows(intRow)("AmountPaid").ToString())
                    sprTDS16A_Sheet1.Cells(intRowDedu16A, 3).Text = dt.Rows(intRow)("DeductedYear").ToString()
                    sprTDS16A_Sheet1.Cells(intRowDedu16A, 4).Text = dt.Rows(intRow)("TaxDeducted").ToString()
                    sprTDS16A_Sheet1.Cells(intRowDedu16A, 5).Text = dt.Rows(intRow)("AmountClaimed").ToString()
                    intRowDedu16A += 1
                End If
            Next
        End If

        ' The handlers are invoked directly with a synthetic event at row 0, column 0, as if the
        ' user had edited that cell. The 26QC handler is given Nothing for both arguments instead.
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS16AB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16AB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

        sprTDS26QC_Change(Nothing, Nothing)

    End Sub

    Private Sub FillDeductionDetails()
        ' Any runtime error jumps to ErrHandler, which logs and leaves the method, so grids filled
        ' before the failure keep their partial contents.
        On Error GoTo ErrHandler
        ' m_sum80C totals 80CCE investments that are not 80CCD(1); m_sum80CCD2 totals those whose
        ' description contains "80CCD(1)". Both are Long, so Val results are rounded when added.
        Dim m_sum80C As Long = 0
        Dim m_sum80CCD2 As Long = 0
        ' rowDed is the next row to write on sprDeduction. Each branch below advances it and keeps
        ' one spare row after it.
        Dim rowDed As Short = 0
        ' chkFlag becomes True if any deduction row has a positive April-to-June 2020 amount,
        ' which decides whether Schedule DI is filled. chkFor80D records whether an 80D row was
        ' seen.
        Dim chkFlag As Boolean = False
        Dim chkFor80D As Boolean = False

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        Dim dtDeduction As DataTable = Connect.GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            For intRow As Integer = 0 To dtDeduction.Rows.Count - 1
                If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                ' The deduction code is the text before the first hyphen, trimmed; for example
                ' "80DD - xyz" gives "80DD". Every branch below compares against this parsed code.
                If dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80CCE" Then
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"


                    ' dt1 is a form-level table that is replaced on each 80CCE row.
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    Dim Desc As String = ""
                    If dt1.Rows.Count > 0 Then
                        For intM = 0 To dt1.Rows.Count - 1
                            Desc = dt1.Rows(intM)("InvestmentDesc").ToString()

                            ' Each investment row counts toward exactly one of the two sums,
                            ' depending only on whether its description contains "80CCD(1)".
                            If Desc.Contains("80CCD(1)") Then

                                m_sum80CCD2 = m_sum80CCD2 + Val(dt1.Rows(intM)("InvestmentAmt").ToString())
                            Else
                                m_sum80C = m_sum80C + Val(dt1.Rows(intM)("InvestmentAmt").ToString())
                            End If

                        Next
                    End If

                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = m_sum80C
                    ' The deductible column is capped at 150000. For example, a gross of 180000
                    ' shows 150000, while 90000 shows 90000.
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = IIf(m_sum80C > 150000, 150000, m_sum80C)
                    rowDed = rowDed + 1

                    ' The employee/self-employed 80CCD row is written only when some 80CCD(1)
                    ' investment exists.
                    If m_sum80CCD2 > 0 Then

                        If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                        sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80CCDEmployeeOrSE"
                        ' The gross column gets the uncapped sum before m_sum80CCD2 is overwritten
                        ' with its capped value below.
                        sprDeduction_Sheet1.Cells(rowDed, 1).Text = m_sum80CCD2
                        ' 80CCD(1) may use only the headroom left under the same 150000 limit
                        ' after 80C. With 80C at 120000 and 80CCD(1) at 50000, the deductible is
                        ' 30000; with 80C at 160000, it is 0.
                        If m_sum80C >= 150000 Then
                            m_sum80CCD2 = 0
                        Else
                            m_sum80CCD2 = If(m_sum80CCD2 > 150000 - m_sum80C, 150000 - m_sum80C, m_sum80CCD2)
                        End If


                        sprDeduction_Sheet1.Cells(rowDed, 2).Text = m_sum80CCD2
                        rowDed = rowDed + 1
                        If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    End If
                ElseIf dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80D" Then
                    chkFor80D = True
                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80D"
                    ' For 80D, both the gross and deductible columns take DeductibleAmt.
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = dtDeduction.Rows(intRow)("DeductibleAmt").ToString()
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = dtDeduction.Rows(intRow)("DeductibleAmt").ToString()

                    rowDed = rowDed + 1
                    If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1

                    ' Premium details are loaded into separate text boxes and combos keyed by
                    ' Desc80D. Keys not listed in the Select Case are ignored, and if several rows
                    ' share a key, the last one wins.
                    strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString() & "'"
                    Dim dt As DataTable = Connect.GetTable(strsql)

                    For i1 As Short = 0 To dt.Rows.Count - 1
                        Select Case dt.Rows(i1)("Desc80D")
                            Case "SeniorCitizenFlag"
                                cboSeniorCitizenFlag.Text = dt.Rows(i1)("PremiumDesc")
                            Case "ParentsSeniorCitizenFlag"
                                cboParentsSeniorCitizenFlag.Text = dt.Rows(i1)("PremiumDesc")
                            Case "SelfAndFamily"
                                txtSelfAndFamily.Text = dt.Rows(i1)("PremiumAmt")
                            Case "SelfFamilyHI"
                                txtHealthInsPremSlfFam.Text = dt.Rows(i1)("PremiumAmt")
                            Case "SelfFamilyPHC"
                                txtPrevHlthChckUpSlfFam.Text = dt.Rows(i1)("PremiumAmt")
                            Case "SelfFamilySen"
                                txtSelfAndFamilySeniorCitizen.Text = dt.Rows(i1)("PremiumAmt")
                            Case "SelfFamilySenHI"
                                txtHlthInsPremSlfFamSrCtzn.Text = dt.Rows(i1)("PremiumAmt")
                            Case "SelfFamilySenPHC"
                                txtPrevHlthChckUpSlfFamSrCtzn.Text = dt.Rows(i1)("PremiumAmt")
                            Case "SelfFamilySenME"
                                txtMedicalExpSlfFamSrCtzn.Text = dt.Rows(i1)("PremiumAmt")
                            Case "Perent"
                                txtParents.Text = dt.Rows(i1)("PremiumAmt")
                            Case "PerentHI"
                                txtHlthInsPremParents.Text = dt.Rows(i1)("PremiumAmt")
                            Case "PerentPHC"
                                txtPrevHlthChckUpParents.Text = dt.Rows(i1)("PremiumAmt")
                            Case "PerentSen"
                                txtParentsSeniorCitizen.Text = dt.Rows(i1)("PremiumAmt")
                            Case "PerentSenHI"
                                txtHlthInsPremParentsSrCtzn.Text = dt.Rows(i1)("PremiumAmt")
                            Case "PerentSenPHC"
                                txtPrevHlthChckUpParentsSrCtzn.Text = dt.Rows(i1)("PremiumAmt")
                            Case "PerentSenME"
                                txtMedicalExpParentsSrCtzn.Text = dt.Rows(i1)("PremiumAmt")
                        End Select
                    Next
                    dt.Dispose()
                ElseIf dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80DD" Then
                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80DD"
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = Val(dtDeduction.Rows(intRow)("DedGrossAmt").ToString())
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = Val(dtDeduction.Rows(intRow)("DeductibleAmt").ToString())
                    Set80ComboCellTypeText("80DD", rowDed, sprDeduction_Sheet1)
                    ' A DedOtherInfo value of "False" or empty maps to the ordinary-disability
                    ' wording; any other value maps to the severe wording.
                    sprDeduction_Sheet1.Cells(rowDed, 3).Text = If(dtDeduction.Rows(intRow)("DedOtherInfo").ToString() = "False" Or dtDeduction.Rows(intRow)("DedOtherInfo").ToString() = "", "Dependent person with Disability", "Dependent person with Severe Disability")
                    rowDed = rowDed + 1
                    If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                ElseIf dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80DDB" Then
                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80DDB"
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = Val(dtDeduction.Rows(intRow)("DedGrossAmt").ToString())
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = Val(dtDeduction.Rows(intRow)("DeductibleAmt").ToString())
                    Set80ComboCellTypeText("80DDB", rowDed, sprDeduction_Sheet1)
                    ' Unlike 80DD and 80U, the 80DDB row copies DedOtherInfo into column 3
                    ' unchanged.
                    sprDeduction_Sheet1.Cells(rowDed, 3).Text = dtDeduction.Rows(intRow)("DedOtherInfo").ToString()
                    rowDed = rowDed + 1
                    If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                ElseIf dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80U" Then
                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80U"
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = Val(dtDeduction.Rows(intRow)("DedGrossAmt").ToString())
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = Val(dtDeduction.Rows(intRow)("DeductibleAmt").ToString())
                    Set80ComboCellTypeText("80U", rowDed, sprDeduction_Sheet1)
                    sprDeduction_Sheet1.Cells(rowDed, 3).Text = If(dtDeduction.Rows(intRow)("DedOtherInfo").ToString() = "False" Or dtDeduction.Rows(intRow)("DedOtherInfo").ToString() = "", "Self with disability", "Self with severe disability")
                    rowDed = rowDed + 1
                    If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                ElseIf dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80CCD(2)" Then
                    ' 80CCD(2) is shown under the label "80CCDEmployer". The Schedule DI lookup
                    ' below matches on that label to find the source row.
                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = "80CCDEmployer"
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = dtDeduction.Rows(intRow)("DedGrossAmt").ToString()
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = dtDeduction.Rows(intRow)("DeductibleAmt").ToString()
                    rowDed = rowDed + 1
                    If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                Else
                    ' Any other code is written exactly as parsed, with its amounts as text.
                    sprDeduction_Sheet1.Cells(rowDed, 0).Text = dtDeduction.Rows(intRow)("Deduction").ToString().Split("-").ElementAt(0).Trim()
                    sprDeduction_Sheet1.Cells(rowDed, 1).Text = dtDeduction.Rows(intRow)("DedGrossAmt").ToString()
                    sprDeduction_Sheet1.Cells(rowDed, 2).Text = dtDeduction.Rows(intRow)("DeductibleAmt").ToString()
                    rowDed = rowDed + 1
                    If rowDed >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1

                End If
                ' This check runs for every deduction row, whichever branch handled it.
                If Val(dtDeduction.Rows(intRow)("DedBetweenAprtoJun2020").ToString()) > 0.0 Then
                    chkFlag = True

                End If


            Next
        End If

        ' The handler is called with Nothing for both arguments before txtTotalDeduction is read
        ' below.
        sprDeduction_Change(Nothing, Nothing)

        'allocate the deductible amt as per the total deducible amt tax details(total 80 c,80D,80CCD2 dection should not be greater than tax detail tab deduction number)
        If Val(txtTotalDeduction.Text) > Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString()) Then
            Dim TotalDed As Double = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString())
            For intRow As Short = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= TotalDed And TotalDed >= 0 Then
                    sprDeduction_Sheet1.Cells(intRow, 2).Value = TotalDed
                    TotalDed = 0
                Else
                    TotalDed = TotalDed - Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                End If

            Next

        End If
        ' The handler is called again so that whatever it derives from the grid reflects the
        ' capped amounts.
        sprDeduction_Change(Nothing, Nothing)

        If chkFlag = True Then
            cboDepPayInvClmUndDednVIA.Text = "Yes"
            For intRow As Short = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                ' These three codes are left out of Schedule DI. The same row index is used on
                ' both sheets, so a skipped row leaves the matching Schedule DI row unwritten.
                If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" Or sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" Or sprDeduction_Sheet1.Cells(intRow, 0).Text = "80U" Then
                    Continue For
                End If
                ' The sheet grows once intRow reaches its last row, so a spare row always remains.
                ' For example, with RowCount 3 and intRow 2, it grows to 4.
                If intRow >= sprSchDI_Sheet1.RowCount - 1 Then sprSchDI_Sheet1.RowCount += 1
                sprSchDI_Sheet1.Cells(intRow, 0).Text = sprDeduction_Sheet1.Cells(intRow, 0).Text
                sprSchDI_Sheet1.Cells(intRow, 1).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                ' For each grid row, the source Deduction row is found again to fetch its
                ' April-to-June amount. 80C matches 80CCE, 80CCDEmployer matches 80CCD(2), and any
                ' other label must equal the parsed code. If several source rows match, the last
                ' one's value remains.
                For intRow1 As Short = 0 To dtDeduction.Rows.Count - 1
                    If dtDeduction.Rows(intRow1)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80CCE" And sprSchDI_Sheet1.Cells(intRow, 0).Text = "80C" Then
                        sprSchDI_Sheet1.Cells(intRow, 2).Text = dtDeduction.Rows(intRow1)("DedBetweenAprtoJun2020").ToString()
                    ElseIf dtDeduction.Rows(intRow1)("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80CCD(2)" And sprSchDI_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer" Then
                        sprSchDI_Sheet1.Cells(intRow, 2).Text = dtDeduction.Rows(intRow1)("DedBetweenAprtoJun2020").ToString()
                    ElseIf sprSchDI_Sheet1.Cells(intRow, 0).Text = dtDeduction.Rows(intRow1)("Deduction").ToString().Split("-").ElementAt(0).Trim() Then
                        sprSchDI_Sheet1.Cells(intRow, 2).Text = dtDeduction.Rows(intRow1)("DedBetweenAprtoJun2020").ToString()
                    End If
                Next
            Next
        Else
            cboDepPayInvClmUndDednVIA.Text = "No"
        End If
        sprSchDI_Change(Nothing, Nothing)
        dtDeduction.Dispose()
        If chkFor80D = False Then
            ' When no 80D row exists, both senior-citizen combos are set to index 2.
            cboSeniorCitizenFlag.SelectedIndex = 2
            cboParentsSeniorCitizenFlag.SelectedIndex = 2
        End If

' This is the normal exit. ErrHandler resumes here after logging, so both paths leave through Exit
' Sub.
ExitHere:
        Exit Sub
ErrHandler:
        ' The log text names the form and routine where the error occurred; ReportErrors is then
        ' called before control resumes at ExitHere.
        ClsError.LogError("frmITR1 - FillDeduction()")
        ClsError.ReportErrors()
        Resume ExitHere
    End Sub

End Class

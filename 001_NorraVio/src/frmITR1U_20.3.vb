' Loads an assessee's tax-deducted and tax-collected entries and deduction claims for the current
' assessment year into the form's spreadsheet grids and text boxes. Both routines build SQL from
' the shared intAssesseeNo and strAY fields and fetch a DataTable through Connect.GetTable. They
' write rows using running counters and grow each grid one row at a time. After filling, each
' routine calls the grids' Change handlers directly so they run over the loaded cells.
' FillDeductionDetails also reads dtTaxDetails row 0, so that table must already hold a row when
' it is called.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Xml.XPath
Imports System.Data.OleDb

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorts every TDSDetails row for the assessee and year into one of four grids (16AB, TCS,
    ''' 26QC, 16A), each filled from its own row counter.
    ''' </summary>
    Private Sub FillTDSTCSDetails()
        ' Each counter starts at zero and always points at the next free row of its grid, so rows
        ' land contiguously from the top.
        Dim r16AB, r16, rTCS, r26QC As Integer
        Dim dtTDS As New DataTable

        strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,TaxDeducted,AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        dtTDS = Connect.GetTable(strsql)
        If dtTDS.Rows.Count > 0 Then
            For i As Integer = 0 To dtTDS.Rows.Count - 1

                ' All four grids are checked on every pass, but a grid grows only when its counter
                ' has reached its RowCount, so each grid keeps at most one spare row at its
                ' counter.
                If r16AB >= sprTDS16AB_Sheet1.RowCount Then sprTDS16AB_Sheet1.RowCount += 1
                If r16 >= sprTDS16A_Sheet1.RowCount Then sprTDS16A_Sheet1.RowCount += 1
                If rTCS >= sprTCS_Sheet1.RowCount Then sprTCS_Sheet1.RowCount += 1
                If r26QC >= sprTDS26QC_Sheet1.RowCount Then sprTDS26QC_Sheet1.RowCount += 1

                ' Order matters: a "from Salary" description goes to 16AB even if TDSTCS is "TCS".
                ' Only non-salary rows are tested for TCS, then for the two rent/house-property
                ' descriptions, and anything else falls to 16A.
                If dtTDS.Rows(i).Item("Description").ToString = "from Salary" Then
                    sprTDS16AB_Sheet1.Cells(r16AB, 0).Text = dtTDS.Rows(i).Item("DeductorTAN").ToString
                    sprTDS16AB_Sheet1.Cells(r16AB, 1).Text = dtTDS.Rows(i).Item("DeductorName").ToString
                    sprTDS16AB_Sheet1.Cells(r16AB, 2).Text = dtTDS.Rows(i).Item("AmountPaid").ToString
                    sprTDS16AB_Sheet1.Cells(r16AB, 3).Text = dtTDS.Rows(i).Item("TaxDeducted").ToString
                    r16AB += 1
                ElseIf dtTDS.Rows(i).Item("TDSTCS").ToString = "TCS" Then
                    sprTCS_Sheet1.Cells(rTCS, 0).Text = dtTDS.Rows(i).Item("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(rTCS, 1).Text = dtTDS.Rows(i).Item("DeductorName").ToString
                    sprTCS_Sheet1.Cells(rTCS, 2).Text = Val(dtTDS.Rows(i).Item("AmountPaid").ToString)
                    sprTCS_Sheet1.Cells(rTCS, 3).Text = dtTDS.Rows(i).Item("DeductedYear").ToString
                    sprTCS_Sheet1.Cells(rTCS, 4).Value = Val(dtTDS.Rows(i).Item("TaxDeducted").ToString)
                    sprTCS_Sheet1.Cells(rTCS, 5).Value = Val(dtTDS.Rows(i).Item("AmountClaimed").ToString)
                    rTCS += 1
                ElseIf dtTDS.Rows(i).Item("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Or dtTDS.Rows(i).Item("Description").ToString = "from House Property" Then
                    ' Column 1 of the 26QC grid is not written here; the name goes to column 2 and
                    ' the amounts shift one column right compared with the TCS grid.
                    sprTDS26QC_Sheet1.Cells(r26QC, 0).Text = dtTDS.Rows(i).Item("DeductorTAN").ToString
                    sprTDS26QC_Sheet1.Cells(r26QC, 2).Text = dtTDS.Rows(i).Item("DeductorName").ToString
                    sprTDS26QC_Sheet1.Cells(r26QC, 3).Text = Val(dtTDS.Rows(i).Item("AmountPaid").ToString)
                    sprTDS26QC_Sheet1.Cells(r26QC, 4).Text = dtTDS.Rows(i).Item("DeductedYear").ToString
                    sprTDS26QC_Sheet1.Cells(r26QC, 5).Value = Val(dtTDS.Rows(i).Item("TaxDeducted").ToString)
                    sprTDS26QC_Sheet1.Cells(r26QC, 6).Value = Val(dtTDS.Rows(i).Item("AmountClaimed").ToString)
                    r26QC += 1
                Else
                    ' Default bucket: any row that is not salary, TCS or rent/house property is
                    ' shown in the 16A grid.
                    sprTDS16A_Sheet1.Cells(r16, 0).Text = dtTDS.Rows(i).Item("DeductorTAN").ToString
                    sprTDS16A_Sheet1.Cells(r16, 1).Text = dtTDS.Rows(i).Item("DeductorName").ToString
                    sprTDS16A_Sheet1.Cells(r16, 2).Text = Val(dtTDS.Rows(i).Item("AmountPaid").ToString)
                    sprTDS16A_Sheet1.Cells(r16, 3).Text = dtTDS.Rows(i).Item("DeductedYear").ToString
                    sprTDS16A_Sheet1.Cells(r16, 4).Text = dtTDS.Rows(i).Item("TaxDeducted").ToString
                    sprTDS16A_Sheet1.Cells(r16, 5).Text = dtTDS.Rows(i).Item("AmountClaimed").ToString
                    r16 += 1
                End If

            Next
        End If

        ' The Change handlers are invoked with a new SpreadView and cell (0,0) as synthetic event
        ' data, so they must not depend on which cell actually changed.
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS16AB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16AB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ' The 26QC handler is called with Nothing for both sender and args, so it has to work
        ' without event data.
        sprTDS26QC_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Fills the deduction grid from the Deduction table and caps its rows against
    ''' DeductibleAmtTotal. It loads the 80D premium detail controls and, when any April–June 2020
    ''' amount exists, copies the rows into the sprSchDI grid.
    ''' </summary>
    Private Sub FillDeductionDetails()
        ' Any runtime error jumps to L1, which logs and reports it and then leaves the method, so
        ' the remaining steps are skipped.
        On Error GoTo L1

        Dim iTot80C As Long = 0
        Dim iTot80CCD As Long = 0
        ' Next free row in sprDeduction_Sheet1; each branch increments it after writing and then
        ' makes sure a row exists at the new index.
        Dim rCount As Short = 0
        ' bAprToJune2020 becomes True if any Deduction row has a positive DedBetweenAprtoJun2020.
        ' bBlnFilled80D records whether an 80D row was seen so the flag combos can get a default.
        Dim bAprToJune2020 As Boolean = False
        Dim bBlnFilled80D As Boolean = False

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        Dim dtDeduction As DataTable = Connect.GetTable(strsql)

        If dtDeduction.Rows.Count > 0 Then
            For ii As Integer = 0 To dtDeduction.Rows.Count - 1


                If rCount >= sprDeduction_Sheet1.RowCount Then
                    sprDeduction_Sheet1.RowCount += 1
                End If

                ' The section key is the text before the first hyphen, trimmed; e.g. "80D -
                ' Medical" gives "80D".
                If dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCE" Then

                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    Dim Section1 As String = ""

                    If dt1.Rows.Count > 0 Then
                        ' Investments whose description contains "80CCD(1)" are totalled
                        ' separately from all other 80CCE investments, which count toward 80C.
                        For intM = 0 To dt1.Rows.Count - 1
                            Section1 = dt1.Rows.Item(intM)("InvestmentDesc").ToString
                            If Section1.Contains("80CCD(1)") Then
                                iTot80CCD = iTot80CCD + Val(dt1.Rows.Item(intM)("InvestmentAmt").ToString)
                            Else
                                iTot80C = iTot80C + Val(dt1.Rows.Item(intM)("InvestmentAmt").ToString)
                            End If
                        Next
                    End If
                    sprDeduction_Sheet1.Cells(rCount, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = iTot80C
                    ' The 80C deductible is capped at 150000; e.g. a total of 160000 shows 160000
                    ' as gross and 150000 as deductible.
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = IIf(iTot80C > 150000, 150000, iTot80C)
                    rCount += 1
                    If iTot80CCD > 0 Then
                        If rCount >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If

                        sprDeduction_Sheet1.Cells(rCount, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(rCount, 1).Text = iTot80CCD
                        ' 80CCD(1) may only use what remains of the 150000 limit after 80C. E.g.
                        ' 80C 120000 with 80CCD 50000 allows 30000; 80C of 150000 or more allows
                        ' 0.
                        If iTot80C >= 150000 Then
                            iTot80CCD = 0
                        Else
                            iTot80CCD = If(iTot80CCD > (150000 - iTot80C), (150000 - iTot80C), iTot80CCD)
                        End If
                        sprDeduction_Sheet1.Cells(rCount, 2).Text = iTot80CCD
                        rCount += 1
                        If rCount >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If

                ElseIf dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80D" Then
                    ' Marks that 80D was loaded, so the default combo selection at the end is not
                    ' applied.
                    bBlnFilled80D = True

                    sprDeduction_Sheet1.Cells(rCount, 0).Text = "80D"
                    ' For 80D the stored deductible amount is shown as both the gross and the
                    ' deductible value.
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = dtDeduction.Rows(ii).Item("DeductibleAmt").ToString
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = dtDeduction.Rows(ii).Item("DeductibleAmt").ToString
                    rCount += 1
                    If rCount >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                    Dim dt80D As DataTable
                    strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dt80D = Connect.GetTable(strsql)

                    Dim PremType As Object
                    ' Each Deduction80D row is matched on Desc80D to one combo or text box;
                    ' unmatched keys are ignored, and for repeated keys the last row wins.
                    For ia As Short = 0 To dt80D.Rows.Count - 1

                        PremType = dt80D.Rows(ia).Item("Desc80D")

                        If PremType = "SeniorCitizenFlag" Then
                            cboSeniorCitizenFlag.Text = dt80D.Rows(ia).Item("PremiumDesc")
                        ElseIf PremType = "ParentsSeniorCitizenFlag" Then
                            cboParentsSeniorCitizenFlag.Text = dt80D.Rows(ia).Item("PremiumDesc")

                        ElseIf PremType = "SelfAndFamily" Then
                            txtSelfAndFamily.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "SelfFamilyHI" Then
                            txtHealthInsPremSlfFam.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "SelfFamilyPHC" Then
                            txtPrevHlthChckUpSlfFam.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "SelfFamilySen" Then
                            txtSelfAndFamilySeniorCitizen.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "SelfFamilySenHI" Then
                            txtHlthInsPremSlfFamSrCtzn.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "SelfFamilySenPHC" Then
                            txtPrevHlthChckUpSlfFamSrCtzn.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "SelfFamilySenME" Then
                            txtMedicalExpSlfFamSrCtzn.Text = dt80D.Rows(ia).Item("PremiumAmt")

                        ElseIf PremType = "Perent" Then
                            txtParents.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "PerentHI" Then
                            txtHlthInsPremParents.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "PerentPHC" Then
                            txtPrevHlthChckUpParents.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "PerentSen" Then
                            txtParentsSeniorCitizen.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "PerentSenHI" Then
                            txtHlthInsPremParentsSrCtzn.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "PerentSenPHC" Then
                            txtPrevHlthChckUpParentsSrCtzn.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        ElseIf PremType = "PerentSenME" Then
                            txtMedicalExpParentsSrCtzn.Text = dt80D.Rows(ia).Item("PremiumAmt")
                        End If

                    Next
                    dt80D.Dispose()

                ElseIf dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80DD" Then
                    sprDeduction_Sheet1.Cells(rCount, 0).Text = "80DD"
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = Val(dtDeduction.Rows(ii).Item("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = Val(dtDeduction.Rows(ii).Item("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80DD", rCount, sprDeduction_Sheet1)
                    sprDeduction_Sheet1.Cells(rCount, 3).Text = If(dtDeduction.Rows(ii).Item("DedOtherInfo").ToString = "False" Or dtDeduction.Rows(ii).Item("DedOtherInfo").ToString = "", "Dependent person with Disability", "Dependent person with Severe Disability")
                    rCount += 1

                    If rCount >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                ElseIf dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80DDB" Then
                    sprDeduction_Sheet1.Cells(rCount, 0).Text = "80DDB"
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = Val(dtDeduction.Rows(ii).Item("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = Val(dtDeduction.Rows(ii).Item("DeductibleAmt").ToString)
                    ' Called before column 3 is filled, so the row is set up for this section
                    ' before its text is written.
                    Set80ComboCellTypeText("80DDB", rCount, sprDeduction_Sheet1)
                    ' Unlike 80DD and 80U, the 80DDB detail text is copied from DedOtherInfo as
                    ' stored.
                    sprDeduction_Sheet1.Cells(rCount, 3).Text = dtDeduction.Rows(ii).Item("DedOtherInfo").ToString
                    rCount += 1

                    If rCount >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                ElseIf dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80U" Then
                    sprDeduction_Sheet1.Cells(rCount, 0).Text = "80U"
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = Val(dtDeduction.Rows(ii).Item("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = Val(dtDeduction.Rows(ii).Item("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80U", rCount, sprDeduction_Sheet1)
                    sprDeduction_Sheet1.Cells(rCount, 3).Text = If(dtDeduction.Rows(ii).Item("DedOtherInfo").ToString = "False" Or dtDeduction.Rows(ii).Item("DedOtherInfo").ToString = "", "Self with disability", "Self with severe disability")
                    rCount += 1
                    If rCount >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                ElseIf dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCD(2)" Then
                    ' 80CCD(2) is shown under the label "80CCDEmployer"; the schedule loop below
                    ' matches this label back to the "80CCD(2)" key.
                    sprDeduction_Sheet1.Cells(rCount, 0).Text = "80CCDEmployer"
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = dtDeduction.Rows(ii).Item("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = dtDeduction.Rows(ii).Item("DeductibleAmt").ToString
                    rCount += 1
                    If rCount >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                Else
                    ' Any other section is written under its parsed key, with gross and deductible
                    ' amounts copied as text.
                    sprDeduction_Sheet1.Cells(rCount, 0).Text = dtDeduction.Rows(ii).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                    sprDeduction_Sheet1.Cells(rCount, 1).Text = dtDeduction.Rows(ii).Item("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(rCount, 2).Text = dtDeduction.Rows(ii).Item("DeductibleAmt").ToString
                    rCount += 1
                    If rCount >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                End If

                ' Checked for every row, whatever branch it took, so one positive April–June
                ' amount anywhere turns on the schedule below.
                If Val(dtDeduction.Rows(ii).Item("DedBetweenAprtoJun2020").ToString) > 0 Then
                    bAprToJune2020 = True
                End If

            Next
        End If

        ' Runs the grid's Change handler with no event data over the freshly loaded rows before
        ' the total is compared.
        sprDeduction_Change(Nothing, Nothing)

        ' When the form total exceeds the stored DeductibleAmtTotal, the deductible column is cut
        ' down top to bottom until the stored total is used up.
        If Val(txtTotalDeduction.Text) > Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString) Then

            Dim sngTotDedAmt As Double = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            For PtrI As Short = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

                ' Worked example: a limit of 100000 over rows 60000, 50000, 20000 leaves 60000. It
                ' then sets the second row to the remaining 40000 and drops the limit to 0, and
                ' the third row then becomes 0.
                If (Val(sprDeduction_Sheet1.Cells(PtrI, 2).Value) >= sngTotDedAmt And sngTotDedAmt >= 0) Then
                    sprDeduction_Sheet1.Cells(PtrI, 2).Value = sngTotDedAmt
                    sngTotDedAmt = 0
                Else
                    sngTotDedAmt -= Val(sprDeduction_Sheet1.Cells(PtrI, 2).Value)
                End If

            Next
        End If
        ' The handler runs again so anything derived from the grid reflects the capped amounts.
        sprDeduction_Change(Nothing, Nothing)

        If bAprToJune2020 Then
            cboDepPayInvClmUndDednVIA.Text = "Yes"

            For PtrI As Short = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

                ' 80TTA, 80TTB and 80U rows are not copied to the schedule; their schedule row
                ' index is skipped, not reused.
                If sprDeduction_Sheet1.Cells(PtrI, 0).Text = "80TTA" Or sprDeduction_Sheet1.Cells(PtrI, 0).Text = "80TTB" Or sprDeduction_Sheet1.Cells(PtrI, 0).Text = "80U" Then
                    Continue For
                End If

                ' Schedule rows use the same index as the deduction grid, and the grid is grown
                ' while it has fewer than one spare row beyond that index.
                If PtrI >= sprSchDI_Sheet1.RowCount - 1 Then
                    sprSchDI_Sheet1.RowCount += 1
                End If

                sprSchDI_Sheet1.Cells(PtrI, 0).Text = sprDeduction_Sheet1.Cells(PtrI, 0).Text
                sprSchDI_Sheet1.Cells(PtrI, 1).Text = Val(sprDeduction_Sheet1.Cells(PtrI, 2).Value)

                ' Finds the April–June amount for this schedule row. 80C takes it from the 80CCE
                ' source row, 80CCDEmployer from 80CCD(2), and other rows from the source row with
                ' the same key. A later match overwrites an earlier one.
                For k As Short = 0 To dtDeduction.Rows.Count - 1
                    If dtDeduction.Rows(k).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCE" And sprSchDI_Sheet1.Cells(PtrI, 0).Text = "80C" Then
                        sprSchDI_Sheet1.Cells(PtrI, 2).Text = dtDeduction.Rows(k).Item("DedBetweenAprtoJun2020").ToString
                    ElseIf dtDeduction.Rows(k).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCD(2)" And sprSchDI_Sheet1.Cells(PtrI, 0).Text = "80CCDEmployer" Then
                        sprSchDI_Sheet1.Cells(PtrI, 2).Text = dtDeduction.Rows(k).Item("DedBetweenAprtoJun2020").ToString
                    ElseIf sprSchDI_Sheet1.Cells(PtrI, 0).Text = dtDeduction.Rows(k).Item("Deduction").ToString.Split("-").ElementAt(0).Trim Then
                        sprSchDI_Sheet1.Cells(PtrI, 2).Text = dtDeduction.Rows(k).Item("DedBetweenAprtoJun2020").ToString
                    End If
                Next

            Next
        Else
            cboDepPayInvClmUndDednVIA.Text = "No"
        End If

        ' The schedule's Change handler runs in both cases, with no event data.
        sprSchDI_Change(Nothing, Nothing)

        dtDeduction.Dispose()

        ' Without an 80D entry, both senior-citizen flag combos fall back to item index 2.
        If bBlnFilled80D = False Then
            cboSeniorCitizenFlag.SelectedIndex = 2
            cboParentsSeniorCitizenFlag.SelectedIndex = 2
        End If

L0:

        Exit Sub
' Logs the failure under the method's label and reports it; Resume L0 then clears the error and
' exits through L0.
L1:
        ClsError.LogError("frmITR1 - FillDeduction()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class

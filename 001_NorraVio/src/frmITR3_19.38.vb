' Loads one assessee's deductions for one assessment year from the database into this form's
' spreadsheet sheets and text boxes, and recalculates figures when the DPM sheet is edited.
' FillDeductionDetails reads Deduction80IA, Deduction80IB, DeductionSec80IC and Deduction in turn,
' and fills the matching sheet from each. It then trims the filled amounts so their total does not
' exceed DeductibleAmtTotal. It calls sprDeduction_Change before and after the trimming so that
' txtTotalDeductionAllowable matches the cells. It relies on form-level state (strsql,
' intAssesseeNo, strAY, dt1, intM, dtTaxDetails), and dtTaxDetails must hold at least one row
' before it runs.
Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome


Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the deduction schedules from stored data, one block per table. Any block whose query
    ''' returns no rows leaves its sheet cells unchanged.
    ''' </summary>
    Private Sub FillDeductionDetails()
        Dim Inv As System.Data.DataTable = New System.Data.DataTable
        Dim Inv80C As Long
        Dim Inv80CCD As Long
        ' Only the first matching row is read; each column goes to a fixed row in column 2 of the
        ' 80IA sheet.
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        Inv = Connect.GetTable(strsql)
        If Inv.Rows.Count > 0 Then
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(Inv.Rows(0).Item("AmtTelecommunication").ToString)
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(Inv.Rows(0).Item("AmtSEZ").ToString)
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(Inv.Rows(0).Item("AmtPower").ToString)
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(Inv.Rows(0).Item("AmtRevivalOfPower").ToString)
        End If
        Inv.Clear()
        Inv = New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        Inv = Connect.GetTable(strsql)
        If Inv.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(Inv.Rows(0).Item("AmtJammuKashmir").ToString)
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(Inv.Rows(0).Item("AmtBackwordState").ToString)
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(Inv.Rows(0).Item("AmtBackwordDistrict").ToString)
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(Inv.Rows(0).Item("AmtMultiplexTheater").ToString)
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(Inv.Rows(0).Item("AmtConvention").ToString)
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(Inv.Rows(0).Item("AmtMineralOil").ToString)
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(Inv.Rows(0).Item("AmtHouseProjects").ToString)
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(Inv.Rows(0).Item("AmtChainFacility").ToString)
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(Inv.Rows(0).Item("AmtPackaging").ToString)
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(Inv.Rows(0).Item("AmtTransportation").ToString)
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(Inv.Rows(0).Item("AmtRuralHospital").ToString)
        End If
        Dim intDedInsure As Integer
        Inv.Clear()
        Inv = New DataTable
        ' Unlike the other queries, AssesseeNo is compared as a quoted string here.
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Inv = Connect.GetTable(strsql)
        If Inv.Rows.Count > 0 Then
            Dim cnt As Integer = 0
            ' Grid rows and data rows are counted separately so grid row 3 can be skipped. With
            ' five data rows, grid rows 0, 1, 2 and 4 receive data rows 0 to 3.
            For intDedInsure = 0 To Inv.Rows.Count - 1
                If intDedInsure = 3 Then
                    Continue For
                End If
                spr80ICIE_Sheet1.Cells(intDedInsure, 3).Text = Inv.Rows(cnt).Item("DeductionAmt").ToString
                cnt = cnt + 1
            Next
        End If

        ' j is the next sheet row to write. It moves apart from i because an 80D row writes to
        ' text boxes, not the sheet, and an 80CCE row can fill two sheet rows.
        Dim j As Short = 0
        Inv.Clear()
        Inv = New DataTable
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Inv = Connect.GetTable(strsql)
        If Inv.Rows.Count > 0 Then
            For i As Integer = 0 To Inv.Rows.Count - 1
                ' Adds a row whenever j has reached the end, so Cells(j, ...) always exists.
                If j >= sprDeduction_Sheet1.RowCount Then
                    sprDeduction_Sheet1.RowCount += 1
                End If

                ' The category is the text before the first hyphen, trimmed, so "80DD - x" gives
                ' "80DD". Matching uses equality, so "80D" never catches "80DD".
                If Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCE" Then
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    Dim CH As String = ""
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    intM = 0
                    ' Splits the 80CCE investments: descriptions containing "80CCD(1)" add to
                    ' Inv80CCD and all others add to Inv80C. Both totals are declared outside the
                    ' loop, so they keep growing if more than one 80CCE row appears.
                    Do While intM <= dt1.Rows.Count - 1
                        CH = dt1.Rows(intM).Item("InvestmentDesc").ToString
                        If CH.Contains("80CCD(1)") Then
                            Inv80CCD += Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)
                        Else
                            Inv80C += Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)
                        End If
                        intM = (intM + 1)
                    Loop
                    sprDeduction_Sheet1.Cells(j, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(j, 1).Text = Inv80C
                    ' Gross goes to column 1 and the allowed amount, capped at 150000, goes to
                    ' column 2; a gross of 170000 shows 150000.
                    sprDeduction_Sheet1.Cells(j, 2).Text = IIf(Inv80C > 150000, 150000, Inv80C)
                    j = (j + 1)
                    If Inv80CCD > 0 Then
                        If j >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                        sprDeduction_Sheet1.Cells(j, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(j, 1).Text = Inv80CCD
                        ' 80CCD(1) may only use what 80C leaves under the shared 150000 limit.
                        ' Inv80C 120000 with Inv80CCD 50000 allows 30000, while column 1 keeps the
                        ' 50000 gross.
                        If Inv80C >= 150000 Then
                            Inv80CCD = 0
                        Else
                            Inv80CCD = If(Inv80CCD > (150000 - Inv80C), (150000 - Inv80C), Inv80CCD)
                        End If
                        sprDeduction_Sheet1.Cells(j, 2).Text = Inv80CCD
                        j = (j + 1)
                    End If

                ElseIf Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80D" Then
                    strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    intM = 0
                    Do While intM <= dt1.Rows.Count - 1
                        Dim strDesc80D As String = dt1.Rows(intM).Item("Desc80D").ToString
                        ' Each 80D row fills one of three combo and text pairs; any description
                        ' other than the two named goes to the health pair, and a later row with
                        ' the same description overwrites an earlier one.
                        If strDesc80D = "Medical Expenditure" Then
                            cbo80DMedical.Text = dt1.Rows(intM).Item("PremiumDesc").ToString
                            txt80DMedical.Text = Val(dt1.Rows(intM).Item("PremiumAmt").ToString)
                        ElseIf strDesc80D = "Preventive Health CheckUp" Then
                            cbo80DPreventive.Text = dt1.Rows(intM).Item("PremiumDesc").ToString
                            txt80DPreventive.Text = Val(dt1.Rows(intM).Item("PremiumAmt").ToString)
                        Else
                            cbo80DHealth.Text = dt1.Rows(intM).Item("PremiumDesc").ToString
                            txt80DHealth.Text = Val(dt1.Rows(intM).Item("PremiumAmt").ToString)
                        End If
                        intM = (intM + 1)
                    Loop
                    ' The 80D total comes from the Deduction row's DeductibleAmt, not from the
                    ' amounts just loaded.
                    txtTotal80DDeduction.Text = Val(Inv.Rows(i).Item("DeductibleAmt").ToString)
                ElseIf Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80DD" Then
                    sprDeduction_Sheet1.Cells(j, 0).Text = "80DD"
                    sprDeduction_Sheet1.Cells(j, 1).Text = Val(Inv.Rows(i).Item("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(j, 2).Text = Val(Inv.Rows(i).Item("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80DD", j, sprDeduction_Sheet1)
                    ' A DedOtherInfo of "False" or empty means ordinary disability; any other
                    ' value means severe disability.
                    sprDeduction_Sheet1.Cells(j, 3).Text = If(Inv.Rows(i).Item("DedOtherInfo").ToString = "False" Or Inv.Rows(i).Item("DedOtherInfo").ToString = "", "Dependent person with Disability", "Dependent person with Severe Disability")
                    j = (j + 1)
                    ' Here the row is added after j moves on, so the next write still finds an
                    ' existing row.
                    If j >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If
                ElseIf Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80DDB" Then
                    sprDeduction_Sheet1.Cells(j, 0).Text = "80DDB"
                    sprDeduction_Sheet1.Cells(j, 1).Text = Val(Inv.Rows(i).Item("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(j, 2).Text = Val(Inv.Rows(i).Item("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80DDB", j, sprDeduction_Sheet1)
                    sprDeduction_Sheet1.Cells(j, 3).Text = Inv.Rows(i).Item("DedOtherInfo").ToString
                    j = (j + 1)
                    If j >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                ElseIf Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80U" Then
                    sprDeduction_Sheet1.Cells(j, 0).Text = "80U"
                    sprDeduction_Sheet1.Cells(j, 1).Text = Val(Inv.Rows(i).Item("DedGrossAmt").ToString)
                    sprDeduction_Sheet1.Cells(j, 2).Text = Val(Inv.Rows(i).Item("DeductibleAmt").ToString)
                    Set80ComboCellTypeText("80U", j, sprDeduction_Sheet1)
                    sprDeduction_Sheet1.Cells(j, 3).Text = If(Inv.Rows(i).Item("DedOtherInfo").ToString = "False" Or Inv.Rows(i).Item("DedOtherInfo").ToString = "", "Self with disability", "Self with severe disability")
                    j = (j + 1)
                    If j >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If

                ElseIf Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCD(2)" Then
                    sprDeduction_Sheet1.Cells(j, 0).Text = "80CCDEmployer"
                    sprDeduction_Sheet1.Cells(j, 1).Text = Inv.Rows(i).Item("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(j, 2).Text = Inv.Rows(i).Item("DeductibleAmt").ToString
                    j = (j + 1)
                    If j >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If
                Else
                    ' Any other category is written with its code and its amounts as stored,
                    ' without Val conversion.
                    sprDeduction_Sheet1.Cells(j, 0).Text = Inv.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                    sprDeduction_Sheet1.Cells(j, 1).Text = Inv.Rows(i).Item("DedGrossAmt").ToString
                    sprDeduction_Sheet1.Cells(j, 2).Text = Inv.Rows(i).Item("DeductibleAmt").ToString
                    j = (j + 1)
                    If j >= sprDeduction_Sheet1.RowCount Then
                        sprDeduction_Sheet1.RowCount += 1
                    End If
                End If
            Next
        End If

        Inv.Dispose()

        ' Recomputes txtTotalDeductionAllowable from the filled cells before it is compared with
        ' the stored total.
        sprDeduction_Change(Nothing, Nothing)
        ' When the form's total exceeds the stored DeductibleAmtTotal, amounts are cut row by row
        ' in sheet order. With a limit of 100000 and rows of 60000, 50000 and 20000, row 0 stays
        ' and 40000 remains. Row 1 becomes 40000, which leaves 0, and row 2 becomes 0.
        If Val(txtTotalDeductionAllowable.Text) > Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString) Then
            Dim DedAmt = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            For i As Short = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                ' Once DedAmt is 0, every later row satisfies the test and is set to 0.
                If Val(sprDeduction_Sheet1.Cells(i, 2).Value) >= DedAmt And DedAmt >= 0 Then
                    sprDeduction_Sheet1.Cells(i, 2).Value = DedAmt
                    DedAmt = 0
                Else
                    DedAmt = DedAmt - Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                End If
            Next

            ' The 80D total gets only what the sheet rows left over, and 0 if they used it all.
            If Val(txtTotal80DDeduction.Text) >= DedAmt And DedAmt >= 0 Then
                txtTotal80DDeduction.Text = DedAmt
                DedAmt = 0
            Else
                DedAmt = DedAmt - Val(txtTotal80DDeduction.Text)
            End If
        End If
        ' Recomputes the totals again so they reflect the trimmed cells.
        sprDeduction_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Recalculates after any DPM cell change.
    ''' </summary>
    Private Sub sprDPM_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change

        ' DPMCalculation runs only when auto-calculation is checked and the edited column is past
        ' the first. Cal_DEP_DCG runs on every change.
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then
            DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex)

        End If

        Cal_DEP_DCG()
    End Sub
End Class

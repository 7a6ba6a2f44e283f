' Loads an assessee's saved deduction figures for the current assessment year into the form's
' spreadsheets and text boxes, and reacts to edits in the sprDPM sheet. FillDeductionDetails reads
' the Deduction80IA, Deduction80IB and DeductionSec80IC tables into fixed cells. It then walks the
' Deduction table, writing one sprDeduction row per record, except 80D records, which fill the 80D
' controls instead. Every query filters on the shared intAssesseeNo and strAY and gets its rows
' through GetTable. After filling, it calls sprDeduction_Change, trims deductions in row order
' against the DeductibleAmtTotal budget in dtTaxDetails, and calls sprDeduction_Change again.
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.ReaderWriter
Imports FarPoint.Win.Spread
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "FillDeductionDetails"
    Private Sub FillDeductionDetails()


        ' Running total of the 80CCE investments whose description does not contain "80CCD(1)". It
        ' starts at zero and is reported as the 80C row.
        Dim lngSec80ICIE As Long
        ' Running total of the 80CCE investments tagged "80CCD(1)". After the 80C row is written
        ' it is overwritten with only the part allowed under the shared 150000 limit.
        Dim lngSec80CCD1 As Long

        Dim dtDeduction As New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtDeduction = GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            ' Only the first matching row is used; each amount goes to column 2 of a fixed sheet
            ' row, and Val turns a blank or non-numeric value into 0.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(dtDeduction.Rows(0).Item("AmtTelecommunication").ToString)
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(dtDeduction.Rows(0).Item("AmtSEZ").ToString)
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(dtDeduction.Rows(0).Item("AmtPower").ToString)
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(dtDeduction.Rows(0).Item("AmtRevivalOfPower").ToString)
        End If
        dtDeduction.Clear()

        dtDeduction = New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtDeduction = GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(dtDeduction.Rows(0).Item("AmtJammuKashmir").ToString)
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(dtDeduction.Rows(0).Item("AmtBackwordState").ToString)
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(dtDeduction.Rows(0).Item("AmtBackwordDistrict").ToString)
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(dtDeduction.Rows(0).Item("AmtMultiplexTheater").ToString)
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(dtDeduction.Rows(0).Item("AmtConvention").ToString)
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(dtDeduction.Rows(0).Item("AmtMineralOil").ToString)
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(dtDeduction.Rows(0).Item("AmtHouseProjects").ToString)
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(dtDeduction.Rows(0).Item("AmtChainFacility").ToString)
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(dtDeduction.Rows(0).Item("AmtPackaging").ToString)
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(dtDeduction.Rows(0).Item("AmtTransportation").ToString)
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(dtDeduction.Rows(0).Item("AmtRuralHospital").ToString)
        End If
        dtDeduction.Clear()

        dtDeduction = New DataTable
        ' Fetched rows are placed on sheet rows in order, skipping sheet row 3. For example,
        ' fetched rows 0, 1 and 2 land on sheet rows 0, 1 and 2, and fetched row 3 lands on sheet
        ' row 4.
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtDeduction = GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            ' i indexes the fetched rows and advances only when a cell is written, while j indexes
            ' the sheet rows.
            Dim i As Integer = 0
            For j As Integer = 0 To dtDeduction.Rows.Count - 1
                If j = 3 Then
                    Continue For
                Else
                    spr80ICIE_Sheet1.Cells(j, 3).Text = dtDeduction.Rows(i).Item("DeductionAmt").ToString
                    i = i + 1
                End If
            Next
        End If

        ' Cursor for the next free sprDeduction row. Every record type except 80D writes at this
        ' row and then advances it.
        Dim lngIndex As Short
        lngIndex = 0


        dtDeduction.Clear()
        dtDeduction = New DataTable

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtDeduction = GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            For i1 As Integer = 0 To dtDeduction.Rows.Count - 1
                ' Grows the sheet by one row before a record is written, so the cursor always
                ' points at an existing row.
                If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1

                ' The record key is the text before the first "-", trimmed, and each branch below
                ' matches on it exactly.
                If dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCE" Then

                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    Dim strDesc As String = ""
                    dt1 = New DataTable
                    dt1 = GetTable(strsql)
                    If dt1.Rows.Count > 0 Then
                        For intM = 0 To dt1.Rows.Count - 1
                            strDesc = dt1.Rows(intM).Item("InvestmentDesc").ToString
                            ' Investments are split by description. Those naming 80CCD(1) are
                            ' counted separately so that they only use up whatever room the 80C
                            ' total leaves under the limit.
                            If strDesc.Contains("80CCD(1)") Then
                                lngSec80CCD1 = lngSec80CCD1 + Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)
                            Else
                                lngSec80ICIE = lngSec80ICIE + Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)
                            End If
                        Next
                    End If

                    sprDeduction_Sheet1.Cells(lngIndex, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(lngIndex, 1).Text = lngSec80ICIE
                    ' The gross 80C total goes in column 1, and column 2 holds it capped at
                    ' 150000.
                    sprDeduction_Sheet1.Cells(lngIndex, 2).Text = IIf(lngSec80ICIE > 150000, 150000, lngSec80ICIE)
                    lngIndex = lngIndex + 1

                    If lngSec80CCD1 > 0 Then
                        sprDeduction_Sheet1.Cells(lngIndex, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(lngIndex, 1).Text = lngSec80CCD1

                        ' Allowed 80CCD(1) is whatever remains of the 150000 limit after 80C. For
                        ' example, with 80C at 120000 and 80CCD(1) at 50000, only 30000 is
                        ' allowed; with 80C at 150000 or more, nothing is allowed.
                        If lngSec80ICIE >= 150000 Then
                            lngSec80CCD1 = 0
                        Else
                            lngSec80CCD1 = If(lngSec80CCD1 > (150000 - lngSec80ICIE), (150000 - lngSec80ICIE), lngSec80CCD1)
                        End If
                        sprDeduction_Sheet1.Cells(lngIndex, 2).Text = lngSec80CCD1
                        lngIndex = lngIndex + 1
                        If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    End If
                ElseIf dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80D" Then
                    ' 80D takes no sprDeduction row: lngIndex is left unchanged and its figures go
                    ' to the dedicated 80D combo boxes and text boxes.
                    strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dt1 = New DataTable
                    dt1 = GetTable(strsql)
                    If dt1.Rows.Count > 0 Then
                        For intM = 0 To dt1.Rows.Count - 1
                            Dim s As String = dt1.Rows(intM).Item("Desc80D").ToString
                            ' Rows are routed by Desc80D. "Medical Expenditure" and "Preventive
                            ' Health CheckUp" have their own controls, and any other description
                            ' goes to the health controls. A later row of the same kind overwrites
                            ' an earlier one.
                            If (s = "Medical Expenditure") Then
                                cbo80DMedical.Text = dt1.Rows(intM).Item("PremiumDesc").ToString
                                txt80DMedical.Text = Val(dt1.Rows(intM).Item("PremiumAmt").ToString)
                                Continue For
                            End If


                            If (s = "Preventive Health CheckUp") Then
                                cbo80DPreventive.Text = dt1.Rows(intM).Item("PremiumDesc").ToString
                                txt80DPreventive.Text = Val(dt1.Rows(intM).Item("PremiumAmt").ToString)
                            Else
                                cbo80DHealth.Text = dt1.Rows(intM).Item("PremiumDesc").ToString
                                txt80DHealth.Text = Val(dt1.Rows(intM).Item("PremiumAmt").ToString)
                            End If


                        Next
                    End If
                    ' The 80D total comes from the Deduction record's DeductibleAmt, not from
                    ' summing the Deduction80D rows.
                    txtTotal80DDeduction.Text = Val(dtDeduction.Rows(i1).Item("DeductibleAmt").ToString)
                Else
                    If dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80DD" Then


                        sprDeduction_Sheet1.Cells(lngIndex, 0).Text = "80DD"
                        sprDeduction_Sheet1.Cells(lngIndex, 1).Text = Val(dtDeduction.Rows(i1).Item("DedGrossAmt").ToString)
                        sprDeduction_Sheet1.Cells(lngIndex, 2).Text = Val(dtDeduction.Rows(i1).Item("DeductibleAmt").ToString)
                        Set80ComboCellTypeText("80DD", lngIndex, sprDeduction_Sheet1)
                        ' Only the exact text "False" gives the non-severe wording; any other
                        ' value, including an empty one, gives the severe wording.
                        sprDeduction_Sheet1.Cells(lngIndex, 3).Text = If(dtDeduction.Rows(i1).Item("DedOtherInfo").ToString = "False", "Dependent person with Disability", "Dependent person with Severe Disability")
                        lngIndex = lngIndex + 1
                        If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    ElseIf dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80DDB" Then


                        sprDeduction_Sheet1.Cells(lngIndex, 0).Text = "80DDB"
                        sprDeduction_Sheet1.Cells(lngIndex, 1).Text = Val(dtDeduction.Rows(i1).Item("DedGrossAmt").ToString)
                        sprDeduction_Sheet1.Cells(lngIndex, 2).Text = Val(dtDeduction.Rows(i1).Item("DeductibleAmt").ToString)
                        Set80ComboCellTypeText("80DDB", lngIndex, sprDeduction_Sheet1)
                        ' Unlike 80DD and 80U, the 80DDB extra information is copied as stored.
                        sprDeduction_Sheet1.Cells(lngIndex, 3).Text = dtDeduction.Rows(i1).Item("DedOtherInfo").ToString
                        lngIndex = lngIndex + 1
                        If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    ElseIf dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80U" Then
                        sprDeduction_Sheet1.Cells(lngIndex, 0).Text = "80U"
                        sprDeduction_Sheet1.Cells(lngIndex, 1).Text = Val(dtDeduction.Rows(i1).Item("DedGrossAmt").ToString)
                        sprDeduction_Sheet1.Cells(lngIndex, 2).Text = Val(dtDeduction.Rows(i1).Item("DeductibleAmt").ToString)
                        Set80ComboCellTypeText("80U", lngIndex, sprDeduction_Sheet1)
                        sprDeduction_Sheet1.Cells(lngIndex, 3).Text = If(dtDeduction.Rows(i1).Item("DedOtherInfo").ToString = "False", "Self with disability", "Self with severe disability")
                        lngIndex = lngIndex + 1
                        If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    ElseIf dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim = "80CCD(2)" Then
                        ' The 80CCD(2) key is shown under the label "80CCDEmployer". Its amounts
                        ' are copied as text without Val, so a blank stays blank rather than
                        ' becoming 0.
                        sprDeduction_Sheet1.Cells(lngIndex, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(lngIndex, 1).Text = dtDeduction.Rows(i1).Item("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(lngIndex, 2).Text = dtDeduction.Rows(i1).Item("DeductibleAmt").ToString
                        lngIndex = lngIndex + 1
                        If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    Else
                        ' Any unrecognised key is written under its own trimmed key text.
                        sprDeduction_Sheet1.Cells(lngIndex, 0).Text = dtDeduction.Rows(i1).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                        sprDeduction_Sheet1.Cells(lngIndex, 1).Text = dtDeduction.Rows(i1).Item("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(lngIndex, 2).Text = dtDeduction.Rows(i1).Item("DeductibleAmt").ToString
                        lngIndex = lngIndex + 1
                        If lngIndex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    End If
                End If
            Next
        End If
        dtDeduction.Dispose()
        ' Called directly with no sender or event arguments. The comparison below reads
        ' txtTotalDeductionAllowable after this call.
        Call sprDeduction_Change(Nothing, Nothing)

        ' Requires dtTaxDetails to already hold at least one row. Trimming happens only when the
        ' allowable total exceeds that row's DeductibleAmtTotal.
        If Val(txtTotalDeductionAllowable.Text) > Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString) Then
            Dim GrossTotalIncome As Double = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)

            ' Spends the budget down the rows in order. For example, with a budget of 200000 and
            ' rows of 150000, 80000 and 10000: the first row stays at 150000 and leaves 50000; the
            ' second is cut to 50000 and leaves 0; the third meets the remaining 0 and is set to
            ' 0. If the budget starts negative, no cell is changed.
            For i As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If Val(sprDeduction_Sheet1.Cells(i, 2).Value) >= GrossTotalIncome And GrossTotalIncome >= 0 Then
                    sprDeduction_Sheet1.Cells(i, 2).Value = GrossTotalIncome
                    GrossTotalIncome = 0
                Else
                    GrossTotalIncome = GrossTotalIncome - Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                End If
            Next
            ' The 80D total is capped last, against whatever budget the sheet rows left.
            If Val(txtTotal80DDeduction.Text) >= GrossTotalIncome And GrossTotalIncome >= 0 Then
                txtTotal80DDeduction.Text = GrossTotalIncome
                GrossTotalIncome = 0
            Else
                GrossTotalIncome = GrossTotalIncome - Val(txtTotal80DDeduction.Text)
            End If
        End If

        ' Runs again so that any totals derived from the sheet reflect the trimmed values.
        Call sprDeduction_Change(Nothing, Nothing)

    End Sub
#End Region

#Region "Change"
    Private Sub sprDPM_Change(sender As Object, e As ChangeEventArgs) Handles sprDPM.Change
        ' DPMCalculation runs only when auto-calculation is ticked and the active column is not
        ' the first one. Cal_DEP_DCG runs on every change, whatever the checkbox state.
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then
            DPMCalculation(e.Column)
        End If
        Cal_DEP_DCG()
    End Sub
#End Region

End Class

' Fills two preview pages of a Crystal Reports document (ReportToPreview) by copying values from
' spreadsheet grid cells and form text boxes into report text objects by name through SetCrText.
' PreviewPage17 writes deduction rows, deduction totals and two schedule amount grids.
' PreviewPage18 writes three row-based schedules and a block of exempt income amounts. Two of
' these schedules show or hide a report object depending on how many grid rows are filled. The
' dblDeduction fields are shared state that PreviewPage17 reads, so they must hold amounts before
' it runs.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Dim dblDeduction As String, dblDeduction1 As String

    ''' <summary>
    ''' Writes deduction rows and totals, then copies fixed cells of the two schedule amount grids
    ''' into fixed report objects.
    ''' </summary>
    Private Sub PreviewPage17()
        '************* Singal Schedule Deduction Start ************
        On Error Resume Next
        Dim i As Integer
        Dim SerialNo As String
        ' When the grid has no filled rows, the upper bound is -1 and the loop body never runs.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank serial number are skipped, so they write nothing to the report.
            If sprDeduction_Sheet1.Cells(i, ColIncomeAsPerITR4.Ded_SerialNoOfChapVIADeductions).Text <> "" Then
                SerialNo = ""
                Select Case sprDeduction_Sheet1.Cells(i, ColIncomeAsPerITR4.Ded_SerialNoOfChapVIADeductions).Text
                    Case "80CCD1"
                        SerialNo = "txt80CCD1"
                    Case "80CCD2"
                        SerialNo = "txt80CCD2"
                    Case Else
                        SerialNo = sprDeduction_Sheet1.Cells(i, ColIncomeAsPerITR4.Ded_SerialNoOfChapVIADeductions).Text.Trim
                End Select
                ' The target object name is "txt" followed by the cell's serial text, e.g. a cell
                ' reading "80C" writes to "txt80C". Val turns the amount into a number and stops
                ' at the first character it cannot read, so "1,500" gives 1.
                SetCrText(ReportToPreview, "txt" & sprDeduction_Sheet1.Cells(i, ColIncomeAsPerITR4.Ded_SerialNoOfChapVIADeductions).Text, Val(sprDeduction_Sheet1.Cells(i, ColIncomeAsPerITR4.Ded_AmtOfDednAsRecdSch).Value))
            End If
        Next

        SetCrText(ReportToPreview, "Text4231", dblDeduction)
        SetCrText(ReportToPreview, "Text4278", Val(txtDeductVIAII.Text))
        SetCrText(ReportToPreview, "Text4301", dblDeduction1)
        ' The grand total adds the two field amounts and the text box value. For example, "1000" +
        ' "500" (Val) + "250" gives 1750.
        SetCrText(ReportToPreview, "Text4303", CDbl(dblDeduction) + Val(txtDeductVIAII.Text) + CDbl(dblDeduction1))

        '*********** SCHEDULE AMT START ********************
        SetCrText(ReportToPreview, "Text4326", Val(sprSCHAMT_Sheet1.Cells(0, 3).Value))
        SetCrText(ReportToPreview, "Text4330", Val(sprSCHAMT_Sheet1.Cells(2, 3).Value))
        SetCrText(ReportToPreview, "Text4337", Val(sprSCHAMT_Sheet1.Cells(3, 3).Value))
        SetCrText(ReportToPreview, "Text4338", Val(sprSCHAMT_Sheet1.Cells(4, 3).Value))
        SetCrText(ReportToPreview, "Text324", Val(sprSCHAMT_Sheet1.Cells(5, 3).Value))
        SetCrText(ReportToPreview, "Text4335", Val(sprSCHAMT_Sheet1.Cells(6, 3).Value))
        SetCrText(ReportToPreview, "Text4336", Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))

        '*********** SCHEDULE AMT C START ********************
        SetCrText(ReportToPreview, "Text4379", Val(sprSchAMTC_Sheet1.Cells(0, 5).Value))
        SetCrText(ReportToPreview, "Text4399", Val(sprSchAMTC_Sheet1.Cells(1, 5).Value))
        SetCrText(ReportToPreview, "Text4400", Val(sprSchAMTC_Sheet1.Cells(2, 5).Value))

        SetCrText(ReportToPreview, "Text357", Val(sprSchAMTC_Sheet1.Cells(7, 1).Value))
        SetCrText(ReportToPreview, "Text356", Val(sprSchAMTC_Sheet1.Cells(7, 2).Value))
        SetCrText(ReportToPreview, "Text355", Val(sprSchAMTC_Sheet1.Cells(7, 3).Value))
        SetCrText(ReportToPreview, "Text354", Val(sprSchAMTC_Sheet1.Cells(7, 4).Value))
        SetCrText(ReportToPreview, "Text353", Val(sprSchAMTC_Sheet1.Cells(7, 5).Value))

        SetCrText(ReportToPreview, "Text348", Val(sprSchAMTC_Sheet1.Cells(8, 1).Value))
        SetCrText(ReportToPreview, "Text345", Val(sprSchAMTC_Sheet1.Cells(8, 3).Value))
        SetCrText(ReportToPreview, "Text344", Val(sprSchAMTC_Sheet1.Cells(8, 4).Value))
        SetCrText(ReportToPreview, "Text343", Val(sprSchAMTC_Sheet1.Cells(8, 5).Value))

        SetCrText(ReportToPreview, "Text4397", Val(sprSchAMTC_Sheet1.Cells(9, 1).Value))
        SetCrText(ReportToPreview, "Text4398", Val(sprSchAMTC_Sheet1.Cells(9, 5).Value))

        SetCrText(ReportToPreview, "Text4402", Val(sprSchAMTC_Sheet1.Cells(10, 1).Value))
        SetCrText(ReportToPreview, "Text4403", Val(sprSchAMTC_Sheet1.Cells(10, 2).Value))
        SetCrText(ReportToPreview, "Text4404", Val(sprSchAMTC_Sheet1.Cells(10, 3).Value))
        SetCrText(ReportToPreview, "Text4405", Val(sprSchAMTC_Sheet1.Cells(10, 4).Value))
        SetCrText(ReportToPreview, "Text4401", Val(sprSchAMTC_Sheet1.Cells(10, 5).Value))

        SetCrText(ReportToPreview, "Text4406", Val(sprSchAMTC_Sheet1.Cells(11, 5).Value))
        SetCrText(ReportToPreview, "Text4407", Val(sprSchAMTC_Sheet1.Cells(12, 5).Value))
        '*********** SCHEDULE AMT C END ********************
    End Sub


    ''' <summary>
    ''' Writes the SPI, SI and IF schedules from their grids, with the totals and exempt income from
    ''' text boxes.
    ''' </summary>
    Private Sub PreviewPage18()
        On Error Resume Next

        '*************** SCHEDULE SPI Start *********************
        If (sprMinorIncome_Sheet1.NonEmptyRowCount < COL_SPI_FOUR_TABLE_MAX_LIMIT) Then
            ' Below the row limit, Text4429 is hidden and each row goes into numbered fields. Row
            ' index 0 fills "txtSPI_NamePerson1" and its siblings.
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("Text4429").ObjectFormat.EnableSuppress = True
            For i As Integer = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtSPI_NamePerson" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, SchSPI.Name).Text)
                SetCrText(ReportToPreview, "txtSPI_PANperson" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, SchSPI.PAN).Text)
                SetCrText(ReportToPreview, "txtSPI_RelationShip" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, SchSPI.Relation).Text)
                SetCrText(ReportToPreview, "txtSPI_NatureIncome" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, SchSPI.NatureOfInc).Text)
                SetCrText(ReportToPreview, "txtSPI_Amt" & (i + 1).ToString, Val(sprMinorIncome_Sheet1.Cells(i, SchSPI.Amt).Value))
            Next
        Else
            ' At or above the limit, Text4429 is shown and no SPI rows are written.
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("Text4429").ObjectFormat.EnableSuppress = False
        End If
        '*************** SCHEDULE SPI End *********************

        '*************** SCHEDULE SI Start *********************
        Dim NR As Integer = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
        For i As Integer = 0 To NR
            SetCrText(ReportToPreview, "txtSchSI" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, ColIncomeAsPerITR4.IncBelSR_NatureIncome).Text)
            If sprIncChargebleIT3_Sheet1.Cells(i, ColIncomeAsPerITR4.IncBelSR_NatureIncome).Text <> "" Then
                ' The "ü" character goes into the numbered check field only when that row's nature
                ' of income is not blank.
                SetCrText(ReportToPreview, "chk1ScheduleSI" & (i + 1).ToString, "ü")
            End If

            SetCrText(ReportToPreview, "txtRate" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, ColIncomeAsPerITR4.IncBelSR_RateApp).Text)
            SetCrText(ReportToPreview, "txtScheduleSIIncome" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, ColIncomeAsPerITR4.IncBelSR_Income).Text)
            SetCrText(ReportToPreview, "txtScheduleSITax" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, ColIncomeAsPerITR4.IncBelSR_TAX).Text)
        Next

        SetCrText(ReportToPreview, "txtSpecialRateIncome", txtSchdSITotal.Text)
        SetCrText(ReportToPreview, "Text596", txtSITAXTotal.Text)
        '*************** SCHEDULE SI End *********************

        '*********** SCHEDULE IF Start *********************
        If (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount < 6) Then
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("Text1642").ObjectFormat.EnableSuppress = True
            For i As Integer = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
                ' Numbering follows the row index, not a count of written rows. A row with a blank
                ' firm name leaves its numbered set empty.
                If sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_NameOfFirm).Text <> "" Then
                    SetCrText(ReportToPreview, "txtIF_NameFirm" & (i + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_NameOfFirm).Value)
                    SetCrText(ReportToPreview, "txtIF_PANfirm" & (i + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_PANOfFirm).Value)
                    SetCrText(ReportToPreview, "txtIF_Audit" & (i + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_IsAccounAudited).Value)
                    ' Profit share uses the cell's display Text, while the other partner fields
                    ' pass the cell Value.
                    SetCrText(ReportToPreview, "txtIF_PerShare" & (i + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_ProfitShare).Text)
                    SetCrText(ReportToPreview, "txtIF_AmtShare" & (i + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_AmtShare).Value)
                    SetCrText(ReportToPreview, "txtIF_CapitalBalance" & (i + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(i, ColIncomeAsPerITR4.SCH_IF_CapitalBalance).Value)
                End If
            Next
        Else
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("Text1642").ObjectFormat.EnableSuppress = False
        End If
        ' The share and capital totals are written from text boxes in both branches, even when no
        ' partner rows are written.
        SetCrText(ReportToPreview, "Text911", txtTotalAmtOfShare.Text)
        SetCrText(ReportToPreview, "Text568", txtCapitalBalance.Text)
        '*********** SCHEDULE IF End *********************

        SetCrText(ReportToPreview, "Text1801", Val(txtInterestExmptIncome.Text))
        SetCrText(ReportToPreview, "Text1800", Val(txtDividendExmptIncome.Text))
        SetCrText(ReportToPreview, "Text1799", Val(txtLTCGExmptIncome.Text))
        SetCrText(ReportToPreview, "Text599", Val(txtNetAgriIncome.Text))
        SetCrText(ReportToPreview, "Text2054", Val(txtExpenditureIncome.Text))
        SetCrText(ReportToPreview, "Text2055", Val(txtUnabsorbedAgriIncome.Text))
        SetCrText(ReportToPreview, "Text2056", Val(txtGrossAgri.Text))
        SetCrText(ReportToPreview, "Text1803", Val(txtShareProfitFirm.Text))
        SetCrText(ReportToPreview, "Text1802", Val(txtOtherExemptIncome.Text))
        SetCrText(ReportToPreview, "Text1805", Val(txtISchEITotal.Text))
    End Sub

End Class

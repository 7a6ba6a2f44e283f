' Gathers exempt income for the current assessee and assessment year and fills the exempt-income
' grid, its totals and the agricultural land grid. Other-income rows are sorted by a
' DicExemptItemList lookup into an interest total, a capped dividend total or grid rows; rows not
' in that lookup are judged by the word EXEMPT in their info text. Capital-gain figures then add
' fixed grid rows and two STCG sheet cells before CalculateTotalCG runs. Non-resident salary is
' added next, and then the totals are written out. The method relies on strsql, dt1, intM and i,
' which are not declared in it.
Imports Microsoft.Office.Interop
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Function FillExemptIncome() As Double
        ' Any runtime error jumps to Err_Renamed, which logs it, reports it and resumes at the
        ' exit label, so rows already written to the grids stay in place.
        On Error GoTo Err_Renamed

        Dim strOthIncChar As String = ""
        Dim dIntExmt As Double
        Dim dDivExmt As Double
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' j starts at the count of filled rows, so new entries land after rows the grid already
        ' holds.
        Dim j As Short = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        Dim strOthSource As String
        For intM = 0 To dt1.Rows.Count - 1
            ' One row is added before each source row is classified whenever j has reached the
            ' filled count.
            If j >= sprOtherExemptDetails_Sheet1.NonEmptyRowCount Then
                sprOtherExemptDetails_Sheet1.RowCount += 1
            End If
            ' Sources found in DicExemptItemList are handled by their mapped code; all others fall
            ' to the text checks on OthIncOthInfo further down.
            If DicExemptItemList.ContainsKey(dt1.Rows(intM).Item("strOthIncomeSource").ToString) Then
                strOthSource = DicExemptItemList((dt1.Rows(intM).Item("strOthIncomeSource").ToString)).ToString
                Select Case strOthSource
                    Case ("115BBDA")
                        ' Amounts above 1000001 count as 1000000. For example, 1,500,000 adds
                        ' 1,000,000, while 800,000 adds 800,000 unchanged.
                        dDivExmt = dDivExmt + If(Val(dt1.Rows(intM).Item("OthIncome").ToString) > 1000001, 1000000, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                    Case ("Int"), ("10(12)"), ("10(11)")
                        ' These three codes share one running sum, which is shown in
                        ' txtInterestExmptIncome near the end.
                        dIntExmt = dIntExmt + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case ("10(16)")
                        sprOtherExemptDetails_Sheet1.RowCount += 1
                        ' The net effect is j = NonEmptyRowCount, the first free row. For example,
                        ' 3 filled rows give 2, then 3, and an empty grid gives -1, clamped to 0.
                        j = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If j < 0 Then
                            j = 0
                        Else
                            j = j + 1
                        End If
                        sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "10(16)"
                        sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case ("10(34)")
                        sprOtherExemptDetails_Sheet1.RowCount += 1
                        j = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If j < 0 Then
                            j = 0
                        Else
                            j = j + 1
                        End If
                        ' 10(34) income is written as OTH, with the original source text kept as
                        ' its description in column 2.
                        sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                        sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case Else
                        sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
                        j = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If j < 0 Then
                            j = 0
                        Else
                            j = j + 1
                        End If
                        ' A mapped code that is not empty goes into column 0; an empty mapping is
                        ' written as OTH with the source text as its description.
                        If DicExemptItemList((dt1.Rows(intM).Item("strOthIncomeSource").ToString)).ToString <> "" Then
                            sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = DicExemptItemList((dt1.Rows(intM).Item("strOthIncomeSource").ToString)).ToString
                            sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        Else
                            sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                            sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                            sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        End If
                End Select

            Else

                strOthIncChar = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                ' For unmapped sources, only rows whose info text contains EXEMPT count, compared
                ' case-insensitively through UCase, and the interest test is checked first.
                If UCase(strOthIncChar).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("INTEREST") Then
                    dIntExmt = dIntExmt + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(strOthIncChar).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES") Then
                    ' Pass-through amounts are added to the number already in txtExemptPass rather
                    ' than replacing it.
                    txtExemptPass.Text = Val(txtExemptPass.Text) + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Else
                    If UCase(strOthIncChar).Contains("EXEMPT") Then
                        sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
                        j = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If j < 0 Then
                            j = 0
                        Else
                            j = j + 1
                        End If
                        sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                        sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        ' j moves past the written row so that the capital-gain rows below
                        ' continue after it.
                        j += 1
                    End If
                End If
            End If
        Next

        ' The grid's change handler is invoked directly with Nothing arguments once the
        ' other-income rows are in place.
        Call sprOtherExemptDetails_Change(Nothing, Nothing)

        ' Only the first CGOther row is read.
        strsql = "Select LTCG10,ExemptAgriculture,us947Not111A,us947111A,LandAcquired,BuyBackShare From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable()
        dt1 = GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            ' Four rows are added at once, while at most three are filled below, each starting at
            ' the current j.
            sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 4
            ' Each of the three amounts is written only when it is positive, and j advances after
            ' each one written.
            If Val(dt1.Rows(0).Item("ExemptAgriculture").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = "Agricultural Income"
                sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
                j = j + 1
            End If
            If Val(dt1.Rows(0).Item("BuyBackShare").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = "Buy Back Share"
                sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(0).Item("BuyBackShare").ToString)
                j = j + 1
            End If
            If Val(dt1.Rows(0).Item("LandAcquired").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = "Land Acquired"
                sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(0).Item("LandAcquired").ToString)
                j = j + 1
            End If
            ' These two values go into fixed cells, rows 12 and 45 of column 4. CalculateTotalCG
            ' then runs after them, so its totals include these values.
            sprSTCG_Sheet1.Cells(12, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(45, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        Call CalculateTotalCG()
        Dim strExmptRemark As String = ""
        ' Non-taxable salary is considered only when the residential status text is exactly one of
        ' these two values.
        If cboResStatus.Text = "Non-Resident" Or cboResStatus.Text = "R-NOR" Then
            strsql = "Select NonTaxableAmt,NonTaxableDesc From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            dt1 = New DataTable()
            dt1 = GetTable(strsql)
            If dt1.Rows.Count > 0 Then
                sprOtherExemptDetails_Sheet1.RowCount += 1
                ' Any nonzero amount, including a negative one, is written, and the amount text is
                ' copied as stored rather than parsed by Val.
                If Val(dt1.Rows(0).Item("NonTaxableAmt").ToString) <> 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = "OTH"
                    sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = dt1.Rows(0).Item("NonTaxableDesc").ToString
                    sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = dt1.Rows(0).Item("NonTaxableAmt").ToString
                    j = j + 1
                End If
            End If

        End If
        ' Both Double totals are converted implicitly to text when assigned.
        txtInterestExmptIncome.Text = dIntExmt
        txtDividendExmptIncome.Text = dDivExmt


        ' The change handler runs again so that it sees the capital-gain and non-taxable rows
        ' added since the first call.
        Call sprOtherExemptDetails_Change(Nothing, Nothing)

        ' Ordering by RowNo keeps the grid rows in their stored order.
        strsql = "select * from AgriIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowNo"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        For intM = 0 To dt1.Rows.Count - 1
            ' Using i as the row index, the grid grows whenever i reaches its last row. For
            ' example, with RowCount 3 and i = 2, RowCount becomes 4, leaving a spare row.
            If i >= sprEIagri_Sheet1.RowCount - 1 Then
                sprEIagri_Sheet1.RowCount = sprEIagri_Sheet1.RowCount + 1
            End If
            sprEIagri_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("NameOfDistrict").ToString
            sprEIagri_Sheet1.Cells(i, 1).Text = dt1.Rows(intM).Item("PinCode").ToString
            sprEIagri_Sheet1.Cells(i, 2).Text = dt1.Rows(intM).Item("MeasurementOfLand").ToString
            sprEIagri_Sheet1.Cells(i, 3).Text = dt1.Rows(intM).Item("AgriLandOwnedFlag").ToString
            sprEIagri_Sheet1.Cells(i, 4).Text = dt1.Rows(intM).Item("AgriLandIrrigatedFlag").ToString
            i += 1
        Next

' Both the normal path and the error handler's Resume finish here.
Exit_Renamed:
        Exit Function

Err_Renamed:
        Dim strProcName As String
        ' This label names the procedure in the error log.
        strProcName = "frmITR3 - CalExemptIncome"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume Exit_Renamed
    End Function
End Class

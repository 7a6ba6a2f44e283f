' Fills the exempt-income part of the return form from the assessee's stored data for the current
' assessment year. Other-income rows are either summed into interest and dividend totals or
' written as rows of the other-exempt grid, using a code looked up in DicExemptItemList or, when
' the source has no code, the word "EXEMPT" in the row's extra info. Capital-gains figures then
' add a few fixed grid rows and two cells of the short-term grid. For non-residents, non-taxable
' salary is added as well. Agricultural land details are copied last. iROW carries the grid write
' position from one step to the next.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Private Function FillExemptIncome() As Double
        ' Any runtime error jumps to Err_Renamed, which logs and reports it and then resumes at
        ' Exit_Function, so every later step is skipped and rows already written stay in the
        ' grids.
        On Error GoTo Err_Renamed
        Dim strCheck As String = ""
        Dim DivResult, IntResult As Double
        Dim LTCG10 As Double
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo,OthIncTaxable from OthIncome where AssesseeNo='" _
        & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Writing starts after the rows the other-exempt grid already holds, so existing entries
        ' are kept.
        Dim iROW As Short = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        For intM = 0 To dt1.Rows.Count - 1
            If iROW >= sprOtherExemptDetails_Sheet1.NonEmptyRowCount Then
                sprOtherExemptDetails_Sheet1.RowCount += 1
            End If

            ' A source found in DicExemptItemList is routed by its mapped code; any other source
            ' is classified by the text of OthIncOthInfo instead.
            If DicExemptItemList.ContainsKey(dt1.Rows(intM).Item("strOthIncomeSource").ToString) = True Then
                Select Case DicExemptItemList(dt1.Rows(intM).Item("strOthIncomeSource").ToString).ToString
                    Case "115BBDA"
                        ' Amounts above 1000001 are counted as 1000000, so a stored 1500000 adds
                        ' 1000000 to DivResult while 40000 adds 40000.
                        DivResult += If(Val(dt1.Rows(intM).Item("OthIncome").ToString) > 1000001, 1000000, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                    Case "Int", "10(12)", "10(11)" 'Bank Savings and other Interest 
                        IntResult += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case "10(16)"
                        sprOtherExemptDetails_Sheet1.RowCount += 1
                        ' This block puts the new row just after the last filled row: with 3
                        ' filled rows, 3-1=2 and then +1 gives 3; with an empty grid, -1 is raised
                        ' to 0.
                        iROW = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If iROW < 0 Then
                            iROW = 0
                        Else
                            iROW += 1
                        End If
                        sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "10(16)"
                        sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        iROW += 1
                    Case "10(34)"
                        ' 10(34) entries are written as OTH at the current iROW with the source
                        ' text as description; no row is added and iROW is not advanced.
                        sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                        sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case Else
                        sprOtherExemptDetails_Sheet1.RowCount += 1
                        iROW = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If iROW < 0 Then
                            iROW = 0
                        Else
                            iROW += 1
                        End If
                        ' An empty mapped code makes the entry an OTH row that carries the source
                        ' name in column 2 instead of a code in column 0.
                        If DicExemptItemList(dt1.Rows(intM).Item("strOthIncomeSource").ToString).ToString <> "" Then
                            sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = DicExemptItemList(dt1.Rows(intM).Item("strOthIncomeSource").ToString).ToString
                            sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        Else
                            sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                            sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                            sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        End If
                        iROW += 1
                End Select
            Else
                strCheck = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                ' Both texts are upper-cased, so matching ignores case. Rows whose extra info
                ' lacks "EXEMPT" are not placed anywhere.
                If UCase(strCheck).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("INTEREST") Then
                    IntResult += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(strCheck).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES") Then
                    ' Pass-through amounts are added to whatever txtExemptPass already shows, not
                    ' to a fresh total.
                    txtExemptPass.Text = Val(txtExemptPass.Text) + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(strCheck).Contains("EXEMPT") Then
                    sprOtherExemptDetails_Sheet1.RowCount += 1
                    iROW = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    If iROW < 0 Then
                        iROW = 0
                    Else
                        iROW += 1
                    End If
                    sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                    sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                    sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    iROW += 1
                End If
            End If
        Next
        ' Totals are written only after the loop and stay 0 when no row matched.
        txtInterestExmptIncome.Text = IntResult
        txtDividendExmptIncome.Text = DivResult

        strsql = "Select LTCG10,ExemptAgriculture,us947111A,us947Not111A,LandAcquired,BuyBackShare From CGOther Where  AssesseeNo = '" _
            & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Only the first CGOther row is read.
        If dt1.Rows.Count > 0 Then
            LTCG10 += Conversion.Val(dt1.Rows(0).Item("LTCG10").ToString)
            ' Four rows are added before at most three OTH entries are written, starting from the
            ' iROW left by the first loop.
            sprOtherExemptDetails_Sheet1.RowCount += 4
            If Conversion.Val(dt1.Rows(0).Item("ExemptAgriculture").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = "Agricultural Income"
                sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
                iROW += 1
            End If
            If Conversion.Val(dt1.Rows(0).Item("BuyBackShare").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = "Buy Back Share"
                sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(0).Item("BuyBackShare").ToString)
                iROW += 1
            End If
            If Conversion.Val(dt1.Rows(0).Item("LandAcquired").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = "Land Acquired"
                sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(0).Item("LandAcquired").ToString)
                iROW += 1
            End If
            ' The two CGOther amounts go into column 4 of rows 8 and 41 of the short-term grid; 0
            ' is written when the field is empty.
            sprSTCG_Sheet1.Cells(8, 4).Value = Conversion.Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(41, 4).Value = Conversion.Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If

        ' Capital gains are recalculated only when either of those cells is non-zero.
        If Val(sprSTCG_Sheet1.Cells(8, 4).Value) <> 0 Or Val(sprSTCG_Sheet1.Cells(41, 4).Value) <> 0 Then
            CalculateTotalCG()
        End If
        ' This step runs only for the two non-resident statuses and uses the first
        ' NonTaxableSalary row alone.
        If cboResStatus.Text = "Non-Resident" Or cboResStatus.Text = "R-NOR" Then
            strsql = "Select NonTaxableAmt,NonTaxableDesc From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString _
                         & " And AY ='" & strAY.ToString & "'"
            dt1 = New DataTable
            dt1 = Connect.GetTable(strsql)
            If dt1.Rows.Count > 0 Then
                ' iROW is reset here but recomputed from the filled-row count before any write.
                iROW = 0
                If Val(dt1.Rows(0).Item("NonTaxableAmt").ToString) <> 0 Then
                    sprOtherExemptDetails_Sheet1.RowCount += 1
                    iROW = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    If iROW < 0 Then
                        iROW = 0
                    Else
                        iROW += 1
                    End If
                    sprOtherExemptDetails_Sheet1.Cells(iROW, 0).Value = "OTH"
                    sprOtherExemptDetails_Sheet1.Cells(iROW, 2).Text = dt1.Rows(0).Item("NonTaxableDesc").ToString
                    sprOtherExemptDetails_Sheet1.Cells(iROW, 1).Text = Conversion.Val(dt1.Rows(0).Item("NonTaxableAmt").ToString)
                End If
            End If
        End If
        ' The change handler is called directly with Nothing for both arguments, so it must cope
        ' with no sender and no event data; it runs after every exempt row is in place.
        sprOtherExemptDetails_Change(Nothing, Nothing)

        ' Ordering by RowNo keeps the grid in the same order as the stored rows.
        strsql = "select * from AgriIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" _
        & strAY & "' order by RowNo"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Agricultural rows overwrite the grid from the top and do not append after existing rows.
        iROW = 0
        For intM = 0 To dt1.Rows.Count - 1
            ' The grid keeps one spare row: with RowCount 3, writing at iROW 2 first raises
            ' RowCount to 4.
            If iROW >= sprEIagri_Sheet1.RowCount - 1 Then sprEIagri_Sheet1.RowCount += 1
            sprEIagri_Sheet1.Cells(iROW, 0).Text = dt1.Rows(intM).Item("NameOfDistrict").ToString
            sprEIagri_Sheet1.Cells(iROW, 1).Text = dt1.Rows(intM).Item("PinCode").ToString
            sprEIagri_Sheet1.Cells(iROW, 2).Text = dt1.Rows(intM).Item("MeasurementOfLand").ToString
            sprEIagri_Sheet1.Cells(iROW, 3).Text = dt1.Rows(intM).Item("AgriLandOwnedFlag").ToString
            sprEIagri_Sheet1.Cells(iROW, 4).Text = dt1.Rows(intM).Item("AgriLandIrrigatedFlag").ToString
            iROW += 1
        Next
Exit_Function:
        Exit Function
Err_Renamed:
        ' The logged label names the form and a different routine name, not FillExemptIncome.
        ClsError.LogError("frmITR2 - CalExemptIncome")
        ClsError.ReportErrors()
        Resume Exit_Function
    End Function

End Class

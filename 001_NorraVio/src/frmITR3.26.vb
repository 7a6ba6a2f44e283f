' Collects exempt-income figures for one assessee and assessment year from several tables and
' spreads them across the form's exempt-income textboxes and grids. Other-income rows are sorted
' through DicExemptItemList into capped dividends, exempt interest or itemised rows of
' sprOtherExemptDetails. Capital-gain extras, firm profit shares and, for NR/R-NOR, non-taxable
' salary are then appended to that same grid. The shared row cursor i carries from one step to the
' next, so the order of the steps fixes the row layout. It ends by calling the partner and
' exempt-details change handlers so their logic runs over the newly written cells.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works through form-level state (strsql, dt1, i, intAssesseeNo, strAY) instead of parameters,
    ''' so the assessee and year must be set before the call.
    ''' </summary>
    Private Function FillExemptIncome() As Double
        Dim dividend As Double, exmptinterest As Double, FirmExmptFromCapitalIncome As Double
        Dim ltcg As Double, FirmCapitalIncome As Double
        Dim incname As String = "", otherinfo As String = "", strwhere As String

        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " &
            " and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' i is the next free row of the exempt-details grid for this pass; every later section
        ' writes at i and advances it.
        i = 0
        For intM = 0 To dt1.Rows.Count - 1
            incname = dt1.Rows(intM).Item("strOthIncomeSource").ToString.ToUpper
            ' Adds a row once the cursor reaches the end of the grid, before any branch below
            ' writes at row i.
            If i >= sprOtherExemptDetails_Sheet1.RowCount Then sprOtherExemptDetails_Sheet1.RowCount += 1
            If DicExemptItemList.ContainsKey(dt1.Rows(intM).Item("strOthIncomeSource").ToString) Then
                Select Case DicExemptItemList(dt1.Rows(intM).Item("strOthIncomeSource").ToString).ToString
                    Case "115BBDA"
                        ' The 1,000,000 cap applies per source row, not to the total: a row of
                        ' 1,250,000 adds 1,000,000, and a row of 400,000 adds 400,000.
                        dividend = dividend + If(Val(dt1.Rows(intM).Item("OthIncome").ToString) > 1000000, 1000000, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                    Case "Int", "10(12)"
                        exmptinterest += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case Else
                        sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
                        ' Repositions the cursor to the first row after the non-empty ones: with 3
                        ' filled rows, i is 2 and then becomes 3; with none, -1 is raised to 0.
                        i = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If i < 0 Then i = 0 Else i += 1
                        sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        i += 1
                End Select
            Else
                ' Sources missing from the dictionary are judged by their note, ignoring case.
                ' EXEMPT in the note plus INTEREST in the source name counts as interest. Any
                ' other EXEMPT note becomes a grid row, and the rest are skipped.
                otherinfo = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                If UCase(otherinfo).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("INTEREST") Then
                    exmptinterest += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(otherinfo).Contains("EXEMPT") Then
                    ' No row is added here; room comes from the row-count check at the top of the
                    ' loop.
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Value = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                    i = i + 1
                End If
            End If
        Next
        'result to be stored in textbox
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired,BuyBackShare From CGOther Where " &
                " AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first CGOther row is read, and its LTCG10 starts the long-term gain total.
        If dt1.Rows.Count > 0 Then
            ltcg += Val(dt1.Rows(0).Item("LTCG10").ToString)
            If Val(dt1.Rows(0).Item("ExemptAgriculture").ToString) > 0 Then
                ' Adds a row when the cursor is at or past the grid's last row, so the write at i
                ' has room; the same check guards each later append.
                If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
                sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Agricultural Land"
                sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
                i = i + 1
            End If
            If Val(dt1.Rows(0).Item("LandAcquired").ToString) > 0 Then
                If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
                sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Land Acquaired by Govt"
                sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dt1.Rows(0).Item("LandAcquired").ToString)
                i = i + 1
            End If
            If Val(dt1.Rows(0).Item("BuyBackShare").ToString) > 0 Then
                If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
                sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Buy Back Share"
                sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dt1.Rows(0).Item("BuyBackShare").ToString)
                i = i + 1
            End If

            ' These two amounts go into fixed cells of the STCG sheet before CalculateTotalCG is
            ' called.
            sprSTCG_Sheet1.Cells(25, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(58, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        CalculateTotalCG()

        strwhere = ""
        ' Long-term gains on listed asset types taxed at rate 0 are summed in SQL and added to
        ' ltcg.
        strwhere = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='" &
                "Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strwhere & ""
        ltcg += Val(Getsqlvalue(strsql, Nothing).ToString)
        txtInterestExmptIncome.Text = exmptinterest 'which is in the other income section
        txtDividendExmptIncome.Text = dividend 'which is in the other income section
        ' A negative total is shown as 0: for example, a total of -5,000 displays 0.
        txtLTCGExmptIncome.Text = IIf(ltcg < 0, 0, ltcg)

        FirmCapitalIncome = 0
        strsql = "SELECT FirmName,FirmPAN,Sec92EFlag,AOPProfitSharFlag,ProfitPer,CapitalBalanceOn31stMarch,AOPProfitShare FROM BookAccountDetails " &
            "WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' k starts below rows already in the partner grid, so firm rows are appended. Rows
            ' whose AOPProfitShare is not positive are skipped without advancing k.
            Dim k As Short = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount
            For intM = 0 To dt1.Rows.Count - 1
                If k >= sprSchIFPartenerDetail_Sheet1.RowCount Then sprSchIFPartenerDetail_Sheet1.RowCount += 1
                If Val(dt1.Rows(intM).Item("AOPProfitShare").ToString) > 0 Then
                    sprSchIFPartenerDetail_Sheet1.Cells(k, 0).Text = dt1.Rows(intM).Item("FirmName").ToString
                    sprSchIFPartenerDetail_Sheet1.Cells(k, 1).Text = dt1.Rows(intM).Item("FirmPAN").ToString
                    ' Only the first character of a non-empty Sec92EFlag is shown.
                    If dt1.Rows(intM).Item("Sec92EFlag").ToString <> "" Then sprSchIFPartenerDetail_Sheet1.Cells(k, 3).Text = dt1.Rows(intM).Item("Sec92EFlag").ToString.Substring(0, 1)
                    ' ProfitPer is held as a percentage, so 25 is stored in the cell as 0.25.
                    sprSchIFPartenerDetail_Sheet1.Cells(k, 4).Value = Val(dt1.Rows(intM).Item("ProfitPer").ToString) / 100
                    sprSchIFPartenerDetail_Sheet1.Cells(k, 5).Value = dt1.Rows(intM).Item("AOPProfitShare").ToString
                    ' Only a flag whose text is exactly "False" adds the share to
                    ' FirmCapitalIncome, which becomes one Others row below.
                    If dt1.Rows(intM).Item("AOPProfitSharFlag").ToString = "False" Then
                        FirmCapitalIncome = FirmCapitalIncome + Val(dt1.Rows(intM).Item("AOPProfitShare").ToString)
                    End If
                    sprSchIFPartenerDetail_Sheet1.Cells(k, 6).Value = dt1.Rows(intM).Item("CapitalBalanceOn31stMarch").ToString
                    k = k + 1
                End If
            Next
        End If
        ' Calls the partner grid's change handler directly with a built event at cell (0,0), so
        ' its logic runs over the rows just filled.
        sprSchIFPartenerDetail_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        If FirmCapitalIncome > 0 Then
            If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
            sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Others"
            sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = FirmCapitalIncome
            i = i + 1
        End If

        FirmExmptFromCapitalIncome = 0
        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' The summed ProfitShare is added as its own Others row, separate from the firm-share row
        ' above, but only when positive.
        FirmExmptFromCapitalIncome = Val(Getsqlvalue(strsql, Nothing).ToString)
        If FirmExmptFromCapitalIncome > 0 Then
            If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
            sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Others"
            sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = FirmExmptFromCapitalIncome
            i = i + 1
        End If

        ' The non-taxable salary step runs only for these two residency statuses.
        If cboResStatus.Text = "Non-Resident" Or cboResStatus.Text = "R-NOR" Then
            'this information is fetched from Non taxable income screen
            'which is only displayed for NR/R-NOR
            strsql = "Select NonTaxableAmt,NonTaxableDesc From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            dt1 = New DataTable
            dt1 = GetTable(strsql)
            If dt1.Rows.Count > 0 Then
                ' Grows the grid whenever a record exists, even if its amount is zero. Only the
                ' first record is read.
                sprOtherExemptDetails_Sheet1.RowCount += 1
                If Val(dt1.Rows(0).Item("NonTaxableAmt").ToString) <> 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dt1.Rows(0).Item("NonTaxableDesc").ToString
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = dt1.Rows(0).Item("NonTaxableAmt").ToString
                    i = i + 1
                End If
            End If
        End If
        ' Runs the exempt-details change handler with null arguments once every row above has been
        ' written.
        sprOtherExemptDetails_Change(Nothing, Nothing)
    End Function
End Class

' Fills the exempt-income text boxes and two spreadsheet grids on this form for the assessee in
' intAssesseeNo and the year in strAY. Other-income rows are sorted by their upper-cased source
' text into interest, capped dividend and other-exempt running totals. The first CGOther row then
' adds exempt gains and seeds two STCG sheet cells before CalculateTotalCG runs, and a summed
' zero-rate LTCG query adds to the LTCG total. Firm rows are appended to the partner sheet and
' their profit shares join the other-exempt total. strsql, dt1 and intM are shared fields that
' each query step overwrites in turn.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Function FillExemptIncome() As Double

        Dim curOtherExmptAmt As Double = 0
        Dim curDividend As Double = 0
        Dim curInterest As Double = 0
        Dim curLTCG As Double = 0
        Dim curOtherExmptIncome As Double = 0
        Dim strOtherIncome As String = ""
        Dim strOtherInfo As String = ""
        Dim curFirmShare As Double = 0

        'Dividend
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        For intM = 0 To dt1.Rows.Count - 1
            strOtherIncome = dt1.Rows(intM).Item("strOthIncomeSource").ToString
            ' Upper-casing makes the Case labels below match source text in any letter case.
            strOtherIncome = UCase(strOtherIncome)
            Select Case strOtherIncome
                Case "DIVIDEND"
                    ' Val reads only the leading number of the text, so an empty or non-numeric
                    ' amount adds 0.
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    ' Each such row is capped on its own before summing: 1,500,000 adds 1,000,000,
                    ' while 250,000 adds 250,000.
                    curDividend += If(Val(dt1.Rows(intM).Item("OthIncome").ToString) > 1000001, 1000000, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "PPF INTEREST"
                    curInterest += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT"
                    curInterest += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "SUM RECEIVED UNDERA LIFE INSURANCE POLICY"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case Else
                    ' Unlisted sources are judged by their free-text info: any mention of EXEMPT
                    ' makes the row exempt. It counts as interest when the source text also
                    ' contains INTEREST, and otherwise as other exempt income. Rows without EXEMPT
                    ' add nothing.
                    strOtherInfo = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                    If UCase(strOtherInfo).Contains("EXEMPT") And UCase(strOtherIncome).Contains("INTEREST") Then
                        curInterest += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    ElseIf UCase(strOtherInfo).Contains("EXEMPT") Then
                        curOtherExmptIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    End If
            End Select
        Next


        'FSTCG Exempt
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired,BuyBackShare From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first CGOther row is read, and nothing is added when the assessee has no row.
        If dt1.Rows.Count > 0 Then
            curLTCG += Val(dt1.Rows(0).Item("LTCG10").ToString)
            curOtherExmptIncome += Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
            curOtherExmptIncome += Val(dt1.Rows(0).Item("LandAcquired").ToString)
            curOtherExmptIncome += Val(dt1.Rows(0).Item("BuyBackShare").ToString)

            ' These cells must be set before CalculateTotalCG below so that the recalculated STCG
            ' totals include the section 94(7) amounts.
            sprSTCG_Sheet1.Cells(25, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(49, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        CalculateTotalCG()
        'LTCG
        Dim strCG4 As String = ""
        strCG4 = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        ' Only listed securities and units taxed at a zero rate as LTCG are summed. When no row
        ' matches and the result text is empty, Val yields 0.
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & If(strCG4, "") & ""
        curLTCG += Val(Getsqlvalue(strsql, Nothing).ToString)
        txtInterestExmptIncome.Text = curInterest
        txtDividendExmptIncome.Text = curDividend
        ' A net capital loss is shown as 0 rather than as a negative exempt amount.
        txtLTCGExmptIncome.Text = IIf(curLTCG < 0, 0, curLTCG)

        curFirmShare = 0
        strsql = "SELECT FirmName,FirmPAN,Sec92EFlag,AOPProfitSharFlag,ProfitPer,CapitalBalanceOn31stMarch,AOPProfitShare FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' New partner rows are appended after the rows already filled, and the sheet grows by
            ' one row whenever the next index reaches RowCount.
            Dim intQK As Short = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount
            For intM = 0 To dt1.Rows.Count - 1
                With sprSchIFPartenerDetail_Sheet1
                    If intQK >= .RowCount Then
                        .RowCount += 1
                    End If
                    ' Firms with a zero or negative AOP profit share are skipped and do not
                    ' advance intQK.
                    If Val(dt1.Rows(intM).Item("AOPProfitShare").ToString) > 0 Then
                        .Cells(intQK, 0).Text = dt1.Rows(intM).Item("FirmName").ToString
                        .Cells(intQK, 1).Text = dt1.Rows(intM).Item("FirmPAN").ToString
                        ' Only the first character of the flag is shown, and an empty flag leaves
                        ' the cell untouched.
                        If dt1.Rows(intM).Item("Sec92EFlag").ToString <> "" Then .Cells(intQK, 3).Text = dt1.Rows(intM).Item("Sec92EFlag").ToString.Substring(0, 1)
                        ' The stored percentage is converted to a fraction: 25 becomes 0.25.
                        .Cells(intQK, 4).Value = Val(dt1.Rows(intM).Item("ProfitPer").ToString) / 100
                        .Cells(intQK, 5).Value = dt1.Rows(intM).Item("AOPProfitShare").ToString
                        ' A share counts toward exempt income only when its flag text is exactly
                        ' "False".
                        If dt1.Rows(intM).Item("AOPProfitSharFlag").ToString = "False" Then
                            curFirmShare += Val(dt1.Rows(intM).Item("AOPProfitShare").ToString)
                        End If
                        .Cells(intQK, 6).Value = dt1.Rows(intM).Item("CapitalBalanceOn31stMarch").ToString
                        intQK += 1
                    End If
                End With
            Next
        End If
        ' The sheet's change handler is called directly so that totals depending on the newly
        ' filled partner rows are recomputed.
        sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' The summed profit share from BussIncomeFromFirm is added on top of the qualifying AOP
        ' shares collected above.
        curFirmShare += Val(Getsqlvalue(strsql, Nothing).ToString)

        ' The other-exempt box shows the listed and capital-gain exemptions plus all firm profit
        ' shares. For example, 40,000 of other exempt income and 15,000 of firm share gives
        ' 55,000.
        txtOtherExemptIncome.Text = curOtherExmptIncome + curFirmShare
    End Function

End Class

' Collects an assessee's exempt income for one assessment year, keyed by the shared intAssesseeNo
' and strAY, and shows the totals on the form. It sorts OthIncome rows into dividend,
' exempt-interest and other-exempt totals by source name. It then adds exempt amounts from CGOther
' and zero-rate long-term gains from capitalGain. It writes two CGOther values into the STCG sheet
' before calling CalculateTotalCG. Finally it sums profit shares from two tables. Queries run
' through GetTable and Getsqlvalue, using the shared strsql and dt1.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results reach the caller only through the form's text boxes and two sheet cells, each of
    ''' which is overwritten on every call.
    ''' </summary>
    Private Function CalExemptIncome() As Double
        Dim intExamptIncome As Double
        Dim dblDividend As Double = 0, dblDividendExmptIncome As Double, dblInterestExmptIncome As Double, dblLTCGExmptIncome As Double, dblOtherExemptIncome As Double
        Dim StrOtherIncFinal As String = "", SrOtherExempt As String = ""
        Dim dblProfitShare As Double = 0
        ' Each running total starts at zero, so repeated calls recompute from the database rather
        ' than adding to earlier results.
        dblDividendExmptIncome = 0 : dblInterestExmptIncome = 0 : dblLTCGExmptIncome = 0 : dblOtherExemptIncome = 0
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Each row is routed by its upper-cased source name. Amounts go through Val, so "1500abc"
        ' adds 1500 and non-numeric text adds 0.
        For intM = 0 To dt1.Rows.Count - 1
            StrOtherIncFinal = dt1.Rows(intM).Item("strOthIncomeSource").ToString.ToUpper
            StrOtherIncFinal = UCase(StrOtherIncFinal)
            Select Case StrOtherIncFinal
                Case "DIVIDEND"
                    dblDividend = dblDividend + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ' PPF interest and accrued Sukanya Samridhi interest both go to the
                ' exempt-interest total.
                Case "PPF INTEREST" 'interest exempt
                    dblInterestExmptIncome = dblInterestExmptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT" 'interest exempt
                    dblInterestExmptIncome = dblInterestExmptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ' Each of these named sources counts as other exempt income whatever OthIncOthInfo
                ' says.
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "SUM RECEIVED UNDER A LIFE INSURANCE POLICY"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case Else
                    ' An unlisted source counts only if its info text contains "EXEMPT". For
                    ' example, "BANK INTEREST" with info "exempt" goes to interest, "GIFT" with
                    ' "exempt" goes to other, and any source without "EXEMPT" is ignored.
                    SrOtherExempt = dt1.Rows(intM).Item("OthIncOthInfo").ToString.ToUpper
                    If SrOtherExempt.Contains("EXEMPT") And StrOtherIncFinal.Contains("INTEREST") Then
                        dblInterestExmptIncome = dblInterestExmptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    ElseIf SrOtherExempt.Contains("EXEMPT") Then
                        dblOtherExemptIncome = dblOtherExemptIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    End If
                    '-- Other Information like Millitory pension,Judges pension etc.
            End Select
        Next
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first CGOther row is read. LTCG10 feeds the long-term total, while agricultural
        ' and land-acquisition amounts feed other exempt income.
        If dt1.Rows.Count > 0 Then
            dblLTCGExmptIncome = dblLTCGExmptIncome + IIf(IsDBNull(dt1.Rows(0)("LTCG10")), 0, Val(dt1.Rows(0)("LTCG10")))
            dblOtherExemptIncome = dblOtherExemptIncome + IIf(IsDBNull(dt1.Rows(0)("ExemptAgriculture")), 0, Val(dt1.Rows(0)("ExemptAgriculture")))
            dblOtherExemptIncome = dblOtherExemptIncome + IIf(IsDBNull(dt1.Rows(0)("LandAcquired")), 0, Val(dt1.Rows(0)("LandAcquired")))
            ' Both section 94(7) values are placed in column 4 of rows 25 and 49 just before
            ' CalculateTotalCG runs.
            sprSTCG_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947111A").ToString), 0, Val(dt1.Rows(0)("us947111A").ToString))
            sprSTCG_Sheet1.Cells(49, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947Not111A").ToString), 0, Val(dt1.Rows(0)("us947Not111A").ToString))
        End If
        CalculateTotalCG()

        Dim strCGFilter As String = ""
        ' Selects long-term gains on listed securities and fund units that carry a zero tax rate.
        strCGFilter = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strCGFilter$ & ""
        ' SUM yields DBNull when no rows match, and that case adds 0. The query is sent twice,
        ' once for the null test and once for the value.
        dblLTCGExmptIncome = dblLTCGExmptIncome + IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))

        txtInterestExmptIncome.Text = dblInterestExmptIncome
        txtDividendExmptIncome.Text = dblDividend
        ' A net long-term figure below zero is shown as 0, so -5000 displays as 0. The other
        ' totals are shown unclamped.
        txtLTCGExmptIncome.Text = IIf(dblLTCGExmptIncome < 0, 0, dblLTCGExmptIncome)
        txtOtherExemptIncome.Text = dblOtherExemptIncome
        dblProfitShare = 0
        ' AOP profit share counts only rows whose flag is '0'. Here AssesseeNo is compared
        ' unquoted.
        strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and AOPProfitSharFlag='0'"
        dblProfitShare = dblProfitShare + IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' Firm profit share is added to the AOP share, with DBNull again taken as 0, and the
        ' combined figure is shown.
        dblProfitShare = dblProfitShare + IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
        txtShareProfitFirm.Text = dblProfitShare
    End Function


End Class

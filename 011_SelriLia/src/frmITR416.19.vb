' Collects the assessee's exempt income for the current assessment year from several tables and
' shows it in four text boxes: interest, dividend, long-term capital gains and other.
' CalExemptIncome first classifies other-income rows by their source text, then adds figures from
' the CGOther row, the zero-rate listed long-term capital gains and the AOP and firm profit
' shares. Along the way it writes two capital-gain values into the short-term sheet, calls
' CalculateTotalCG, and may append the AOP share to the partner grid and raise that grid's change
' handler. The shared fields strsql and dt1 are overwritten at each query step.
Imports System.Data
Imports System.Data.SqlClient
Imports System.String


Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    Private Function CalExemptIncome() As Double

        Dim strIncomeSource As String
        Dim dblDividendIncome As Double
        Dim dblInterestIncome As Double
        Dim dblLTCGIncome As Double
        Dim dblOtherIncome As Double
        Dim dblShareInAOPFirm As Double
        Dim dblShareInAOPFirmPart As Double
        Dim dblTemp As Double = 0
        Dim StrTemp As String = ""
        Dim StrOthInfo As String = ""
        Dim dblAROI As Double = 0

        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Each row's amount goes to exactly one bucket, chosen by its upper-cased source text, or
        ' is skipped.
        For intM = 0 To dt1.Rows.Count - 1

            StrTemp = dt1.Rows(intM).Item("strOthIncomeSource").ToString
            StrTemp = UCase(StrTemp)
            Select Case StrTemp
                Case "DIVIDEND"
                    dblDividendIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "PPF INTEREST"
                    dblInterestIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT"
                    dblInterestIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "SUM RECEIVED UNDERA LIFE INSURANCE POLICY"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ' An unlisted source counts only if its extra info mentions EXEMPT. It goes to
                ' interest if the source text also contains INTEREST, otherwise to other. A source
                ' such as "BANK INTEREST" with info "exempt" lands in interest, while one without
                ' EXEMPT in its info is ignored.
                Case Else
                    StrOthInfo = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                    If UCase(StrOthInfo).Contains("EXEMPT") And UCase(StrTemp).Contains("INTEREST") Then
                        dblInterestIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    ElseIf UCase(StrOthInfo).Contains("EXEMPT") Then
                        dblOtherIncome += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    End If
            End Select
        Next
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where " & _
                  " AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first CGOther row is read; more rows for the same assessee and year would be
        ' ignored.
        If dt1.Rows.Count > 0 Then
            dblLTCGIncome += Val(dt1.Rows(0).Item("LTCG10").ToString)
            dblOtherIncome += Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
            dblOtherIncome += Val(dt1.Rows(0).Item("LandAcquired").ToString)
            ' These two values go straight into fixed cells of the short-term sheet, before
            ' CalculateTotalCG runs.
            sprSTCG_Sheet1.Cells(25, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(49, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        CalculateTotalCG()
        Dim LTCGFilter As String = ""
        ' Only long-term gains on listed shares, securities or fund units taxed at rate 0 count as
        ' exempt here.
        LTCGFilter = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & LTCGFilter
        dblLTCGIncome += Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        txtInterestExmptIncome.Text = dblInterestIncome
        txtDividendExmptIncome.Text = dblDividendIncome
        ' A net loss from the two LTCG sources is shown as 0 rather than as a negative exemption.
        txtLTCGExmptIncome.Text = IIf(dblLTCGIncome < 0, 0, dblLTCGIncome)
        dblTemp = 0
        ' The AOP share is kept in dblTemp so it can be combined with the firm share below.
        strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dblTemp = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        If dblTemp > 0 Then
            With sprSchIFPartenerDetail_Sheet1
                Dim intRows As Short = .NonEmptyRowCount
                ' The value goes into column 5 of the first empty row, and the grid grows by one
                ' row when every row is already filled.
                If intRows >= .RowCount Then .RowCount += 1
                .Cells(intRows, 5).Value = dblTemp
                ' The change handler is invoked directly because setting the cell in code is not
                ' treated here as a user edit.
                Call sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
            End With
        End If
        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' dblTemp now holds AOP share plus firm share. For example, AOP 5000, firm 2000 and other
        ' 1000 give 8000 for other exempt income.
        dblTemp += Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        txtOtherExemptIncome.Text = dblOtherIncome + dblTemp
    End Function
End Class

' Gathers an assessee's exempt income for one assessment year from several tables, shows the
' totals in four text boxes, then fills the firm profit-share grid. CalExemptIncome sorts
' OthIncome rows into interest, dividend and other buckets by their source text. It then adds the
' CGOther row and the listed long-term gains taxed at zero, and writes two values into the
' capital-gain sheet before calling CalculateTotalCG. It relies on shared form state:
' intAssesseeNo and strAY pick the records, while strsql and dt1 are reused for each query.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Function CalExemptIncome() As Double
        Dim Total As Double
        Dim dblDividendnottaxable, dblDividend As Double
        Dim dblInterest, dblInterestExempt As Double
        Dim dblOthIncome As Double
        Dim strIncSource, strOthInfo As String
        Dim dblLTCGExempt, dblOtherExempt As Double

        ' Each bucket is reset to zero on every call, so totals never carry over from an earlier
        ' assessee or year.
        dblDividend = 0
        dblDividendnottaxable = 0
        dblInterest = 0
        dblInterestExempt = 0
        dblOthIncome = 0

        ' Only rows with MinorNo '0' are read, so income recorded under a minor is left out of
        ' these totals.
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo" _
               & " from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " _
               & " and AY='" & strAY.ToString & "' and MinorNo='0'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)

        strIncSource = ""
        strOthInfo = ""
        dblLTCGExempt = 0
        dblOtherExempt = 0

        ' Source names are upper-cased before matching, so "Dividend" and "DIVIDEND" reach the
        ' same case. A source is picked by name only when it matches the listed text exactly,
        ' spaces and punctuation included.
        For intM = 0 To dt1.Rows.Count - 1
            strIncSource = IIf(IsDBNull(dt1.Rows(intM)("strOthIncomeSource").ToString), "", dt1.Rows(intM)("strOthIncomeSource").ToString)
            strIncSource = UCase(strIncSource)
            Select Case strIncSource
                Case "DIVIDEND"
                    ' Val reads the leading numeric part of the text and yields 0 for empty text,
                    ' so a blank amount adds nothing.
                    dblDividend += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "PPF INTEREST"
                    dblInterestExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "SUM RECEIVED UNDER A LIFE INSURANCE POLICY"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                ' Unlisted sources count only when their extra info mentions EXEMPT in any case.
                ' For example, source "Bank Interest" with info "exempt" goes to interest exempt,
                ' source "Gift" with the same info goes to other exempt, and a row without EXEMPT
                ' is ignored.
                Case Else
                    strOthInfo = IIf(IsDBNull(dt1.Rows(intM)("OthIncOthInfo").ToString), "", dt1.Rows(intM)("OthIncOthInfo").ToString)
                    If UCase(strOthInfo).Contains("EXEMPT") And UCase(strIncSource).Contains("INTEREST") Then
                        dblInterestExempt += Val(dt1.Rows(intM)("OthIncome").ToString)

                    ElseIf UCase(strOthInfo).Contains("EXEMPT") Then
                        dblOtherExempt += Val(dt1.Rows(intM)("OthIncome").ToString)
                    End If
            End Select
        Next

        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture From CGOther " _
               & "Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)

        ' Only the first CGOther row is used; when there is none, the two sheet cells keep
        ' whatever they already held.
        If dt1.Rows.Count > 0 Then
            dblLTCGExempt += IIf(IsDBNull(dt1.Rows(0)("LTCG10")), 0, Val(dt1.Rows(0)("LTCG10")))
            dblOtherExempt += IIf(IsDBNull(dt1.Rows(0)("ExemptAgriculture")), 0, Val(dt1.Rows(0)("ExemptAgriculture")))
            sprSTCG_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947111A").ToString), 0, Val(dt1.Rows(0)("us947111A").ToString))
            sprSTCG_Sheet1.Cells(49, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947Not111A").ToString), 0, Val(dt1.Rows(0)("us947Not111A").ToString))
        End If

        ' CalculateTotalCG runs after the two sheet cells are written, so any totals it builds
        ' from the sheet see these values.
        CalculateTotalCG()
        Dim strWhere As String

        strWhere = ""
        'Modified on 26/07/2014 Only LTCG From List Shares And Securities or Units Exempt
        strWhere = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units')" _
             & " and CGType='LTCG' and TaxRate=0"
        ' SUM returns NULL when no matching rows exist, and the null check below turns that into
        ' 0.
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain" _
               & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strWhere

        ' The same query is sent twice, once for the null test and once for the value.
        dblLTCGExempt += IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))

        txtInterestExmptIncome.Text = dblInterestExempt
        txtDividendExmptIncome.Text = dblDividend
        txtLTCGExmptIncome.Text = dblLTCGExempt
        txtOtherExemptIncome.Text = dblOtherExempt
        Dim dblProfitShareTmp As Double

        dblProfitShareTmp = 0
        strsql = "SELECT FirmPAN,ProfitShare FROM BussIncomeFromFirm" _
               & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' k tracks the next grid row to write, starting at the top of the grid.
        Dim k As Int16 = 0


        If dt1.Rows.Count > 0 Then


            For intM = 0 To dt1.Rows.Count - 1


                ' The grid grows by one row whenever k reaches its last row, so one empty row
                ' stays below the filled ones. With 3 rows and three firms, rows 0 and 1 fill as
                ' they are, at k=2 the count becomes 4, and row 3 is left blank.
                If k >= (sprAOPShare_Sheet1.RowCount - 1) Then
                    sprAOPShare_Sheet1.RowCount += 1
                End If

                sprAOPShare_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(dt1.Rows(intM)("FirmPAN")), "", dt1.Rows(intM)("FirmPAN").ToString)
                sprAOPShare_Sheet1.Cells(k, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("ProfitShare")), 0, Val(dt1.Rows(intM)("ProfitShare")))

                k += 1
            Next
        End If

        ' The change handler is invoked directly with no sender or event data, so its logic reruns
        ' over the rows just written.
        sprAOPShare_Change(Nothing, Nothing)
    End Function
End Class

' Builds the exempt-income view for the current assessee and assessment year (the form fields
' intAssesseeNo and strAY). It reads other-income rows, the CGOther record, listed-security
' capital gains and firm and AOP profit shares, and writes them into the sprExempt grid, three
' total text boxes and two cells of the STCG sheet. Each query goes through the shared strsql and
' dt1 fields, via GetTable or Getsqlvalue. CalculateTotalCG runs only after the STCG cells are
' written, and sprExempt_Change runs last, once every grid row is in place.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Support.UI
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid rows are filled in from row 0 by the counter IntX, which carries across all sources.
    ''' Dividend, interest and long-term capital gain amounts are only summed into the text boxes.
    ''' </summary>
    Private Function FillExemptIncome() As Double
        Dim dblItIntExmpt As Double
        Dim dblLTCGExmpt As Double
        Dim dblDividendIncome As Double
        Dim dblProfitShare As Double


        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
        " and AY='" & strAY.ToString & "' and MinorNo='0'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim a As String
        Dim b As String
        Dim IntX As Int16 = 0
        For intM = 0 To dt1.Rows.Count - 1
            Select Case UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString)
                Case "DIVIDEND"
                    ' The grid grows whenever IntX reaches its last row, so one empty row stays
                    ' below the filled rows. With 3 rows, writing at IntX 2 first raises the count
                    ' to 4.
                    If IntX >= sprExempt_Sheet1.RowCount - 1 Then
                        sprExempt_Sheet1.RowCount += 1
                    End If
                    sprExempt_Sheet1.Cells(IntX, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                    sprExempt_Sheet1.Cells(IntX, 1).Value = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    IntX += 1

                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    ' Each entry is capped on its own before being summed. An entry of 1,500,000
                    ' adds 1,000,000, while one of 400,000 adds 400,000.
                    If Val(dt1.Rows(intM).Item("OthIncome").ToString) > 1000001 Then
                        dblDividendIncome = dblDividendIncome + 1000000
                    Else
                        dblDividendIncome = dblDividendIncome + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    End If

                Case "PPF INTEREST"
                    dblItIntExmpt = dblItIntExmpt + Val(dt1.Rows(intM).Item("OthIncome").ToString)

                Case "DAILY ALLOWANCES RECEIVED BY MLA", "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964", _
                    "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT", "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL", _
                    "INCOME OF PRASAR BHARATI 10(23BBH)", "SUM RECEIVED UNDER A LIFE INSURANCE POLICY", "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO.", _
                    "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA", "INCOME OF NEW PENSION SYSTEM TRUST"

                    If IntX >= sprExempt_Sheet1.RowCount - 1 Then
                        sprExempt_Sheet1.RowCount += 1
                    End If
                    sprExempt_Sheet1.Cells(IntX, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                    sprExempt_Sheet1.Cells(IntX, 1).Value = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    IntX += 1

                Case Else
                    ' Unlisted sources count only when their extra info contains "EXEMPT". Exempt
                    ' interest goes to the interest total, other exempt sources get their own grid
                    ' row, and all remaining rows are skipped.
                    If UCase(dt1.Rows(intM).Item("OthIncOthInfo").ToString).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("INTEREST") Then
                        dblItIntExmpt += Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    ElseIf UCase(dt1.Rows(intM).Item("OthIncOthInfo").ToString).Contains("EXEMPT") Then
                        ' This branch and the later added rows grow the grid by one before each
                        ' write, not by the spare-row check above.
                        sprExempt_Sheet1.RowCount += 1
                        sprExempt_Sheet1.Cells(IntX, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprExempt_Sheet1.Cells(IntX, 1).Value = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        IntX += 1
                    End If
            End Select
        Next
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & _
                    "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first CGOther row is read. If there is none, no agriculture or land rows are
        ' added and the STCG cells keep their values.
        If dt1.Rows.Count > 0 Then
            dblLTCGExmpt = dblLTCGExmpt + Val(dt1.Rows(0).Item("LTCG10").ToString)
            If Val(dt1.Rows(0).Item("ExemptAgriculture").ToString) > 0 Then
                sprExempt_Sheet1.RowCount += 1
                sprExempt_Sheet1.Cells(IntX, 0).Text = "Agriculture"
                sprExempt_Sheet1.Cells(IntX, 1).Value = Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
                IntX += 1
            End If
            If Val(dt1.Rows(0).Item("LandAcquired").ToString) > 0 Then
                sprExempt_Sheet1.RowCount += 1
                sprExempt_Sheet1.Cells(IntX, 0).Text = "Land Acquired"
                sprExempt_Sheet1.Cells(IntX, 1).Value = Val(dt1.Rows(0).Item("LandAcquired").ToString)
                IntX += 1
            End If

            sprSTCG_Sheet1.Cells(25, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(49, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        ' Runs after the two STCG cells are set, so the values copied from CGOther are already in
        ' the sheet when it runs.
        CalculateTotalCG()

        a = ""
        ' Matches long-term gains on listed shares, units and mutual funds taxed at rate 0. Their
        ' sum is added to the LTCG10 amount from CGOther.
        a = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & a & ""
        dblLTCGExmpt += Val(Getsqlvalue(strsql, Nothing).ToString)

        txtInterestExmptIncome.Text = dblItIntExmpt
        txtDividendExmptIncome.Text = dblDividendIncome
        ' A negative total is shown as 0. For example, LTCG10 of 10,000 plus a summed loss of
        ' -15,000 displays 0.
        txtLTCGExmptIncome.Text = IIf(dblLTCGExmpt < 0, 0, dblLTCGExmpt)

        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString _
        & " And AY = '" & strAY & "'"
        dblProfitShare = Val(Getsqlvalue(strsql, Nothing).ToString)
        If dblProfitShare > 0 Then
            ' Each profit-share source that sums above zero gets its own grid row labelled "Profit
            ' Share", so both sources can appear.
            sprExempt_Sheet1.RowCount += 1
            sprExempt_Sheet1.Cells(IntX, 0).Text = "Profit Share"
            sprExempt_Sheet1.Cells(IntX, 1).Value = dblProfitShare
            IntX += 1
        End If
        strsql = "SELECT sum(AOPProfitShare) FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString _
        & " And AY = '" & strAY & "'"
        dblProfitShare = Val(Getsqlvalue(strsql, Nothing).ToString)
        If dblProfitShare > 0 Then
            sprExempt_Sheet1.RowCount += 1
            sprExempt_Sheet1.Cells(IntX, 0).Text = "Profit Share"
            sprExempt_Sheet1.Cells(IntX, 1).Value = dblProfitShare
        End If

        ' Calls the grid's change handler directly with no sender or event arguments, once every
        ' exempt row has been written.
        sprExempt_Change(Nothing, Nothing)

    End Function
End Class

' Loads one assessee's saved figures from the database into this form's FarPoint grids and text
' boxes. FillBSPLDetails copies the description and amount rows stored under one header for the
' financial year into a given sheet. FillScheduleOS sorts the year's other-income rows into
' category totals and adds common expenses. It writes those totals to text boxes and to
' consecutive rows of sprOSOther_Sheet1, then runs that grid's change handler. Both methods build
' their query in the shared strsql field, from the shared assessee number and year fields, and
' fetch it through Connect.GetTable.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.Office.Interop

Imports CrystalDecisions.ReportSource

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub FillBSPLDetails(ByVal strBSPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView)
        ' Empties the whole sheet first, so rows left from a previously shown header do not mix
        ' with the new ones.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)
        Dim dtBSPL As DataTable
        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "' AND Header='" & strBSPLDetails.ToString & "'"

        dtBSPL = Connect.GetTable(strsql)
        For i As Integer = 0 To dtBSPL.Rows.Count - 1
            ' Adds a row once i reaches the last existing row, so one blank row always stays below
            ' the data. With 3 rows and 5 records, the sheet grows at i=2, 3 and 4 and ends with 6
            ' rows.
            If Not (i < sprSpreadSheet.Rows.Count - 1) Then
                sprSpreadSheet.Rows.Count += 1
            End If
            sprSpreadSheet.Cells(i, 0).Text = IIf(IsDBNull(dtBSPL.Rows(i).Item("Discription").ToString), "", dtBSPL.Rows(i).Item("Discription").ToString)
            ' A null amount becomes an empty cell instead of a zero.
            sprSpreadSheet.Cells(i, 1).Value = IIf(IsDBNull(dtBSPL.Rows(i).Item("Amount")), "", dtBSPL.Rows(i).Item("Amount"))

        Next
    End Sub
    Private Sub FillScheduleOS()
        ' Any runtime error jumps to L1, which logs it and leaves the method. Totals and cells
        ' already written before the error stay as they are.
        On Error GoTo L1

        Dim dblIncDeemedDiv As Double
        Dim dblWinnings As Double
        Dim dblIncDividends As Double
        Dim dblPension As Double
        Dim dblDepreciationSec57 As Double
        Dim dblExpensesSec57 As Double
        Dim dblRentalIncome As Double
        Dim dblInterestIncome As Double
        Dim Desc As String
        Dim Value As String
        Dim rownum As Int16
        Dim dblExpensesSec57RaceHorses As Double
        Dim dblReceiptsRaceHorse As Double
        Dim dblIncRoyalty_A As Double
        Dim dblIncRoyalty_B As Double

        dblIncDeemedDiv = 0
        dblWinnings = 0
        dblIncDividends = 0
        dblPension = 0
        dblDepreciationSec57 = 0
        dblExpensesSec57 = 0
        dblRentalIncome = 0
        dblInterestIncome = 0
        dblExpensesSec57RaceHorses = 0
        dblReceiptsRaceHorse = 0
        dblIncRoyalty_A = 0
        dblIncRoyalty_B = 0

        Dim dtOIOthers As New DataTable
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtOIOthers = Connect.GetTable(strsql)

        ' Branch order decides the bucket, because the first match wins. PPF interest, Sukanya
        ' Samriddhi interest and rows whose description contains EXEMPT are skipped before the
        ' general INTEREST test, so they never reach the interest total.
        If dtOIOthers.Rows.Count > 0 Then
            For i As Integer = 0 To dtOIOthers.Rows.Count - 1
                Value = UCase(dtOIOthers.Rows(i).Item("strOthIncomeSource").ToString)
                Desc = dtOIOthers.Rows(i).Item("OthIncOthInfo").ToString
                If Value = "OTHER DIVIDENT" Then
                    dblIncDividends = dblIncDividends + dtOIOthers.Rows(i).Item("OthIncome")
                    dblExpensesSec57 = dblExpensesSec57 + dtOIOthers.Rows(i).Item("OthIncExpenses")
                ElseIf Value = "PPF INTEREST" Then
                ElseIf Value.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then
                ElseIf UCase(Desc).Contains("EXEMPT") Then
                ElseIf Value = "FAMILY PENSION" Then
                    ' Family pension adds the taxable column, OthIncTaxable, while the other
                    ' buckets add the gross OthIncome.
                    dblPension = dblPension + dtOIOthers.Rows(i).Item("OthIncTaxable")
                    dblExpensesSec57 = dblExpensesSec57 + dtOIOthers.Rows(i).Item("OthIncExpenses")
                ElseIf Value.Contains("INTEREST") Then
                    ' Val on the text form turns a blank or null cell into 0 before adding.
                    dblInterestIncome = dblInterestIncome + Val(dtOIOthers.Rows(i).Item("OthIncome").ToString)
                    dblExpensesSec57 = dblExpensesSec57 + Val(dtOIOthers.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf Value.Contains("RENT") Then
                    dblRentalIncome = dblRentalIncome + dtOIOthers.Rows(i).Item("OthIncome")
                    dblExpensesSec57 = dblExpensesSec57 + dtOIOthers.Rows(i).Item("OthIncExpenses")
                ElseIf Value = "INCOME FROM OWNING RACE HORSES" Then
                    dblReceiptsRaceHorse = dblReceiptsRaceHorse + dtOIOthers.Rows(i).Item("OthIncome")
                    dblExpensesSec57RaceHorses = dblExpensesSec57RaceHorses + dtOIOthers.Rows(i).Item("OthIncExpenses")
                ElseIf Value.Contains("WINNINGS") Then
                    dblWinnings = dblWinnings + dtOIOthers.Rows(i).Item("OthIncome")
                ElseIf Value.Contains("TAX ON DIVIDEND OF AN INDIAN COMPANY FROM SPECIFIED FOREIGN COMPANY-115BBD") Then
                    dblIncDeemedDiv = dblIncDeemedDiv + Val(dtOIOthers.Rows(i).Item("OthIncome").ToString)
                ElseIf Value = "Income from Royalty and Technical Services [u/s 115A(1)(b)(A)]" Then
                    dblIncRoyalty_A = dblIncRoyalty_A + Val(dtOIOthers.Rows(i).Item("OthIncome").ToString)
                ElseIf Value = "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]" Then
                    dblIncRoyalty_B = dblIncRoyalty_B + Val(dtOIOthers.Rows(i).Item("OthIncome").ToString)
                ElseIf Val(dtOIOthers.Rows(i).Item("OthIncTaxable").ToString) <> 0 And Not UCase(Desc).Contains("EXEMPT") Then
                    dblPension = dblPension + dtOIOthers.Rows(i).Item("OthIncome")
                    dblExpensesSec57 = dblExpensesSec57 + dtOIOthers.Rows(i).Item("OthIncExpenses")
                End If
            Next
        End If

        ' Common expenses are split by an exact, case-sensitive match. Rows named Depreciation get
        ' their own total, and every other description adds to the section 57 expenses.
        strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & strAY.ToString & "'"
        dtOIOthers = Connect.GetTable(strsql)
        If (dtOIOthers.Rows.Count > 0) Then
            For i As Integer = 0 To dtOIOthers.Rows.Count - 1
                Value = dtOIOthers.Rows(i).Item("ExpenseDescription")
                If (Value = "Depreciation") Then
                    dblDepreciationSec57 = dblDepreciationSec57 + dtOIOthers.Rows(i).Item("Amount")
                Else
                    dblExpensesSec57 = dblExpensesSec57 + dtOIOthers.Rows(i).Item("Amount")
                End If
            Next
        End If

        ' Option Strict Off lets these Double totals be assigned to Text directly.
        txtDividendsIncome.Text = dblIncDividends
        txtInterestIncome.Text = dblInterestIncome
        txtRentalIncome.Text = dblRentalIncome

        rownum = 0

        ' Clubbing income from the first tax-details row is folded into Others, so dtTaxDetails
        ' must already be loaded when this runs.
        If dtTaxDetails.Rows.Count > 0 Then
            dblPension = dblPension + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString))
        End If
        If Not dblPension = 0 Then
            ' Uses the same keep-one-spare-row growth rule as FillBSPLDetails.
            If Not (rownum < sprOSOther_Sheet1.RowCount - 1) Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = dblPension
            rownum = rownum + 1
        End If
        If Not (dblWinnings = 0) Then
            ' Plain string comparison works here because assessment years share the YYYY-YY form.
            ' For example, "2018-19" >= "2017-18" is true, so winnings go to the gross grid rather
            ' than to a row of this grid.
            If (strAY >= "2017-18") Then

                sprOtherGross_Sheet1.Cells(0, 1).Text = dblWinnings
            Else
                If Not (rownum < sprOSOther_Sheet1.RowCount - 1) Then
                    sprOSOther_Sheet1.RowCount += 1
                End If
                sprOSOther_Sheet1.Cells(rownum, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                sprOSOther_Sheet1.Cells(rownum, 1).Value = dblWinnings
                rownum = rownum + 1
            End If
        End If
        ' Each nonzero bucket takes the next free row, so the filled rows stay together in this
        ' fixed order: Others, winnings, 115BBD, then the two royalty totals.
        If Not dblIncDeemedDiv = 0 Then
            If Not (rownum < sprOSOther_Sheet1.RowCount - 1) Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            sprOSOther_Sheet1.Cells(rownum, 0).Text = "115BBD-Tax on Dividend of an Indian Company from specified foreign Company"
            sprOSOther_Sheet1.Cells(rownum, 1).Value = dblIncDeemedDiv
            rownum = rownum + 1
        End If

        If Not dblIncRoyalty_A = 0 Then

            If Not (rownum < sprOSOther_Sheet1.RowCount - 1) Then
                sprOSOther_Sheet1.RowCount += 1
            End If
            sprOSOther_Sheet1.Cells(rownum, 0).Text = "115A(1)(b)(A)- Income from royalty and technical services"
            sprOSOther_Sheet1.Cells(rownum, 1).Value = dblIncRoyalty_A
            rownum = rownum + 1
        End If
        If Not dblIncRoyalty_B = 0 Then

            If Not (rownum < sprOSOther_Sheet1.RowCount - 1) Then
                sprOSOther_Sheet1.RowCount += 1
            End If

            sprOSOther_Sheet1.Cells(rownum, 0).Text = "115A(1)(b)(A)- Income from royalty and technical services"
            sprOSOther_Sheet1.Cells(rownum, 1).Value = dblIncRoyalty_B
            rownum = rownum + 1

        End If

        ' The remaining totals are only shown in text boxes and get no grid rows.
        txtExpensesSec57.Text = dblExpensesSec57
        txtDepreciationSec57.Text = dblDepreciationSec57
        txtReceiptRaceHorse.Text = dblReceiptsRaceHorse
        txtDeductionSec57RaceHorse.Text = dblExpensesSec57RaceHorses

        ' Calls the grid's change handler directly, passing Nothing for sender and event args, so
        ' its logic runs after this fill. The handler must therefore cope with null arguments.
        sprOSOther_Change(Nothing, Nothing)
L0:
        Exit Sub

L1:
        ' Logs the error under the form and method name, then reports the logged errors.
        ClsError.LogError("frmITR6 - FillScheduleOS")
        ClsError.ReportErrors()
        ' Resume clears the error state and continues at L0, which exits normally.
        Resume L0
    End Sub
End Class

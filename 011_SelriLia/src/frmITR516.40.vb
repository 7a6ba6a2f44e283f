' Fills the business-and-profession schedule grids and the other-information grid of this form
' from the database, for the assessee in intAssesseeNo and the year in strAY. FillScheduleBP first
' reads the firm's partner salary, interest and MultiBuss setting, then lists each business
' activity. It works out net profit, asking the user whether speculative and specified business
' results are already in the profit and loss figure, and then applies the 44AD and 44AE
' presumptive amounts and the add/less adjustments. Next it copies the section 36, 37, 40, 40A,
' 43B, 10A and 10AA detail rows into their grids. It finishes by calling the grids' change
' handlers directly. Every query is built into the shared strsql field and run through Getsqlvalue
' or GetTable, and blnIsMySql picks between the convert(bigint, …) form of each sum and a plain
' sum.
Imports System.IO.StringReader
Imports System.Xml.XPath
Imports Microsoft.Office.Interop

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds each figure from separate single-value queries and writes it straight into fixed
    ''' cells of sprSchBP_Sheet1 (column 5) and sprOI_Sheet1 (column 4). Some cells are added to
    ''' rather than replaced, so the grids are expected to start empty. Later steps read back cells
    ''' written by earlier steps, such as row 1 of the schedule, so the order of the blocks matters.
    ''' </summary>
    Private Sub FillScheduleBP()
        Dim dtBusinessCode As New DataTable
        Dim blnFlag As Boolean = False
        Dim i As Integer
        Dim intProfit As Double
        Dim dblTotalIncome As Double
        Dim dblSalary As Double
        Dim dblInterest As Double
        ' Holds the MultiBuss column as text. The presumptive and set-off steps below treat the
        ' assessee as the multi-business (AOP) case only when this text is exactly "True".
        Dim blnAOP As String = ""
        Dim blnPresumptive As Boolean
        Dim dblPresumptive As Double
        ' Holds the last qualifying business's salary-and-interest figure; it is written once, to
        ' schedule row 8, after the business loop.
        Dim dblSIF As Double 'Salary & Interest to partners
        Dim strNotApplicable As String
        Dim dblInterestIncome As Double

        ' Partner salary, partner interest and the MultiBuss flag are read once for the whole
        ' year, with no business serial number. They are then reused for every business row.
        strsql = "SELECT MultiBuss FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        blnAOP = Getsqlvalue(strsql, Nothing).ToString
        strsql = "SELECT SalaryToPartners FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString &
                " AND AY = '" & strAY & "' "
        ' Val turns empty or non-numeric text into 0, so a missing salary or interest entry counts
        ' as zero.
        dblSalary = Val(Getsqlvalue(strsql, Nothing).ToString)
        strsql = "SELECT InterestToPartners FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString &
                " AND AY = '" & strAY & "' "
        dblInterest = Val(Getsqlvalue(strsql, Nothing).ToString)

        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString + " AND AY = '" & strAY & "' "
        dtBusinessCode = GetTable(strsql)

        ' Everything down to the set-off block for speculative and specified business depends on
        ' at least one business row existing. The salary-to-partners and section schedules further
        ' down run either way.
        If (dtBusinessCode.Rows.Count > 0) Then

            For i = 0 To dtBusinessCode.Rows.Count - 1
                ' Adds a grid row once i reaches the last existing row, which keeps one spare row
                ' below the data. For example, with RowCount 3 the grid grows to 4 when i is 2.
                If i >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If
                sprBusinessActivity_Sheet1.Cells(i, 0).Text = dtBusinessCode.Rows(i)("BusinessCode").ToString()
                ' Left-pads short codes with a single zero. "123" becomes "0123" and "12" becomes
                ' "012", while an empty code becomes "0".
                If Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) <= 3 Then
                    sprBusinessActivity_Sheet1.Cells(i, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(i, 0).Text
                End If

                sprBusinessActivity_Sheet1.Cells(i, 1).Text = dtBusinessCode.Rows(i)("BusinessName").ToString()
                sprBusinessActivity_Sheet1.Cells(i, 2).Text = dtBusinessCode.Rows(i)("BusinessNature").ToString()
                If dtBusinessCode.Rows(i)("Business").ToString() = "44AD Details" Then
                    blnPresumptive = True
                End If
                ' A null SetOffFlag gives False, otherwise the numeric value of the text is used.
                ' The field is overwritten on every row, so the last business row decides it.
                blnBPSetOff = IIf(IsDBNull(dtBusinessCode.Rows(i)("SetOffFlag")), False, Val(dtBusinessCode.Rows(i)("SetOffFlag").ToString()))
            Next i
            ' Total salary and interest received from firms goes to schedule row 38. IIf shows a
            ' blank cell instead of 0.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " &
                intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " &
                intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            End If
            dblInterestIncome = Val(Getsqlvalue(strsql, Nothing).ToString)
            sprSchBP_Sheet1.Cells(38, 5).Text = IIf(dblInterestIncome = 0, "", dblInterestIncome)

            ' Speculation and specified business totals are summed apart from other businesses.
            ' Both are needed to decide whether the user must be asked how the net profit was
            ' reported.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            End If
            Dim dblSpeculationProfit As Double = Val(Getsqlvalue(strsql, Nothing).ToString)
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            End If
            Dim dblSpecifiedProfit As Double = Val(Getsqlvalue(strsql, Nothing).ToString)
            Dim blnIncluded As Boolean
            ' The Yes/No prompt appears only when either special total is non-zero. Otherwise row
            ' 1 simply gets the total net profit of all businesses.
            If dblSpeculationProfit <> 0 Or dblSpecifiedProfit <> 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = vbYes Then
                    ' Yes means the two special results are already inside the reported profit.
                    ' Row 1 then gets the all-business total, rows 2 and 3 show the special parts
                    ' separately, and rows 67 and 72 repeat them.
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                        intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                        intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    sprSchBP_Sheet1.Cells(1, 5).Text = Getsqlvalue(strsql, Nothing)
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblSpeculationProfit
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblSpecifiedProfit
                    sprSchBP_Sheet1.Cells(67, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(72, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnIncluded = True
                Else
                    ' No means row 1 must exclude them. The sum is limited to the other business
                    ' natures, and the special totals go only to rows 67 and 72.
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE "
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE "
                    End If
                    strsql = strsql & "AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    sprSchBP_Sheet1.Cells(1, 5).Text = Getsqlvalue(strsql, Nothing)
                    sprSchBP_Sheet1.Cells(67, 5).Text = dblSpeculationProfit
                    sprSchBP_Sheet1.Cells(72, 5).Text = dblSpecifiedProfit
                    blnIncluded = False
                End If
            Else
                If blnIsMySql = False Then
                    strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                    intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Else
                    strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " &
                    intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                End If
                sprSchBP_Sheet1.Cells(1, 5).Text = Val(Getsqlvalue(strsql, Nothing).ToString)
                blnIncluded = False
            End If

            ' dblTotalIncome is read back from row 1 after one of the three branches above has
            ' filled it. In the Yes branch it therefore includes the speculation and specified
            ' results.
            dblTotalIncome = Val(sprSchBP_Sheet1.Cells(1, 5).Value)

            ' Second pass over the same business rows, which works out presumptive income for
            ' non-speculative and non-specified businesses whose Business text starts with 44AD or
            ' 44AE.
            For i = 0 To dtBusinessCode.Rows.Count - 1
                If dtBusinessCode.Rows(i)("BusOrProfNature").ToString <> "Speculation Business" And
                    dtBusinessCode.Rows(i)("BusOrProfNature").ToString <> "Specified Business" Then

                    ' Only the first four characters decide the case. Any other prefix leaves
                    ' blnFlag False, so the row gets no presumptive handling.
                    strNotApplicable = Strings.Left(dtBusinessCode.Rows(i)("Business").ToString, 4)
                    Select Case strNotApplicable
                        Case "44AD"
                            ' The presumptive amount for a 44AD business comes from a different
                            ' table or column depending on the trimmed nature text: contractors
                            ' and unlisted natures use DeemedProfit, LIC agents use the summed
                            ' BussLICAgent income, and government-bond agents use GovtAgentIncome.
                            Select Case dtBusinessCode.Rows(i)("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString &
                                        " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString &
                                        " And AY = '" & strAY & "' And BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                                Case "Agents of Govt. Bonds & Securities"
                                    strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString &
                                        " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                                Case Else
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString &
                                        " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                            End Select
                            dblPresumptive = Val(Getsqlvalue(strsql, Nothing).ToString)
                            blnFlag = True

                        ' For a 44AE business, the presumptive amount is the sum of Income44AE
                        ' over that business's goods-carriage rows.
                        Case "44AE"
                            If blnIsMySql = False Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE " &
                                "AssesseeNo = " & intAssesseeNo.ToString &
                                " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE " &
                                "AssesseeNo = " & intAssesseeNo.ToString &
                                " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                            End If
                            dblPresumptive = Val(Getsqlvalue(strsql, Nothing).ToString)
                            blnFlag = True
                    End Select
                    If blnFlag = True Then
                        Dim dbl44 As Double

                        ' dbl44 is this business's total of Add entries minus its total of Less
                        ' entries. For example, 20000 added and 5000 less gives 15000.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " &
                            intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Add'" & " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        dbl44 = Val(Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " &
                             intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Less'" & " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        dbl44 -= Val(Getsqlvalue(strsql, Nothing).ToString)

                        ' BookProfit and SalaryAllowable are read for this business's serial
                        ' number. When both are zero, the presumptive amount read above is kept
                        ' unchanged.
                        strsql = "SELECT BookProfit FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString &
                               " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        Dim dblBookProfit As Double = Val(Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT SalaryAllowable FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString &
                                 " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        Dim dblSalaryAllowable As Double = Val(Getsqlvalue(strsql, Nothing).ToString)

                        If dblBookProfit = 0 And dblSalaryAllowable = 0 Then
                        Else
                            ' In the multi-business case the larger of (profit in row 1 plus
                            ' dbl44) and the presumptive amount is kept. For example, 400000 +
                            ' 15000 against 380000 keeps 415000.
                            If blnAOP = "True" Then
                                If dblTotalIncome + dbl44 >= dblPresumptive Then
                                    dblPresumptive = dblTotalIncome + dbl44
                                Else
                                    dblPresumptive = dblPresumptive
                                End If
                            Else
                                ' Otherwise partner salary and interest are added back before
                                ' comparing. For example, 500000 + 100000 + 50000 against 600000
                                ' raises the amount to 650000.
                                If dblTotalIncome + dblSalary + dblInterest > dblPresumptive Then
                                    dblPresumptive = dblTotalIncome + dblSalary + dblInterest
                                End If
                            End If
                        End If

                        ' Each qualifying business is added to whatever its cell already holds,
                        ' row 53 for 44AD and row 54 for 44AE. Several businesses of the same kind
                        ' therefore add up.
                        Select Case Strings.Left(dtBusinessCode.Rows(i)("Business").ToString, 4)
                            Case "44AD"
                                sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + dblPresumptive
                            Case "44AE"
                                sprSchBP_Sheet1.Cells(54, 5).Text = Val(sprSchBP_Sheet1.Cells(54, 5).Value) + dblPresumptive
                        End Select
                        ' dblSIF is replaced on every qualifying business, so the last one decides
                        ' it. With a negative row-1 profit, it falls back to that business's own
                        ' NetProfitLoss plus dbl44.
                        If blnAOP = "True" Then
                            dblSIF = dblPresumptive
                        Else
                            If dblTotalIncome >= 0 Then
                                dblSIF = dblTotalIncome + dblSalary + dblInterest
                            Else
                                dblSIF = Val(dtBusinessCode.Rows(i)("NetProfitLoss").ToString) + dbl44
                            End If
                        End If
                    End If
                    ' The flag is reset for each row because it is declared once for the whole
                    ' method. Without the reset, a later non-presumptive business would reuse the
                    ' previous business's amount.
                    blnFlag = False
                End If

            Next i

            ' Negative totals in rows 53 and 54 are shown as 0.
            sprSchBP_Sheet1.Cells(53, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(53, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(53, 5).Value))
            sprSchBP_Sheet1.Cells(54, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(54, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(54, 5).Value))

            ' A negative dblSIF is written as 0. It stays 0 if no business qualified in the loop.
            sprSchBP_Sheet1.Cells(8, 5).Text = IIf(dblSIF < 0, 0, dblSIF)
            Dim dtBPAddLess As New DataTable
            ' Every add/less row of the year is read, across all businesses. Recognised
            ' descriptions are sent to their own schedule rows, and all others are added up by
            ' type.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString + " AND AY = '" & strAY & "'"

            dtBPAddLess = GetTable(strsql)
            Dim str As String
            Dim dblAdd As Double
            Dim dblLess As Double

            If dtBPAddLess.Rows.Count > 0 Then
                For i = 0 To dtBPAddLess.Rows.Count - 1
                    str = dtBPAddLess.Rows(i)("AddLessDesc").ToString.Trim

                    Select Case str
                        Case "Depreciation debited to P & L A/c"
                            ' Each recognised description takes its amount from AddLessAmount,
                            ' called with the same description text, and writes it to its own row.
                            sprSchBP_Sheet1.Cells(22, 5).Text = AddLessAmount("Depreciation debited to P & L A/c")
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(24, 5).Text = AddLessAmount("Depreciation allowable as per Income Tax act")
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' For income taken to other heads, the BussAdjDetails amounts for four
                            ' fixed descriptions fill rows 4 to 7. Val shows a missing sum as 0.
                            Dim strOtherHeads As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strOtherHeads & "'Salaries'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strOtherHeads & "'House Property'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strOtherHeads & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strOtherHeads & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(7, 5).Text = Val(Getsqlvalue(strsql, Nothing).ToString)
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            Dim strOtherHeads As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strOtherHeads & "'Salaries'"
                            ' For expenses taken to other heads, a null sum leaves rows 15 to 18
                            ' blank instead of writing 0.
                            sprSchBP_Sheet1.Cells(15, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                            strsql = strOtherHeads & "'House Property'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                            strsql = strOtherHeads & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                            strsql = strOtherHeads & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(18, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                        Case "Exempt Income included  in P & L A/c"
                            Dim strOtherHeads As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql = strOtherHeads & "'Shares of income from firm(s)'"
                            ' The two share-of-income rows are written from the raw query result,
                            ' without Val, into rows 10 and 11.
                            sprSchBP_Sheet1.Cells(10, 5).Text = Getsqlvalue(strsql, Nothing)
                            strsql = strOtherHeads & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(11, 5).Text = Getsqlvalue(strsql, Nothing)
                            ' Any other exempt-income descriptions are listed row by row in
                            ' sprBP1_Sheet1. It grows the same way as the activity grid, keeping
                            ' one spare row.
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dtPL As New DataTable
                            dtPL.Clear()
                            dtPL = GetTable(strsql)
                            If dtPL.Rows.Count > 0 Then
                                For intRow As Integer = 0 To dtPL.Rows.Count - 1
                                    If intRow >= sprBP1_Sheet1.RowCount - 1 Then sprBP1_Sheet1.RowCount += 1
                                    sprBP1_Sheet1.Cells(intRow, 0).Text = IIf(IsDBNull((dtPL.Rows(intRow)("Description"))), "", (dtPL.Rows(intRow)("Description")))
                                    sprBP1_Sheet1.Cells(intRow, 1).Text = Val(IIf(IsDBNull((dtPL.Rows(intRow)("Amount"))), "", (dtPL.Rows(intRow)("Amount"))))
                                Next
                                ' The button handler is invoked directly once the list is filled.
                                ' It runs only when at least one such row exists.
                                btnBP1_Click(New Object, New EventArgs)
                            End If
                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(19, 5).Text = AddLessAmount("Expenses debited to P & L A/c related to exempt income")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(28, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 36")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(29, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 37")
                        ' This description has an empty case, so rows with it are neither written
                        ' to a cell nor counted in dblAdd or dblLess.
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(31, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40A")
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(32, 5).Text = AddLessAmount("Amount debited to P & L A/c disallowable u/s 43B")
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(33, 5).Text = AddLessAmount("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006")
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(34, 5).Text = AddLessAmount("Deemed income u/s 41")
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            sprSchBP_Sheet1.Cells(35, 5).Text = AddLessAmount("Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA")
                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(36, 5).Text = AddLessAmount("Deemed income under section 43CA")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(40, 5).Text = AddLessAmount("Deduction allowable u/s 32(1)(iii)")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(42, 5).Text = AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(43, 5).Text = AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                            ' The amount allowable this year for earlier section 40 disallowances
                            ' is also copied to row 60 of the other-information grid.
                            sprOI_Sheet1.Cells(60, 4).Value = Val(sprSchBP_Sheet1.Cells(43, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(44, 5).Text = AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction u/s 35AC"
                            ' The two 35AC amounts come from BussAdjDetails by fixed description
                            ' and go to rows 46 and 47 as returned.
                            Dim strOtherHeads As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = strOtherHeads & "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(46, 5).Text = Getsqlvalue(strsql, Nothing)
                            strsql = strOtherHeads & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(47, 5).Text = Getsqlvalue(strsql, Nothing)
                        Case Else
                            ' Descriptions not matched above are summed by the exact AddLessType
                            ' text, "Add" or "Less". Rows with any other type are ignored, and a
                            ' null amount counts as 0.
                            If dtBPAddLess.Rows(i).Item("AddLessType") = "Add" Then
                                dblAdd += Val(IIf(IsDBNull(dtBPAddLess.Rows(i).Item("AddLessAmt")), 0, Val(dtBPAddLess.Rows(i).Item("AddLessAmt").ToString)))
                            ElseIf dtBPAddLess.Rows(i).Item("AddLessType") = "Less" Then
                                dblLess += Val(IIf(IsDBNull(dtBPAddLess.Rows(i).Item("AddLessAmt")), 0, Val(dtBPAddLess.Rows(i).Item("AddLessAmt").ToString)))
                            End If
                    End Select
                Next
                ' Rows 37 and 49 are set only when add/less rows exist, so with none they keep
                ' their earlier contents.
                sprSchBP_Sheet1.Cells(37, 5).Text = dblAdd
                sprSchBP_Sheet1.Cells(49, 5).Text = dblLess

            End If
            ' Here the MultiBuss text is compared without regard to case. In the multi-business
            ' case, partner interest and salary are added to the deduction total in row 49.
            If UCase(blnAOP) = "TRUE" Then
                sprSchBP_Sheet1.Cells(49, 5).Text = Val(sprSchBP_Sheet1.Cells(49, 5).Value) + dblInterest + dblSalary
            End If
            ' This block runs only when there is a speculation or specified result. It adds that
            ' business's own section 28 to 44DA additions and deductions to rows 68 and 69, or 73
            ' and 74 plus the 35AD deduction in row 76.
            If dblSpeculationProfit <> 0 Or dblSpecifiedProfit <> 0 Then
                For i = 0 To dtBusinessCode.Rows.Count - 1
                    If dtBusinessCode.Rows(i)("BusOrProfNature").ToString = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString &
                           " AND AY = '" & strAY & "'" & " AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA'" &
                           " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(68, 5).Text = Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString &
                           " AND AY = '" & strAY & "'" & " AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA'" &
                           " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(69, 5).Text = Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)
                    ElseIf dtBusinessCode.Rows(i)("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString &
                           " AND AY = '" & strAY & "'" & " AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA'" &
                           " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(73, 5).Text = Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString &
                           " AND AY = '" & strAY & "'" & " AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA'" &
                           " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(74, 5).Text = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString &
                           " AND AY = '" & strAY & "'" & " AND AddLessDesc = 'Deduction in accordance with section 35AD'" &
                           " AND BussSrNo = " & dtBusinessCode.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(76, 5).Text = Val(sprSchBP_Sheet1.Cells(76, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)

                    Else

                    End If
                Next
            Else

            End If

        End If

        '****SalaryBP1
        Dim dblProfit As Double
        Dim dblSalFirm As Double

        ' This runs whether or not any business rows exist. Row 30 and other-information row 57
        ' get partner salary paid minus salary allowable; for example, 300000 paid and 240000
        ' allowable gives 60000.
        strsql = "SELECT SUM(SalaryAllowable) as SalaryAllowable FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString &
             " AND AY = '" & strAY & "'"
        dblProfit = Val(Getsqlvalue(strsql, Nothing).ToString)

        strsql = "SELECT sum(SalaryToPartners) as SalaryToPartners FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString &
            " AND AY = '" & strAY & "'"
        dblSalFirm = Val(Getsqlvalue(strsql, Nothing).ToString)
        sprSchBP_Sheet1.Cells(30, 5).Value = dblSalFirm - dblProfit
        sprOI_Sheet1.Cells(57, 4).Value = dblSalFirm - dblProfit
        ' The change handler is called with Nothing for both arguments, so it must cope without a
        ' sender or event arguments.
        sprSchBP_Change(Nothing, Nothing)


        '***Depreciation,any other expenses
        '37-Other Provision For expenses
        '36-Amount inclu. in the expenses
        '40A(8),40A(9),40(a)(ia)- prior sub-section
        Dim dc As Integer
        Dim j As Integer
        Dim m As Short
        'start sch37 to ITR 4 other info
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37'"
        dt1 = New DataTable
        ' Section 37 amounts fill other-information rows from 40 downwards in query order, one row
        ' per record. For example, three records land in rows 40, 41 and 42.
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            i = 40
            For intM = 0 To dt1.Rows.Count - 1
                ' DBNull.ToString gives an empty string, so a null Amount reaches Val as "" and is
                ' written as 0.
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        '***********************end of sch37 to ITR 4 other info

        '******start of sch36 to other_info

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '36'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        i = 16
        m = 0
        ' Section 36 amounts go to fixed rows 16 to 32, chosen by the exact description text.
        ' Every unmatched description writes to row 33, so the last unmatched record is the one
        ' shown there.
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                        sprOI_Sheet1.Cells(16, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Premium paid for insurance on the health of employees"
                        sprOI_Sheet1.Cells(17, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                        sprOI_Sheet1.Cells(18, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any amount of interest paid in respect of borrowed capital"
                        sprOI_Sheet1.Cells(19, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of discount on zero coupon bond"
                        sprOI_Sheet1.Cells(20, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of contributions to a reconginsed providend fund"
                        sprOI_Sheet1.Cells(21, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of contributions to an approved superannuation fund"
                        sprOI_Sheet1.Cells(22, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                        sprOI_Sheet1.Cells(23, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of contributions to an approved graduity"
                        sprOI_Sheet1.Cells(24, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of contributions to any other fund"
                        sprOI_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                        sprOI_Sheet1.Cells(26, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of bad & doubtful debts"
                        sprOI_Sheet1.Cells(27, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Provision for bad & doubtful debts"
                        sprOI_Sheet1.Cells(28, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount transfer to any special reserve"
                        sprOI_Sheet1.Cells(29, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure for the purpose of promoting family planning amongst employees"
                        sprOI_Sheet1.Cells(30, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                        sprOI_Sheet1.Cells(31, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure for purchase of sugarcane in excess of the government approved price"
                        sprOI_Sheet1.Cells(32, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case Else
                        sprOI_Sheet1.Cells(33, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                End Select

            Next
        End If

        '***end of the 36 to other_info

        '****10A ,10AA
        ' prior sub-section 40(a)(ia ),43B

        '****sch40 ,40A
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Section 40 records fill rows from 51 downwards in query order.
        i = 51
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        '***************************************************end of 40*********

        '****sch40A(8),40A(9),40a(ia)
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40A'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Section 40A records fill rows from 62 downwards in query order.
        i = 62
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        '******************end of 40A sch

        '****sch 43B disallowable
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '43B disallowable'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Records for disallowable 43B fill rows from 77 downwards in query order.
        i = 77

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If
        '*******end of sch 43B disallowable

        '**** end of prior sub-section 40(a)(ia ),43B

        '*****sch 10AA and 10A
        dc = 0
        j = 0
        Dim DTtemp8 As New DataTable
        ' One query over all adjustment rows is split into two grids by SectionName. dc counts the
        ' 10A rows and j counts the 10AA rows, and other sections are skipped.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        DTtemp8 = GetTable(strsql)
        If DTtemp8.Rows.Count > 0 Then
            For i = 0 To DTtemp8.Rows.Count - 1
                If DTtemp8.Rows(i)("SectionName").ToString = "10A" Then
                    ' These grids grow only when the counter reaches RowCount, so unlike the grids
                    ' above they keep no spare row.
                    If dc >= sprSch10A_Sheet1.RowCount Then sprSch10A_Sheet1.RowCount += 1
                    sprSch10A_Sheet1.Cells(dc, 0).Text = IIf(IsDBNull(DTtemp8.Rows(i).Item("Description")), "", DTtemp8.Rows(i).Item("Description"))
                    ' A null Amount becomes Val("") and is shown as 0, while a null Description is
                    ' shown blank.
                    sprSch10A_Sheet1.Cells(dc, 1).Text = Val(IIf(IsDBNull(DTtemp8.Rows(i).Item("Amount")), "", DTtemp8.Rows(i).Item("Amount")))
                    dc = dc + 1
                ElseIf DTtemp8.Rows(i)("SectionName").ToString = "10AA" Then
                    If j >= sprSch10AA_Sheet1.RowCount Then sprSch10AA_Sheet1.RowCount += 1
                    sprSch10AA_Sheet1.Cells(j, 0).Text = IIf(IsDBNull(DTtemp8.Rows(i).Item("Description")), "", DTtemp8.Rows(i).Item("Description"))
                    sprSch10AA_Sheet1.Cells(j, 1).Text = Val(IIf(IsDBNull(DTtemp8.Rows(i).Item("Amount")), "", DTtemp8.Rows(i).Item("Amount")))
                    j = j + 1
                Else
                End If
            Next
        End If
        '*****end of sch 10A AND 10AA
        sprOI_Change(Nothing, Nothing)
        sprSchBP_Change(Nothing, Nothing)

        ' The 10A and 10AA handlers get a ChangeEventArgs built on a new SpreadView of their own
        ' grid, pointing at row 0, column 0.
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
    End Sub

End Class

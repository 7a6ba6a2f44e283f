' Totals business income on the form from the business grid, the add/less entries stored per
' business serial number, and deemed-profit figures read from the database. CalculateBussIncome
' walks the grid rows and sends each row's amount into the speculation, specified or ordinary
' business box; for firms it first routes the figure through row 0 of the salary/interest sheet.
' After the loop it sets the new-regime figure, then ReadCommonAddLess adds the serial-0 entries
' and the set-off handler runs. ChangeDetailsAsPerNature reacts to grid edits: it picks the
' column-5 button label that CalculateBussIncome later reads, and it uses DeemedSecApp to check
' the deemed-section column.
Imports System.Math
Imports System.Data
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports System.Security.Cryptography
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    '------------to Check Balance Sheet & Profit And Loss Account loaded from Saved Data--------------
    ''' <summary>
    ''' Recomputes totals for rows startindex to LastIndex, defaulting to the whole sheet. The boxes
    ''' are cleared first, so a narrower range leaves only that range's totals.
    ''' </summary>
    Public Sub CalculateBussIncome(Optional ByVal startindex As Integer = -1, Optional ByVal LastIndex As Integer = -1)

        ' Income holds the figure chosen for the current row. Saltransfirm and IncomeSpecified
        ' hold the firm-level working figures; Saltransfirm starts at zero, so the multi-business
        ' maximum taken on the last row is never below zero.
        Dim Income As Double, IncomeSpecified As Double, Saltransfirm As Double
        Dim dblBussIncome As Double
        ' blnIncome is True and only serves as the Case value matched against the multi-business
        ' check box.
        Dim blnIncome As Boolean = True
        Dim dblSpeculationProfit As Double, dblSpecifiedProfit As Double
        'Multi Firm
        blnRecalculate = 0
        'Multi Firm
        dblMultiBusinessFirmIncome = 0
        ' The boxes must start empty because each row adds into them as Val(text) + amount, and
        ' Val of an empty box is 0.
        txtSpecifiedProfit.Text = ""
        txtSpeculationProfit.Text = ""
        txtBussIncome.Text = ""

        Dim BusinessDeemedProfit As Double
        ' A value of -1 means the bound was not given, so the loop defaults to row 0 through the
        ' last non-empty row.
        If startindex = -1 Then
            startindex = 0
        End If
        If LastIndex = -1 Then
            LastIndex = sprBusiness_Sheet1.NonEmptyRowCount - 1
        End If

        Dim tblBussAddLess As DataTable
        ' The add/less rows for this assessee and year are read once, then filtered in memory for
        ' each row by BussSrNo.
        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' "
        tblBussAddLess = GetTable(StrSql)
        For Row As Integer = startindex To LastIndex
            ''Muliti. Business Add Less
            If sprBusiness_Sheet1.Cells(Row, 1).Text = "Speculation Business" And Not UCase(strAssesseeStatus).EndsWith("FIRM") Then
                Dim dblBussAdd As Double = 0, dblBussLess As Double = 0
                ' Grid rows are zero-based and BussSrNo is one-based, so row 0 matches serial 1;
                ' serial 0 holds the common entries read by ReadCommonAddLess. Compute returns
                ' DBNull when nothing matches; its text is empty, so Val gives 0.
                dblBussAdd = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Add' AND BussSrNo = " & (Row + 1).ToString()).ToString)
                dblBussLess = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND BussSrNo = " & (Row + 1).ToString()).ToString)
                dblSpeculationProfit = Val(sprBusiness_Sheet1.Cells(Row, 4).Value)
                dblSpeculationProfit = dblSpeculationProfit + dblBussAdd - dblBussLess
                txtSpeculationProfit.Text = Val(txtSpeculationProfit.Text) + dblSpeculationProfit

            ElseIf sprBusiness_Sheet1.Cells(Row, 1).Text = "Specified Business" And Not UCase(strAssesseeStatus).EndsWith("FIRM") Then
                Dim dblBussAdd As Double = 0, dblBussLess As Double = 0
                dblBussAdd = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Add' AND BussSrNo = " & (Row + 1).ToString()).ToString)
                dblBussLess = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND BussSrNo = " & (Row + 1).ToString()).ToString)
                dblSpecifiedProfit = Val(sprBusiness_Sheet1.Cells(Row, 4).Value)
                dblSpecifiedProfit = dblSpecifiedProfit + dblBussAdd - dblBussLess
                txtSpecifiedProfit.Text = Val(txtSpecifiedProfit.Text) + dblSpecifiedProfit

            Else
                ' General rows: the adjusted grid amount is compared below with a deemed or detail
                ' figure fetched according to the row's button.
                dblBussIncome = Val(sprBusiness_Sheet1.Cells(Row, 4).Value)
                Dim dblBussAdd As Double = 0, dblBussLess As Double = 0
                dblBussAdd = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Add' AND BussSrNo = " & (Row + 1).ToString()).ToString)
                dblBussLess = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND BussSrNo = " & (Row + 1).ToString()).ToString)
                dblBussIncome = dblBussIncome + dblBussAdd - dblBussLess
                ' The column-5 button text is set by ChangeDetailsAsPerNature. It decides which
                ' table and column supply the figure compared with the grid amount.
                If Not sprBusiness_Sheet1.Cells(Row, 5).CellType Is Nothing Then
                    Dim tbutton As FarPoint.Win.Spread.CellType.ButtonCellType
                    tbutton = sprBusiness_Sheet1.Cells(Row, 5).CellType 'to get Button Details Which is selected in Cell
                    Select Case tbutton.Text

                        Case "44AD Details"
                            ' Under 44AD, LIC Agent and the government-bond agents have their own
                            ' sources. Every other nature, Civil Construction included, uses
                            ' DeemedProfit plus Account6per.
                            Select Case sprBusiness_Sheet1.Cells(Row, 1).Text.Trim
                                Case "Civil Construction (Contractor)"
                                    StrSql = "SELECT (DeemedProfit+Account6per) as DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                                    BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                                Case "LIC Agent"
                                    StrSql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString() & " And AY = '" & strAY & "' And BussSrNo = " & (Row + 1).ToString()
                                    BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                                Case "Agents of Govt. Bonds & Securities"
                                    StrSql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                                    BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)
                                Case Else
                                    StrSql = "SELECT (DeemedProfit+Account6per) as DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                                    BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)
                            End Select

                        Case "44ADA Details"
                            StrSql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                            BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                        Case "Comm. Details"
                            StrSql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString() & " And AY = '" & strAY & "' And BussSrNo = " & (Row + 1).ToString()
                            BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                        Case "44AE Details"
                            StrSql = "SELECT sum(Income44AE) FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                            BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing).ToString)

                        ' This is the only case where the row's add/less amounts are also applied
                        ' to the fetched figure.
                        Case "Int. And Salary"
                            Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                Case "Income from AOP/BOI"
                                    StrSql = "SELECT AOPTotalIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                                    BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing))
                                Case Else
                                    StrSql = "SELECT sum(TotalSalaryInterest) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND BussSrNo = " & (Row + 1).ToString()
                                    BusinessDeemedProfit = Val(GetSqlvalue(StrSql, Nothing))

                            End Select
                            BusinessDeemedProfit = BusinessDeemedProfit + dblBussAdd - dblBussLess
                        ' For any other button, such as Add/Less, the comparison figure equals the
                        ' adjusted grid amount, so the selection below simply returns that amount.
                        Case Else
                            BusinessDeemedProfit = dblBussIncome
                    End Select
                End If

                ' The higher of the grid and comparison figures is taken, except when the grid is
                ' 0 and the comparison figure is negative. Examples: grid 50,000 with deemed
                ' 80,000 gives 80,000; grid 0 with deemed -5,000 gives -5,000; grid -1,000 with a
                ' comparison of 0 gives 0.
                If BusinessDeemedProfit <> 0 Then

                    If dblBussIncome > BusinessDeemedProfit Then
                        If dblBussIncome = 0 And BusinessDeemedProfit < 0 Then
                            Income = BusinessDeemedProfit
                        Else
                            Income = dblBussIncome
                        End If

                    Else
                        Income = BusinessDeemedProfit
                    End If

                Else
                    If dblBussIncome > BusinessDeemedProfit Then
                        Income = dblBussIncome
                    Else
                        Income = BusinessDeemedProfit
                    End If
                End If


                ' Firm statuses replace Income with a figure worked out on row 0 of
                ' sprFirmSalInt_Sheet1, using its columns 1 to 3 as inputs and writing to columns
                ' 4 and 5.
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then  ''FIRM
                    '================Multi Business Income Sum in DblMultiFirmBusiness============================
                    Select Case chkFirmMultiBuss.Checked
                        Case blnIncome
                            ' With the multi-business box checked, rows are summed, and the firm
                            ' calculation runs only once the last row of the range is reached.
                            dblMultiBusinessFirmIncome = dblMultiBusinessFirmIncome + Income
                            If Row = LastIndex Then
                                ' The running total is floored at zero, then column 1 is
                                ' subtracted, column 2 added, and the result is stored in column
                                ' 4.
                                Saltransfirm = IIf(Saltransfirm > dblMultiBusinessFirmIncome, Saltransfirm, dblMultiBusinessFirmIncome)
                                Saltransfirm = Saltransfirm - Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value)
                                sprFirmSalInt_Sheet1.Cells(0, 4).Value = Saltransfirm
                                If Saltransfirm < 0 Then
                                    ' When the result is negative, IncomeSpecified is column 3
                                    ' capped at 150,000.
                                    IncomeSpecified = IIf(Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 150000, 150000, Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value))
                                Else
                                    ' Example: 400,000 gives 270,000 + round(100,000 × 0.6) =
                                    ' 330,000. For 200,000, 0.9 × 200,000 = 180,000 is kept; for
                                    ' 100,000, 90,000 is lifted to 150,000. A value of exactly 0
                                    ' leaves IncomeSpecified unchanged.
                                    If Saltransfirm > 300000 Then
                                        IncomeSpecified = 270000 + Math.Round((Saltransfirm - 300000) * 0.6, 0)
                                    ElseIf Saltransfirm <> 0 Then
                                        IncomeSpecified = Round(IIf((Saltransfirm * 0.9) > 150000, (Saltransfirm * 0.9), 150000), 0)
                                    End If
                                End If
                                ' Column 5 receives the lesser of IncomeSpecified and column 3.
                                sprFirmSalInt_Sheet1.Cells(0, 5).Value = IIf(Val(IncomeSpecified) > Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), IncomeSpecified)
                                If sprBusiness_Sheet1.Cells(Row, 1).Text = "Speculation Business" Or sprBusiness_Sheet1.Cells(Row, 1).Text = "Specified Business" Then
                                Else
                                    ' Column 4 minus column 5, reduced by any positive speculation
                                    ' total, becomes the income for the whole range.
                                    Income = Val(sprFirmSalInt_Sheet1.Cells(0, 4).Value) - Val(sprFirmSalInt_Sheet1.Cells(0, 5).Value)
                                    If Val(txtSpeculationProfit.Text) > 0 Then
                                        Income = Income - Val(txtSpeculationProfit.Text)
                                    End If

                                    ' Earlier rows already added into the box, so it is zeroed
                                    ' here and ends up holding only this final figure.
                                    txtBussIncome.Text = 0
                                End If
                            End If

                        Case Else
                            ' Unchecked: each row is worked separately. The grid amount plus
                            ' columns 1 and 3, raised to the deemed figure if that is higher, goes
                            ' through the same steps, and row 0 of the salary sheet is overwritten
                            ' on every row.
                            Saltransfirm = dblBussIncome + Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value)

                            Saltransfirm = IIf(Saltransfirm > BusinessDeemedProfit, Saltransfirm, BusinessDeemedProfit)
                            Saltransfirm = Saltransfirm - Val(sprFirmSalInt_Sheet1.Cells(0, 1).Value) + Val(sprFirmSalInt_Sheet1.Cells(0, 2).Value)
                            sprFirmSalInt_Sheet1.Cells(0, 4).Value = Saltransfirm
                            If Saltransfirm < 0 Then
                                IncomeSpecified = IIf(Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value) > 150000, 150000, Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value))
                            Else
                                If Saltransfirm > 300000 Then
                                    IncomeSpecified = 270000 + Math.Round((Saltransfirm - 300000) * 0.6, 0)
                                ElseIf Saltransfirm <> 0 Then
                                    IncomeSpecified = Round(IIf((Saltransfirm * 0.9) > 150000, (Saltransfirm * 0.9), 150000), 0)
                                End If
                            End If

                            sprFirmSalInt_Sheet1.Cells(0, 5).Value = IIf(Val(IncomeSpecified) > Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), Val(sprFirmSalInt_Sheet1.Cells(0, 3).Value), IncomeSpecified)
                            Income = Val(sprFirmSalInt_Sheet1.Cells(0, 4).Value) - Val(sprFirmSalInt_Sheet1.Cells(0, 5).Value)

                    End Select
                    '=======================================================================================

                Else
                    Income = Income
                End If

                ' The final per-row figure goes to the box matching the nature, so for firms
                ' speculation and specified rows still reach their own boxes.
                If sprBusiness_Sheet1.Cells(Row, 1).Text = "Speculation Business" Then
                    txtSpeculationProfit.Text = Val(txtSpeculationProfit.Text) + Income
                ElseIf sprBusiness_Sheet1.Cells(Row, 1).Text = "Specified Business" Then
                    txtSpecifiedProfit.Text = Val(txtSpecifiedProfit.Text) + Income
                Else
                    txtBussIncome.Text = Val(txtBussIncome.Text) + Income
                End If


            End If
        Next


        ' strAY is compared as a string, so any year label that sorts at or after "2021-22", such
        ' as "2022-23", enters this block.
        If Not strAY < "2021-22" Then
            Dim frmObj As New clsNewRegimeInc
            Dim AddLessDesc As String = "'Deduction in accordance with section 35AD','Deduction u/s 35 in excess of amount debited to P & L A/c','Deduction allowable u/s 32AD','Tea/coffee/rubber development account u/s 33AB'"

            Dim dbNewTaxRegime As Double
            ' Less entries with these four descriptions are summed across every serial number,
            ' including 0, and added back to the business income for the new-regime box.
            dbNewTaxRegime = Val(tblBussAddLess.Compute("SUM(AddLessAmt)", "AddLessType = 'Less' AND  AddLessDesc in(" & AddLessDesc & ")").ToString)
            txtNewTaxRegime.Text = Val(txtBussIncome.Text) + dbNewTaxRegime
        End If
        ' This runs after the new-regime figure is set, so the common add/less amounts are not
        ' included in txtNewTaxRegime.
        ReadCommonAddLess()

        ' The set-off handler is called directly with Nothing for sender and args, so it runs only
        ' once every box holds its final total.
        chkBPSetOff_CheckedChanged(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Applies the add/less entries stored under BussSrNo 0, which belong to no single grid row, to
    ''' the ordinary business income box.
    ''' </summary>
    Private Sub ReadCommonAddLess()
        Dim sqlAdd As Double, sqlLess As Double

        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND AddLessType = 'Add' AND BussSrNo = 0"
        sqlAdd = Val(GetSqlvalue(StrSql, Nothing).ToString)

        blnCommanAddLess = False
        StrSql = "SELECT SUM(AddLessAmt) FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' AND AddLessType = 'Less' AND BussSrNo = 0"
        sqlLess = Val(GetSqlvalue(StrSql, Nothing).ToString)

        ' The flag is raised only when either sum is positive; when no entries exist, both sums
        ' come back empty and Val makes them 0.
        If sqlAdd > 0 Or sqlLess > 0 Then
            blnCommanAddLess = True
        End If
        txtBussIncome.Text = Val(txtBussIncome.Text) + sqlAdd - sqlLess

    End Sub


    ''' <summary>
    ''' Handles an edit to the business grid. Column 4 is the amount, columns 1 and 2 are the nature
    ''' and accounts status, and column 3 is the deemed section.
    ''' </summary>
    Private Sub ChangeDetailsAsPerNature(ByVal Row As Integer, ByVal Col As Integer)
        Select Case Col
            ' Any amount change recomputes every row, not only the edited one.
            Case 4
                CalculateBussIncome()
            Case 1, 2
                ' Skipped while saved data is loading, so stored column-3 values and buttons are
                ' not overwritten.
                If blnLoadFromSave = False Then
                    Dim ButtonName As String

                    Select Case sprBusiness_Sheet1.Cells(Row, 1).Text

                        Case "Income from Firm", "Income from AOP/BOI", "Income from LLP"
                            ButtonName = "Int. And Salary"

                            ' These natures take their figure from detail screens, so the
                            ' deemed-section cell is cleared and locked.
                            sprBusiness_Sheet1.Cells(Row, 3).Locked = True
                            sprBusiness_Sheet1.Cells(Row, 3).Text = ""

                        Case "Plying & Hiring of Goods Carriage"
                            ButtonName = "44AE Details"
                            sprBusiness_Sheet1.Cells(Row, 3).Locked = True
                            sprBusiness_Sheet1.Cells(Row, 3).Text = ""
                        Case "LIC Agent"
                            ' For LIC Agent only the button changes; column 3 keeps its lock state
                            ' and text.
                            If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
                                ButtonName = "Comm. Details"
                            Else
                                ButtonName = "Add/Less"
                            End If

                        Case Else
                            ButtonName = "Add/Less"
                            sprBusiness_Sheet1.Cells(Row, 3).Locked = False
                            If sprBusiness_Sheet1.Cells(Row, 2).Text = "Audited" Then

                                ' Only the first assessee row's ReturnFile92E text "True" selects
                                ' 92E; any other value, including empty, gives 44AB.
                                If dtAssessee.Rows(0)("ReturnFile92E").ToString() = "True" Then
                                    sprBusiness_Sheet1.Cells(Row, 3).Text = "92E"
                                Else
                                    sprBusiness_Sheet1.Cells(Row, 3).Text = "44AB"
                                End If

                            Else
                                sprBusiness_Sheet1.Cells(Row, 3).Text = ""
                            End If
                    End Select
                    If ButtonName = "" Then ButtonName = "Details"
                    Dim button3 As New FarPoint.Win.Spread.CellType.ButtonCellType
                    button3.Text = ButtonName
                    button3.ButtonColor = Color.Transparent
                    sprBusiness_Sheet1.Cells(Row, 5).CellType = button3

                    ' Column 3 may have been filled just above, so it is validated against the new
                    ' nature here.
                    DeemedSecApp(Row)
                End If
            Case 3
                ' Validation runs before the button is chosen, so a rejected section is cleared
                ' first and the row falls back to an Add/Less button.
                DeemedSecApp(Row)
                Dim ButtonName As String
                If sprBusiness_Sheet1.Cells(Row, 3).Text = "44AD" Then
                    ButtonName = "44AD Details"
                ElseIf sprBusiness_Sheet1.Cells(Row, 3).Text = "44ADA" Then
                    ' For an HUF from 2021-22 this only shows a warning; the 44ADA button is still
                    ' set.
                    If strAY >= "2021-22" And strAssesseeStatus = "HUF" Then
                        ShowErrorMessage("From AY 2021-22 in case of HUF 44ADA not applicable.")
                    End If
                    ButtonName = "44ADA Details"
                Else
                    ButtonName = "Add/Less"
                End If
                If ButtonName = "" Then ButtonName = "Details"
                Dim button3 As New FarPoint.Win.Spread.CellType.ButtonCellType
                button3.Text = ButtonName
                button3.ButtonColor = Color.Transparent

                sprBusiness_Sheet1.Cells(Row, 5).CellType = button3
        End Select
    End Sub

    ''' <summary>
    ''' Checks the row's deemed section against its nature and accounts status through
    ''' Connect.DeemedSecApp. If the combination is rejected, the user is told, and the section cell
    ''' is unlocked and emptied.
    ''' </summary>
    Private Sub DeemedSecApp(ByVal intRow As Int16)
        ' An empty section or "NA" is not checked.
        If Not sprBusiness_Sheet1.Cells(intRow, 3).Text = "" And Not sprBusiness_Sheet1.Cells(intRow, 3).Text = "NA" Then
            If Not Connect.DeemedSecApp(sprBusiness_Sheet1.Cells(intRow, 1).Text, sprBusiness_Sheet1.Cells(intRow, 2).Text, sprBusiness_Sheet1.Cells(intRow, 3).Text) Then
                ShowMessage("Deemed Section not applicable for this Nature of Business.")
                sprBusiness_Sheet1.Cells(intRow, 3).Locked = False
                sprBusiness_Sheet1.Cells(intRow, 3).Text = ""
            End If
        End If
    End Sub

End Class

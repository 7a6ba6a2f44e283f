' Drives part of the tax-detail form: button hover and leave handlers that forward to shared
' routines, an options shortcut, and the MAT credit grid sprTaxCredit115JAA_Sheet1. The grid's
' columns after column 0 are labelled with assessment years. Its rows hold, in order, book profit,
' taxable income, tax on book profit, tax on taxable income, credit, cumulative credit, setoff,
' lapsed credit, credit carried and tax payable. LoadTaxCredit115JAACreditLapsed fills the grid
' from TaxCredit115JAACreditLapsed, PopulateTaxCredit115WJFromWorking recomputes it while the
' auto-calc box is ticked, and SaveTaxCredit115JAACreditLapsed writes it back. Populate reads the
' lapsed row and earlier years' tax rows from the grid, so those must already be filled, as Load
' does.
#Region "Imports"
Imports DITUtility.DateTimeUtility
Imports DITUtility.FPUtility
Imports DITUtility.GeneralUtility
Imports DITUtility.NumericUtility
Imports DITUtility.StringUtility
#End Region
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every hover and leave handler in this group only passes the sender on to MouseHoverEvent or
    ''' MouseLeaveEvent. Any visual effect therefore lives in those shared routines, and a new
    ''' button needs just one such pair wired with Handles.
    ''' </summary>
    Private Sub btnRebate_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRebate.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnRebate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRebate.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnRelief_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelief.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnRelief_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelief.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnReturnOfIncome_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturnOfIncome.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnReturnOfIncome_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturnOfIncome.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSAPaid_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSAPaid.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSAPaid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSAPaid.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSelfAssessment_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelfAssessment.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSelfAssessment_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelfAssessment.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxCredit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxCredit.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxCredit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxCredit.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTDSDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTDSDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTDSDetails_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTDSDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnU_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnU.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnU_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnU.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnV_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnV.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnV_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnV.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnF12_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF12.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnF12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF12.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' frmOptions is used through its default instance. Show makes it visible, and BringToFront
    ''' raises it above this form if it is already open behind it.
    ''' </summary>
    Private Sub PicOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOptions.Click
        frmOptions.Show()
        frmOptions.BringToFront()
    End Sub

    ''' <summary>
    ''' Unticking leaves the grid values as they are, so they can be kept or typed by hand. Ticking
    ''' rebuilds them from the current working figures.
    ''' </summary>
    Private Sub chk115JAAAutoCalc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chk115JAAAutoCalc.Checked = False Then
            'Refer Unabsorbed carried fwd
        Else
            PopulateTaxCredit115WJFromWorking()
        End If
        ' Column 0 is locked on both paths, so the caption column cannot be edited whichever way
        ' the box is set.
        sprTaxCredit115JAA_Sheet1.Columns(0).Locked = True
    End Sub

    ''' <summary>
    ''' Fills the credit grid for the current assessee and AY. Each stored row is placed in the grid
    ''' column whose label equals its CreditAY. Rows whose CreditAY matches no column label are
    ''' skipped.
    ''' </summary>
    Private Sub LoadTaxCredit115JAACreditLapsed()
        'to check if MAT credit lapsed if disabled
        Dim intRow As Short, strMATDisable As String = ""

        StrSql = "Select * from TaxCredit115JAACreditLapsed " & _
                 "where AssesseeNo = " & intAssesseeNo.ToString & _
                 " and AY='" & strAY & "' order by RowID"

        Dim dt As DataTable
        dt = Connect.GetTable(StrSql)
        ' With no saved rows for this AY, the else branch runs instead. There the box defaults to
        ' ticked, and companies may seed the grid from the previous AY.
        If dt.Rows.Count > 0 Then
            For intRow = 0 To dt.Rows.Count - 1
                For intCol As Short = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
                    ' Only the first column with a matching label is filled, because of the Exit
                    ' For below.
                    If sprTaxCredit115JAA_Sheet1.Columns(intCol).Label = dt.Rows(intRow)("CreditAY").ToString Then
                        sprTaxCredit115JAA_Sheet1.Cells(7, intCol).Value = Val(dt.Rows(intRow)("TaxCreditLapsed").ToString)
                        ' A null AutoCalculated reads as "False". Otherwise the column value is
                        ' turned into text and then converted to Boolean when it is assigned to
                        ' Checked.
                        strMATDisable = IIf(IsDBNull(dt.Rows(intRow)("AutoCalculated")), "False", dt.Rows(intRow)("AutoCalculated"))
                        Select Case strAssesseeStatus
                            ' Only these three company statuses take the saved tick state. For any
                            ' other status the checkbox keeps its current value.
                            Case "Public Company", "Private Company", "Foreign Company"
                                chk115JAAAutoCalc.Checked = strMATDisable
                        End Select
                        sprTaxCredit115JAA_Sheet1.Cells(0, intCol).Value = Val(dt.Rows(intRow)("BookProfit").ToString)
                        sprTaxCredit115JAA_Sheet1.Cells(1, intCol).Value = Val(dt.Rows(intRow)("TaxableIncome").ToString)
                        sprTaxCredit115JAA_Sheet1.Cells(2, intCol).Value = Val(dt.Rows(intRow)("TaxBookProfit").ToString)
                        sprTaxCredit115JAA_Sheet1.Cells(3, intCol).Value = Val(dt.Rows(intRow)("TaxTaxableIncome").ToString)
                        sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value = Val(dt.Rows(intRow)("AmountCredit").ToString)
                        ' Unlike the neighbouring fields, this one is passed to Val without
                        ' ToString.
                        sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = Val(dt.Rows(intRow)("CumulativeCredit"))
                        sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value = Val(dt.Rows(intRow)("Setoff").ToString)
                        sprTaxCredit115JAA_Sheet1.Cells(8, intCol).Value = Val(dt.Rows(intRow)("CreditCarried").ToString)
                        sprTaxCredit115JAA_Sheet1.Cells(9, intCol).Value = Val(dt.Rows(intRow)("TaxPayable").ToString)
                        Exit For
                    End If
                Next intCol
            Next intRow
        Else
            ' Defaults to auto-calculation, so a fresh year starts with computed figures unless a
            ' previous-year row below says otherwise.
            chk115JAAAutoCalc.Checked = True
            ' EndsWith matches any status ending in "Company", which is broader than the exact
            ' three names tested above.
            If strAssesseeStatus.EndsWith("Company") Then
                ' This is a text comparison of AY strings. For example, "2015-16" is below
                ' "2016-17" because '5' sorts before '6' at the fourth character, so it works
                ' while every AY keeps the same "YYYY-YY" shape.
                If strAY >= "2016-17" Then
                    'Copy data to new AY for brought forwards
                    StrSql = "Select * from TaxCredit115JAACreditLapsed " & _
                             "where AssesseeNo = " & intAssesseeNo.ToString & _
                             " and AY='" & strPrevAY.ToString & "'"
                    dt.Clear()
                    ' The previous AY's rows supply the brought-forward figures. Columns are
                    ' matched by CreditAY label, exactly as for the current year.
                    dt = Connect.GetTable(StrSql)
                    If dt.Rows.Count > 0 Then
                        For intRow = 0 To dt.Rows.Count - 1
                            For intCol As Short = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
                                If sprTaxCredit115JAA_Sheet1.Columns(intCol).Label = dt.Rows(intRow)("CreditAY").ToString Then
                                    ' A null lapsed amount becomes 0 here, instead of being passed
                                    ' through Val.
                                    sprTaxCredit115JAA_Sheet1.Cells(7, intCol).Value = IIf(IsDBNull(dt.Rows(intRow)("TaxCreditLapsed")), 0, dt.Rows(intRow)("TaxCreditLapsed"))
                                    strMATDisable = IIf(IsDBNull(dt.Rows(intRow)("AutoCalculated")), "False", dt.Rows(intRow)("AutoCalculated"))
                                    ' strMATDisable cannot be empty after the IIf above, so any
                                    ' previous-year row sets the checkbox.
                                    If strMATDisable <> "" Then chk115JAAAutoCalc.Checked = strMATDisable
                                    sprTaxCredit115JAA_Sheet1.Cells(0, intCol).Value = Val(dt.Rows(intRow)("BookProfit").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(1, intCol).Value = Val(dt.Rows(intRow)("TaxableIncome").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(2, intCol).Value = Val(dt.Rows(intRow)("TaxBookProfit").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(3, intCol).Value = Val(dt.Rows(intRow)("TaxTaxableIncome").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value = Val(dt.Rows(intRow)("AmountCredit").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = Val(dt.Rows(intRow)("CumulativeCredit").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value = Val(dt.Rows(intRow)("Setoff").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(8, intCol).Value = Val(dt.Rows(intRow)("CreditCarried").ToString)
                                    sprTaxCredit115JAA_Sheet1.Cells(9, intCol).Value = Val(dt.Rows(intRow)("TaxPayable").ToString)
                                    Exit For
                                End If
                            Next intCol
                        Next intRow
                    End If
                Else
                    'older AY
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces all stored rows for this assessee and AY with one row per grid column from 1
    ''' onward. Any error is logged and reported, and then the routine exits.
    ''' </summary>
    Private Sub SaveTaxCredit115JAACreditLapsed()
        'to check if MAT credit lapsed if disabled
        On Error GoTo Err_Handler
        ' Deleting first means a save never leaves duplicate rows for a column. Each save fully
        ' rewrites the AY.
        StrSql = "DELETE FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & _
                  " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        ' After the delete this query returns no rows. Its table only provides the column layout
        ' for NewRow and the statement that UpdateDataSet uses to write the added rows.
        StrSql = "Select * from TaxCredit115JAACreditLapsed " & _
                 "where AssesseeNo = " & intAssesseeNo.ToString & _
                 " and AY='" & strAY & "'"
        Dim dr As DataRow
        Dim dt As DataTable
        dt = Connect.GetTable(StrSql)
        For intCol As Short = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY
            ' RowID is the grid column index, so Load's "order by RowID" reads rows back in column
            ' order.
            dr("RowID") = intCol.ToString
            dr("CreditAY") = sprTaxCredit115JAA_Sheet1.Columns(intCol).Label
            ' The tick state is repeated on every row as 1 or 0. Load reads it back from whichever
            ' rows match a column.
            dr("AutoCalculated") = IIf(chk115JAAAutoCalc.Checked = True, 1, 0)
            ' Val turns empty or non-numeric cells into 0, so every numeric field is stored as a
            ' number.
            dr("BookProfit") = Val(sprTaxCredit115JAA_Sheet1.Cells(0, intCol).Value)
            dr("TaxableIncome") = Val(sprTaxCredit115JAA_Sheet1.Cells(1, intCol).Value)
            dr("TaxBookProfit") = Val(sprTaxCredit115JAA_Sheet1.Cells(2, intCol).Value)
            dr("TaxTaxableIncome") = Val(sprTaxCredit115JAA_Sheet1.Cells(3, intCol).Value)
            dr("AmountCredit") = Val(sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value)
            dr("CumulativeCredit") = Val(sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value)
            dr("Setoff") = Val(sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value)
            dr("TaxCreditLapsed") = Val(sprTaxCredit115JAA_Sheet1.Cells(7, intCol).Value)
            dr("CreditCarried") = Val(sprTaxCredit115JAA_Sheet1.Cells(8, intCol).Value)
            dr("TaxPayable") = Val(sprTaxCredit115JAA_Sheet1.Cells(9, intCol).Value)
            dt.Rows.Add(dr)
        Next intCol
        Connect.UpdateDataSet(StrSql, dt)
Exit_Handler:
        Exit Sub
' Errors go to ClsError for logging and display. Resume then jumps to Exit_Handler, so the caller
' never sees an exception.
Err_Handler:
        Dim strProcName As String
        strProcName = "TaxDetails - SaveTaxCredit115JAACreditLapsed"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Recomputes the credit grid from the current-year working figures and the TaxDetails history.
    ''' It does nothing while the auto-calc box is unticked. It relies on shared values such as
    ''' dblAMT, dblBookProfit, dblCessRate, dblTaxOnTotalIncome and dblReturnedIncome already
    ''' holding this year's figures.
    ''' </summary>
    Private Sub PopulateTaxCredit115WJFromWorking()
        Dim intCol As Integer, dblTaxableIncomeCY, dblTotalMATPayable, dblTotalSCPayable, dblCreditAvailed, dblSetoff As Double
        Dim dt As New DataTable

        If chk115JAAAutoCalc.Checked = False Then Exit Sub

        Dim drTaxSlab() As DataRow
        drTaxSlab = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        ' Both branches make the same CalcSCMAT call, so the status does not change the MAT
        ' surcharge.
        If strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Foreign Company" Then
            dblTotalSCPayable = CalcSCMAT(dblAMT, dblBookProfit)
        Else
            dblTotalSCPayable = CalcSCMAT(dblAMT, dblBookProfit)
        End If
        'Tax + SC + Cess
        dblTotalMATPayable = (dblAMT + dblTotalSCPayable) + ((dblAMT + dblTotalSCPayable) * dblCessRate)
        ' This holds tax on book profit, computed as (AMT + surcharge) × (1 + cess). For example,
        ' AMT 100000 with surcharge 7000 and cess 0.04 gives 107000 + 4280 = 111280. It is rounded
        ' to whole units and never falls below 0.
        dblTotalMATPayable = Math.Round(dblTotalMATPayable)
        If dblTotalMATPayable < 0 Then dblTotalMATPayable = 0

        ' This reuses dblTotalSCPayable for the normal-tax surcharge. drTaxSlab(0) requires at
        ' least one slab row for this AY. The next line grosses normal tax, LTCG tax and surcharge
        ' up by cess, then rounds the result.
        dblTotalSCPayable = CalcSC(dblTaxOnTotalIncome + dblLTCGTax, dblIncome + dblLTCGAftSetoff, drTaxSlab(0))
        'Refer calculation in Tax Computation
        dblTaxableIncomeCY = Math.Round(dblTaxOnTotalIncome + dblLTCGTax + dblTotalSCPayable + ((dblTaxOnTotalIncome + dblLTCGTax + dblTotalSCPayable) * dblCessRate))

        ' All years on file for the assessee are read. Each one only affects the grid column whose
        ' label equals its AY.
        StrSql = "Select AY,ReturnedIncome,TaxOnTotalIncome,LTCGTax " & _
                 "From TaxDetails " & _
                 "Where AssesseeNo = " & intAssesseeNo.ToString & _
                 " Order By AY"
        dt = Connect.GetTable(StrSql)
        Dim dblTaxOnTotalIncomeCY, dblBookProfitSetoffCY, dblTaxableIncomeSetoffCY, dblTaxableIncomeSetoff As Double
        For intRow As Short = 0 To dt.Rows.Count - 1
            For intCol = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
                If sprTaxCredit115JAA_Sheet1.Columns(intCol).Label = dt.Rows(intRow)("AY").ToString Then
                    dblTaxOnTotalIncomeCY = 0
                    ' Only the current AY's column takes fresh rows 0 to 3. Income, book profit
                    ' and MAT are floored at 0, while normal tax is not.
                    If strAY = dt.Rows(intRow)("AY").ToString Then
                        dblTaxOnTotalIncomeCY = 0
                        sprTaxCredit115JAA_Sheet1.Cells(1, intCol).Value = IIf(dblReturnedIncome < 0, 0, dblReturnedIncome)
                        sprTaxCredit115JAA_Sheet1.Cells(0, intCol).Value = IIf(dblBookProfit < 0, 0, dblBookProfit)
                        sprTaxCredit115JAA_Sheet1.Cells(2, intCol).Value = IIf(dblTotalMATPayable < 0, 0, dblTotalMATPayable)
                        sprTaxCredit115JAA_Sheet1.Cells(3, intCol).Value = dblTaxableIncomeCY
                    Else
                        ' For earlier years only the returned income is refreshed. Rows 0, 2 and 3
                        ' keep whatever the grid already held, such as values from Load.
                        sprTaxCredit115JAA_Sheet1.Cells(1, intCol).Value = Val(dt.Rows(intRow)("ReturnedIncome").ToString)
                        dblTaxOnTotalIncomeCY = Val(dt.Rows(intRow)("TaxOnTotalIncome").ToString) + Val(dt.Rows(intRow)("LTCGTax").ToString)
                    End If
                    Exit For
                End If
            Next intCol
        Next  'intRow
        ' Columns must be processed left to right, because each cumulative credit uses the carried
        ' credit that the previous column has just computed.
        For intCol = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
            dblCreditAvailed = 0
            dblSetoff = 0
            dblBookProfitSetoffCY = Val(sprTaxCredit115JAA_Sheet1.Cells(2, intCol).Value)
            dblTaxableIncomeSetoffCY = Val(sprTaxCredit115JAA_Sheet1.Cells(3, intCol).Value)
            dblTaxableIncomeSetoff = Val(sprTaxCredit115JAA_Sheet1.Cells(7, intCol).Value)
            ' Credit arises only when MAT exceeds normal tax. For example, MAT 120 and normal tax
            ' 100 give a credit of 20.
            sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value = IIf(dblBookProfitSetoffCY > dblTaxableIncomeSetoffCY, dblBookProfitSetoffCY - dblTaxableIncomeSetoffCY, 0)
            If intCol = 1 Then
                sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value
            Else
                ' For example, a credit of 20 plus 30 carried from the previous column gives a
                ' cumulative credit of 50.
                sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value + sprTaxCredit115JAA_Sheet1.Cells(8, intCol - 1).Value
            End If
            dblCreditAvailed = Val(sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value)
            'Comment below if setoff allowed again for MAT credit
            If bnlMATCreditNotAllowable = True Then
                ' When bnlMATCreditNotAllowable is set, no setoff is allowed. dblSetoff then stays
                ' at the 0 it was reset to, so all cumulative credit less lapsed carries forward.
                sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value = 0
            Else
                ' Setoff is the excess of normal tax over MAT, never below 0, and capped at the
                ' cumulative credit. For example, MAT 80 and normal tax 150 against a cumulative
                ' credit of 50 gives a setoff of 50.
                sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value = IIf(dblTaxableIncomeSetoffCY - dblBookProfitSetoffCY < dblCreditAvailed, IIf(dblTaxableIncomeSetoffCY - dblBookProfitSetoffCY < 0, 0, dblTaxableIncomeSetoffCY - dblBookProfitSetoffCY), dblCreditAvailed)
                dblSetoff = Val(sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value)
            End If
            ' Carried credit is cumulative credit minus setoff minus lapsed credit, floored at 0.
            ' The next column reads this value.
            sprTaxCredit115JAA_Sheet1.Cells(8, intCol).Value = IIf(dblCreditAvailed - dblSetoff - dblTaxableIncomeSetoff > 0, dblCreditAvailed - dblSetoff - dblTaxableIncomeSetoff, 0)
            ' Tax payable is the larger of MAT and normal tax after setoff. In the 80/150/50
            ' example that is max(80, 100) = 100.
            sprTaxCredit115JAA_Sheet1.Cells(9, intCol).Value = IIf(dblBookProfitSetoffCY > dblTaxableIncomeSetoffCY - dblSetoff, dblBookProfitSetoffCY, dblTaxableIncomeSetoffCY - dblSetoff)
        Next
        ' With no TaxDetails rows at all, only the last grid column is computed. It uses the
        ' current-year figures without the zero floors applied above.
        If dt.Rows.Count = 0 Then
            'Old Company 15% MAT
            intCol = sprTaxCredit115JAA_Sheet1.ColumnCount - 1
            ' intCol was just set to the last column index, so intCol and ColumnCount - 1 name the
            ' same column throughout this block.
            sprTaxCredit115JAA_Sheet1.Cells(1, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = dblReturnedIncome
            sprTaxCredit115JAA_Sheet1.Cells(0, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = dblBookProfit
            sprTaxCredit115JAA_Sheet1.Cells(2, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = dblTotalMATPayable
            sprTaxCredit115JAA_Sheet1.Cells(3, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = dblTaxableIncomeCY
            dblBookProfitSetoffCY = Val(sprTaxCredit115JAA_Sheet1.Cells(2, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            dblTaxableIncomeSetoffCY = Val(sprTaxCredit115JAA_Sheet1.Cells(3, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            dblTaxableIncomeSetoff = Val(sprTaxCredit115JAA_Sheet1.Cells(7, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            sprTaxCredit115JAA_Sheet1.Cells(4, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = IIf(dblBookProfitSetoffCY > dblTaxableIncomeSetoffCY, dblBookProfitSetoffCY - dblTaxableIncomeSetoffCY, 0)
            ' This is true only when the grid has exactly two columns. Otherwise the column before
            ' the last supplies the brought-forward credit.
            If intCol = 1 Then
                sprTaxCredit115JAA_Sheet1.Cells(5, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value
            Else
                sprTaxCredit115JAA_Sheet1.Cells(5, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value + sprTaxCredit115JAA_Sheet1.Cells(8, intCol - 1).Value
            End If
            dblCreditAvailed = Val(sprTaxCredit115JAA_Sheet1.Cells(5, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            ' This setoff is always computed, without the bnlMATCreditNotAllowable check used in
            ' the loop above.
            sprTaxCredit115JAA_Sheet1.Cells(6, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = IIf(dblTaxableIncomeSetoffCY - dblBookProfitSetoffCY < dblCreditAvailed, IIf(dblTaxableIncomeSetoffCY - dblBookProfitSetoffCY < 0, 0, dblTaxableIncomeSetoffCY - dblBookProfitSetoffCY), dblCreditAvailed)
            dblSetoff = Val(sprTaxCredit115JAA_Sheet1.Cells(6, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            sprTaxCredit115JAA_Sheet1.Cells(8, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = IIf(dblCreditAvailed - dblSetoff - dblTaxableIncomeSetoff > 0, dblCreditAvailed - dblSetoff - dblTaxableIncomeSetoff, 0)
            sprTaxCredit115JAA_Sheet1.Cells(9, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value = IIf(dblBookProfitSetoffCY > dblTaxableIncomeSetoffCY - dblSetoff, dblBookProfitSetoffCY, dblTaxableIncomeSetoffCY - dblSetoff)
        End If
    End Sub
End Class

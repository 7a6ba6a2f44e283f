' Fills the other-information spreadsheet (sprOI_Sheet1) for one assessee and assessment year from
' three tables. BussOtherInfo supplies the single-row header answers, BussAddLess supplies
' add/less adjustment lines, and BussAdjDetails supplies per-section disallowance amounts. Every
' write goes to column 4 at a fixed row per item, so the sheet layout and these row numbers must
' change together. Header values are written first and the adjustment loops run afterwards, so the
' loops can overwrite rows 7, 8, 9 and 103. The queries read the shared StrSql, intAssesseeNo and
' strAY values, which must be set before the call.
Imports FarPoint.Win.Spread

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the three tables, writes header answers or defaults, then places each adjustment row
    ''' by matching its exact description text. A description not named in a Case is ignored, except
    ''' in the BussAddLess loop, where it only feeds the running totals.
    ''' </summary>
    Private Sub FillScheduleOI()
        ' Running totals of "Add" and "Less" amounts across the whole BussAddLess loop, both
        ' starting at zero. Their difference is what the prior-period cases write to row 103.
        Dim dTotalAdd As Double
        Dim dTotalLess As Double

        ' The assessee number goes in as a number and the year as a quoted literal, with single
        ' quotes doubled so that a quote inside strAY cannot end the literal early.
        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        Dim dtBussAddLess As DataTable = Connect.GetTable(StrSql)

        ' BussAdjDetails is loaded once, then filtered in memory by SectionName for each block
        ' further down.
        StrSql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        Dim dtBussAdjDetails As DataTable = Connect.GetTable(StrSql)

        ' Only the first returned row is read, so any further BussOtherInfo rows for the same
        ' assessee and year are ignored.
        StrSql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        Dim dtb As New DataTable
        dtb = Connect.GetTable(StrSql)
        If dtb.Rows.Count > 0 Then

            sprOI_Sheet1.Cells(0, 4).Text = dtb.Rows(0)("MethodOfAccounting").ToString
            ' A NULL or blank stored method of accounting falls back to "Mercantile".
            If sprOI_Sheet1.Cells(0, 4).Text = "" Then sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            ' The flag column is compared as text, so a Boolean True shows as "Yes" and anything
            ' else, including NULL, shows as "No".
            If dtb.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            ' Numeric columns are copied as their text form, so a NULL leaves the cell blank
            ' rather than showing 0.
            sprOI_Sheet1.Cells(5, 4).Text = dtb.Rows(0)("RawMaterial").ToString
            sprOI_Sheet1.Cells(6, 4).Text = dtb.Rows(0)("FinishedGoods").ToString
            If dtb.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(7, 4).Text = "No"
            End If
            ' Rows 8 and 9 hold the increase and the decrease from stock valuation. The 145A cases
            ' in the add/less loop overwrite them when a positive adjustment exists.
            sprOI_Sheet1.Cells(8, 4).Text = dtb.Rows(0)("EffectOnPLFromValuation").ToString
            sprOI_Sheet1.Cells(9, 4).Text = dtb.Rows(0)("DecreaseEftOnPLFromValuation").ToString
            sprOI_Sheet1.Cells(11, 4).Text = dtb.Rows(0)("AmtSec28").ToString
            sprOI_Sheet1.Cells(12, 4).Text = dtb.Rows(0)("Credits").ToString
            sprOI_Sheet1.Cells(13, 4).Text = dtb.Rows(0)("EscalationClaims").ToString
            sprOI_Sheet1.Cells(14, 4).Text = dtb.Rows(0)("OtherItem").ToString


            'add back
            sprOI_Sheet1.Cells(15, 4).Text = dtb.Rows(0)("CapitalReceipt").ToString
            ' Rows 90 to 97 take the individual tax and duty amounts.
            sprOI_Sheet1.Cells(90, 4).Text = dtb.Rows(0)("ExciseDuty").ToString
            sprOI_Sheet1.Cells(91, 4).Text = dtb.Rows(0)("ServiceTax").ToString
            sprOI_Sheet1.Cells(92, 4).Text = dtb.Rows(0)("VAT").ToString
            sprOI_Sheet1.Cells(93, 4).Text = dtb.Rows(0)("CGST").ToString
            sprOI_Sheet1.Cells(94, 4).Text = dtb.Rows(0)("SGST").ToString
            sprOI_Sheet1.Cells(95, 4).Text = dtb.Rows(0)("IGST").ToString
            sprOI_Sheet1.Cells(96, 4).Text = dtb.Rows(0)("UTGST").ToString
            sprOI_Sheet1.Cells(97, 4).Text = dtb.Rows(0)("OtherTax").ToString
            ' Row 103 is filled from IncomePriorPeriod only when it holds no nonzero number (Val
            ' of a blank cell is 0), so a value already on the sheet is kept. The prior-period
            ' cases below can still overwrite it.
            If Val(sprOI_Sheet1.Cells(103, 4).Text) = 0 Then
                sprOI_Sheet1.Cells(103, 4).Text = dtb.Rows(0)("IncomePriorPeriod").ToString
            End If
        Else
            ' With no BussOtherInfo row, only the three choice cells get defaults, and every
            ' numeric cell keeps whatever it already held.
            sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            sprOI_Sheet1.Cells(1, 4).Text = "No"
            sprOI_Sheet1.Cells(7, 4).Text = "No"
        End If

        'additional Information
        If dtBussAddLess.Rows.Count > 0 Then
            ' Rows are handled in table order. This matters for row 103, because the running
            ' totals include every Add/Less row processed so far.
            For i As Integer = 0 To dtBussAddLess.Rows.Count - 1
                ' Descriptions are trimmed before matching here. The BussAdjDetails loops below
                ' compare the raw text instead.
                Select Case dtBussAddLess.Rows(i)("AddLessDesc").ToString.Trim
                    Case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A"
                        ' Compute sums AddLessAmt over every row with this description, so
                        ' duplicates are combined and each repeated match just rewrites the same
                        ' total. A NULL sum turns into empty text, which Val reads as 0.
                        sprOI_Sheet1.Cells(104, 4).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString)
                    Case "Deemed income u/s 41"
                        sprOI_Sheet1.Cells(102, 4).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString)
                    Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                        ' This BussAddLess description only triggers the lookup; the amounts come
                        ' from the section '33' rows of BussAdjDetails. Only the 33AB and 33ABA
                        ' descriptions are placed (rows 100 and 101), and a later row with the
                        ' same description replaces an earlier one.
                        Dim ar() As DataRow = dtBussAdjDetails.Select("SectionName = '33'", "")
                        For Each r As DataRow In ar
                            Select Case r("Description").ToString
                                Case "Deemed income u/s 33AB"
                                    ' Val turns a NULL or non-numeric amount into 0 instead of
                                    ' raising an error.
                                    sprOI_Sheet1.Cells(100, 4).Value = Val(r("Amount").ToString)
                                Case "Deemed income u/s 33ABA"
                                    sprOI_Sheet1.Cells(101, 4).Value = Val(r("Amount").ToString)
                            End Select
                        Next

                    Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                        ' Unlike the other sums, the Compute result is written to Value without
                        ' Val, so the cell receives the raw sum object.
                        sprOI_Sheet1.Cells(59, 4).Value = dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'")

                    Case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
                        ' Only a positive amount switches the stock-valuation answer to "Yes" and
                        ' fills row 9. Zero or a negative amount leaves rows 7 and 9 as set from
                        ' BussOtherInfo.
                        If Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString) > 0 Then
                            sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                            sprOI_Sheet1.Cells(9, 4).Text = Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        End If

                    ' Same rule as the decrease case, but the amount goes to row 8.
                    Case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
                        If Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString) > 0 Then
                            sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                            sprOI_Sheet1.Cells(8, 4).Text = Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        End If

                    ' Both prior-period cases add into the same totals that Case Else uses, then
                    ' write the net of those totals to row 103. Example: an "Add" row of 500
                    ' handled by Case Else, followed by this description as "Add" 200, gives
                    ' dTotalAdd 700 and dTotalLess 0, so row 103 shows 700, not 200.
                    Case "Income of the prior period credited to the profit and loss account"
                        ' Any type other than exactly "Add" counts as a deduction in this case.
                        If dtBussAddLess.Rows(i)("AddLessType") = "Add" Then
                            dTotalAdd += Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        Else
                            dTotalLess += Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        End If
                        Dim dr As Double = dTotalAdd - dTotalLess
                        sprOI_Sheet1.Cells(103, 4).Text = dr

                    Case "Expenditure of the prior period debited to the profit and loss account"
                        ' Mirror image of the income case: any type other than exactly "Less"
                        ' counts as an addition. Example: with totals at 700 added and 0 less, a
                        ' "Less" row of 300 leaves 700 - 300 = 400 in row 103.
                        If dtBussAddLess.Rows(i)("AddLessType") = "Less" Then
                            dTotalLess += Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        Else
                            dTotalAdd += Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        End If
                        Dim dr As Double = dTotalAdd - dTotalLess
                        sprOI_Sheet1.Cells(103, 4).Text = dr

                    ' Unlisted descriptions change no cell directly and only move the running
                    ' totals. Even that happens only when their type is exactly "Add" or "Less";
                    ' any other type is skipped entirely.
                    Case Else
                        If dtBussAddLess.Rows(i)("AddLessType").ToString = "Add" Then
                            dTotalAdd += Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        ElseIf dtBussAddLess.Rows(i)("AddLessType").ToString = "Less" Then
                            dTotalLess += Val(dtBussAddLess.Rows(i)("AddLessAmt").ToString)
                        End If
                End Select
            Next
        End If

        'Details of Relevant Clauses
        Dim ar2() As DataRow = dtBussAdjDetails.Select("SectionName = '37'", "")
        ' Section 37 amounts are added to the cell's current value, so rows sharing a description
        ' are summed. The result includes whatever the cell held before this call.
        For Each r As DataRow In ar2
            Select Case r("Description").ToString
                Case "Expenditure of capital nature"
                    ' Val treats an empty cell as 0, so the first matching row simply sets the
                    ' amount.
                    sprOI_Sheet1.Cells(38, 4).Value = Val(sprOI_Sheet1.Cells(38, 4).Value) + Val(r("Amount").ToString)
                Case "Expenditure of personal nature"
                    sprOI_Sheet1.Cells(39, 4).Value = Val(sprOI_Sheet1.Cells(39, 4).Value) + Val(r("Amount").ToString)
                Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                    sprOI_Sheet1.Cells(40, 4).Value = Val(sprOI_Sheet1.Cells(40, 4).Value) + Val(r("Amount").ToString)
                Case "Expenditure on advertisement in any souvenir etc. published by political party"
                    sprOI_Sheet1.Cells(41, 4).Value = Val(sprOI_Sheet1.Cells(41, 4).Value) + Val(r("Amount").ToString)
                Case "Expenditure by way of penalty or fine"
                    sprOI_Sheet1.Cells(42, 4).Value = Val(sprOI_Sheet1.Cells(42, 4).Value) + Val(r("Amount").ToString)
                Case "Any other penalty or fine"
                    sprOI_Sheet1.Cells(43, 4).Value = Val(sprOI_Sheet1.Cells(43, 4).Value) + Val(r("Amount").ToString)
                Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                    sprOI_Sheet1.Cells(44, 4).Value = Val(sprOI_Sheet1.Cells(44, 4).Value) + Val(r("Amount").ToString)
                Case "Amount of any liability of a contingent nature"
                    sprOI_Sheet1.Cells(45, 4).Value = Val(sprOI_Sheet1.Cells(45, 4).Value) + Val(r("Amount").ToString)
                Case "Any other amount not allowable u/s 37"
                    sprOI_Sheet1.Cells(46, 4).Value = Val(sprOI_Sheet1.Cells(46, 4).Value) + Val(r("Amount").ToString)
            End Select
        Next

        ' Section 36 amounts replace the cell value instead of adding to it. With duplicate
        ' descriptions, the last matching row in table order wins.
        Dim ar3() As DataRow = dtBussAdjDetails.Select("SectionName = '36'", "")
        For Each r As DataRow In ar3
            Select Case r("Description").ToString
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    ' Rows 18 to 35 take the section 36 items in the order of these cases.
                    sprOI_Sheet1.Cells(18, 4).Value = Val(r("Amount").ToString)
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(19, 4).Value = Val(r("Amount").ToString)
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(20, 4).Value = Val(r("Amount").ToString)
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(21, 4).Value = Val(r("Amount").ToString)
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(22, 4).Value = Val(r("Amount").ToString)
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(23, 4).Value = Val(r("Amount").ToString)
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(24, 4).Value = Val(r("Amount").ToString)
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(25, 4).Value = Val(r("Amount").ToString)
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(26, 4).Value = Val(r("Amount").ToString)
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(27, 4).Value = Val(r("Amount").ToString)
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(28, 4).Value = Val(r("Amount").ToString)
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(29, 4).Value = Val(r("Amount").ToString)
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(30, 4).Value = Val(r("Amount").ToString)
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(31, 4).Value = Val(r("Amount").ToString)
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(32, 4).Value = Val(r("Amount").ToString)
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(33, 4).Value = Val(r("Amount").ToString)
                Case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]"
                    sprOI_Sheet1.Cells(34, 4).Value = Val(r("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(35, 4).Value = Val(r("Amount").ToString)
            End Select
        Next

        ' Section 40 also overwrites rather than adds, filling rows 49 to 57. Row 59 is written
        ' separately by the add/less loop above.
        Dim ar4() As DataRow = dtBussAdjDetails.Select("SectionName = '40'", "")
        For Each r As DataRow In ar4
            Select Case r("Description").ToString
                Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(49, 4).Value = Val(r("Amount").ToString)
                Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(50, 4).Value = Val(r("Amount").ToString)
                Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                    sprOI_Sheet1.Cells(51, 4).Value = Val(r("Amount").ToString)
                Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(52, 4).Value = Val(r("Amount").ToString)
                Case "Amount of tax or rate levied on the basis of profits"
                    sprOI_Sheet1.Cells(53, 4).Value = Val(r("Amount").ToString)
                Case "Amount paid as wealth tax"
                    sprOI_Sheet1.Cells(54, 4).Value = Val(r("Amount").ToString)
                Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                    sprOI_Sheet1.Cells(55, 4).Value = Val(r("Amount").ToString)
                Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                    sprOI_Sheet1.Cells(56, 4).Value = Val(r("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(57, 4).Value = Val(r("Amount").ToString)
            End Select
        Next


        ' Section 40A accumulates like section 37, into rows 61 to 65.
        Dim ar5() As DataRow = dtBussAdjDetails.Select("SectionName = '40A'", "")
        For Each r As DataRow In ar5
            Select Case r("Description").ToString
                Case "Amount paid to persons specified in section 40A(2)(b)"
                    sprOI_Sheet1.Cells(61, 4).Value = Val(sprOI_Sheet1.Cells(61, 4).Value) + Val(r("Amount").ToString)
                Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                    sprOI_Sheet1.Cells(62, 4).Value = Val(sprOI_Sheet1.Cells(62, 4).Value) + Val(r("Amount").ToString)
                Case "Provision for payment of gradiuty"
                    sprOI_Sheet1.Cells(63, 4).Value = Val(sprOI_Sheet1.Cells(63, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                    sprOI_Sheet1.Cells(64, 4).Value = Val(sprOI_Sheet1.Cells(64, 4).Value) + Val(r("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(65, 4).Value = Val(sprOI_Sheet1.Cells(65, 4).Value) + Val(r("Amount").ToString)
            End Select
        Next

        ' Amounts disallowed under 43B accumulate into rows 79 to 87.
        Dim ar6() As DataRow = dtBussAdjDetails.Select("SectionName = '43B disallowable'", "")
        For Each r As DataRow In ar6
            Select Case r("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(79, 4).Value = Val(sprOI_Sheet1.Cells(79, 4).Value) + Val(r("Amount").ToString)
                ' Two spellings of the provident-fund description are both accepted and summed
                ' into the same row 80.
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees", "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(80, 4).Value = Val(sprOI_Sheet1.Cells(80, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(81, 4).Value = Val(sprOI_Sheet1.Cells(81, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing"
                    sprOI_Sheet1.Cells(83, 4).Value = Val(sprOI_Sheet1.Cells(83, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank"
                    sprOI_Sheet1.Cells(84, 4).Value = Val(sprOI_Sheet1.Cells(84, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(85, 4).Value = Val(sprOI_Sheet1.Cells(85, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(86, 4).Value = Val(sprOI_Sheet1.Cells(86, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006"
                    sprOI_Sheet1.Cells(87, 4).Value = Val(sprOI_Sheet1.Cells(87, 4).Value) + Val(r("Amount").ToString)
            End Select
        Next

        ' Amounts allowed under 43B accumulate into rows 68 to 76. The descriptions are the same
        ' as in the disallowed block but map to a different row range, so each block must be kept
        ' aligned with the sheet on its own.
        Dim ar7() As DataRow = dtBussAdjDetails.Select("SectionName = '43B Allowable'", "")
        For Each r As DataRow In ar7
            Select Case r("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(68, 4).Value = Val(sprOI_Sheet1.Cells(68, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(69, 4).Value = Val(sprOI_Sheet1.Cells(69, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(70, 4).Value = Val(sprOI_Sheet1.Cells(70, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(71, 4).Value = Val(sprOI_Sheet1.Cells(71, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing"
                    sprOI_Sheet1.Cells(72, 4).Value = Val(sprOI_Sheet1.Cells(72, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank"
                    sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(74, 4).Value = Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(75, 4).Value = Val(sprOI_Sheet1.Cells(75, 4).Value) + Val(r("Amount").ToString)
                Case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006"
                    sprOI_Sheet1.Cells(76, 4).Value = Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(r("Amount").ToString)
            End Select
        Next
    End Sub
End Class

' Reads the other-sources income schedule out of a loaded XML return and copies its values into
' the form's text boxes and spreadsheet grids. ImportScheduleOS finds the schedule element and
' walks its children several levels deep. At each level it strips the prefix from the element name
' and dispatches on the result with Select Case. Most amounts pass through Val, so text that is
' not numeric lands as 0. Two counters track the next free row in the two grids that grow one row
' per repeating XML entry. Because errors are resumed, a bad node skips only its own assignment.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is glued in front of "ScheduleOS" in the XPath and is removed from every child name
    ''' before matching, so the same code reads prefixed and unprefixed documents as long as nsmgr
    ''' resolves that prefix. Replace removes every occurrence of strVar in a name, not just a
    ''' leading one.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With errors resumed, a failing statement is skipped and the import carries on. Examples
        ' are a ChildNodes(n) index past the end or a Nothing node inside the treaty loop. The
        ' control that statement would have filled keeps its previous value, so a short or
        ' malformed node never aborts the rest of the schedule.
        On Error Resume Next
        ' i is the next row to fill in sprOSOther_Sheet1. It lives outside all loops, so every
        ' unrecognised OthersGrossDtls entry is appended below the previous one rather than
        ' overwriting row 0.
        Dim i As Integer = 0
        ' j is the next row of sprOS2_Sheet1 for treaty records. Like i it starts at 0 (the
        ' Integer default) and only ever increases.
        Dim j As Integer
        ' The "//" axis finds the first matching element anywhere in the document. If the schedule
        ' is absent, nothing on the form is touched.
        Dim XmlNodeRoot As XmlNode = XmlDoc.SelectSingleNode("//" & strVar + "ScheduleOS", nsmgr)
        If XmlNodeRoot Is Nothing Then Exit Sub
        If XmlNodeRoot Is Nothing Then Exit Sub
        Dim XmlNodeLevel2 As XmlNode
        Dim XmlNodeLevel3 As XmlNode
        If XmlNodeRoot.HasChildNodes Then
            ' Top-level children are visited by index, in document order. A name that matches no
            ' Case, such as a comment node or an unknown element, falls through with no effect.
            For a = 0 To XmlNodeRoot.ChildNodes.Count - 1
                XmlNodeLevel2 = XmlNodeRoot.ChildNodes(a)
                If XmlNodeLevel2 IsNot Nothing Then
                    Select Case XmlNodeLevel2.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If XmlNodeLevel2.HasChildNodes Then
                                For a1 = 0 To XmlNodeLevel2.ChildNodes.Count - 1
                                    XmlNodeLevel3 = XmlNodeLevel2.ChildNodes(a1)
                                    If XmlNodeLevel3 IsNot Nothing Then
                                        Select Case XmlNodeLevel3.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                ' Val reads the leading numeric part of the text.
                                                ' For example, "1500" gives 1500, "12.5abc" gives
                                                ' 12.5, and "" or "abc" give 0. The Double is then
                                                ' converted back to a string for the text box.
                                                txtDividendsIncome.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "InterestGross"
                                                txtInterestIncome.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "IntrstFrmTermDeposit"
                                                txtOSTermDeposit.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "IntrstFrmIncmTaxRefund"
                                                txtOSTaxRefund.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "IntrstFrmOthers"
                                                txtOSotherinterest.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "OthersGrossDtls"
                                                ' Each OthersGrossDtls entry carries a code in child
                                                ' 0 and an amount in child 1. A recognised code
                                                ' decides which fixed row of column 1 in
                                                ' sprOtherGross_Sheet1 receives the amount. Row 8 is
                                                ' not targeted by any code here, so it keeps
                                                ' whatever it already held. A repeated code
                                                ' overwrites the same cell, so the last entry wins.
                                                Select Case XmlNodeLevel3.ChildNodes(0).InnerText.ToString
                                                    Case "5BB"
                                                        sprOtherGross_Sheet1.Cells(0, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE68"
                                                        sprOtherGross_Sheet1.Cells(1, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE69"
                                                        sprOtherGross_Sheet1.Cells(2, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE69A"
                                                        sprOtherGross_Sheet1.Cells(3, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE69B"
                                                        sprOtherGross_Sheet1.Cells(4, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE69C"
                                                        sprOtherGross_Sheet1.Cells(5, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE69D"
                                                        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "5BBE"
                                                        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "aggrtvaluewithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(9, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "immovpropwithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(10, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "immovpropinadeqcons562x"
                                                        sprOtherGross_Sheet1.Cells(11, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "anyotherpropwithoutcons562x"
                                                        sprOtherGross_Sheet1.Cells(12, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "anyotherpropinadeqcons562x"
                                                        sprOtherGross_Sheet1.Cells(13, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case "Tot562x"
                                                        sprOtherGross_Sheet1.Cells(14, 1).Value = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    Case Else
                                                        ' Any code not in the fixed list becomes a new row
                                                        ' of sprOSOther_Sheet1. The grid is grown whenever i
                                                        ' reaches the last row, which keeps one spare row
                                                        ' below the data. For example, with RowCount 3 and i
                                                        ' = 2, the test 2 >= 2 raises RowCount to 4 before
                                                        ' row 2 is written.
                                                        If i >= (sprOSOther_Sheet1.RowCount - 1) Then
                                                            sprOSOther_Sheet1.RowCount += 1
                                                        End If
                                                        ' Entries with three or more children are read as
                                                        ' code, description and amount. The amount goes to
                                                        ' column 1 through Val and the description to column
                                                        ' 2 as raw text. Shorter entries are read as code
                                                        ' and amount only, leaving column 2 untouched. In
                                                        ' both layouts column 0 shows the code after
                                                        ' GetOSText.
                                                        If XmlNodeLevel3.ChildNodes.Count >= 3 Then
                                                            sprOSOther_Sheet1.Cells(i, 0).Text = GetOSText(XmlNodeLevel3.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 1).Text = Val(XmlNodeLevel3.ChildNodes(2).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 2).Text = XmlNodeLevel3.ChildNodes(1).InnerText
                                                        Else
                                                            sprOSOther_Sheet1.Cells(i, 0).Text = GetOSText(XmlNodeLevel3.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 1).Text = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                        End If
                                                        ' The row counter advances once per unrecognised
                                                        ' entry, whichever layout was used.
                                                        i = i + 1
                                                End Select
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = Val(XmlNodeLevel3.InnerText)
                                            ' This element nests one level deeper. Its children
                                            ' are matched by name the same way, so their order in
                                            ' the XML does not matter.
                                            Case "IncChargblSplRateOS"
                                                If XmlNodeLevel3.HasChildNodes Then
                                                    Dim XmlNodeLevel4 As XmlNode
                                                    For a2 = 0 To XmlNodeLevel3.ChildNodes.Count - 1
                                                        XmlNodeLevel4 = XmlNodeLevel3.ChildNodes(a2)
                                                        If XmlNodeLevel4 IsNot Nothing Then
                                                            Select Case XmlNodeLevel4.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    ' These special-rate figures also go through Val, so
                                                                    ' an absent or empty element that is still present
                                                                    ' sets the box to 0. An element that is missing
                                                                    ' entirely leaves the box unchanged.
                                                                    txtWinningFromLotteries.Text = Val(XmlNodeLevel4.InnerText)
                                                                Case "DividendIncome115BBE"
                                                                    txtOS115BBE.Text = Val(XmlNodeLevel4.InnerText)
                                                                Case "DividendIncome115BBF"
                                                                    txtOS115BBF.Text = Val(XmlNodeLevel4.InnerText)
                                                                Case "DividendIncome115BBG"
                                                                    txtOS115BBG.Text = Val(XmlNodeLevel4.InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = Val(XmlNodeLevel4.InnerText)
                                                                Case "NRIOsDTAA"
                                                                    ' Each child of NRIOsDTAA is one treaty record and
                                                                    ' fills exactly one row j of sprOS2_Sheet1. The grid
                                                                    ' grows before the row is written, using the same
                                                                    ' spare-row rule as the other-income grid.
                                                                    If XmlNodeLevel4.HasChildNodes Then
                                                                        Dim XmlNodeLevel5 As XmlNode
                                                                        ' k is Int16, so the record count must stay within
                                                                        ' that type's range for the loop to run as written.
                                                                        For k As Int16 = 0 To XmlNodeLevel4.ChildNodes.Count - 1
                                                                            If j >= (sprOS2_Sheet1.RowCount - 1) Then
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If
                                                                            XmlNodeLevel5 = XmlNodeLevel4.ChildNodes(k)
                                                                            ' Fields inside a record are matched by name, so
                                                                            ' their order is free. A field that is not present
                                                                            ' leaves its cell as it was. These cells take
                                                                            ' InnerText verbatim rather than through Val, so
                                                                            ' rates and codes keep their original text.
                                                                            For b = 0 To XmlNodeLevel5.ChildNodes.Count - 1
                                                                                Select Case XmlNodeLevel5.ChildNodes(b).Name.Replace(strVar, "")
                                                                                    Case "DTAAamt"
                                                                                        sprOS2_Sheet1.Cells(j, 0).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "NatureOfIncome"
                                                                                        sprOS2_Sheet1.Cells(j, 1).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "CountryName"
                                                                                        sprOS2_Sheet1.Cells(j, 2).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "CountryCode"
                                                                                        sprOS2_Sheet1.Cells(j, 3).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "DTAAarticle"
                                                                                        sprOS2_Sheet1.Cells(j, 4).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "RateAsPerTreaty"
                                                                                        sprOS2_Sheet1.Cells(j, 5).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "TaxRescertifiedFlag"
                                                                                        ' Only an exact "Y" shows as "Yes". Anything else,
                                                                                        ' including lowercase "y" or an empty value, shows
                                                                                        ' as "No".
                                                                                        sprOS2_Sheet1.Cells(j, 6).Text = IIf(XmlNodeLevel5.ChildNodes(b).InnerText = "Y", "Yes", "No")
                                                                                    Case "ItemNoincl"
                                                                                        sprOS2_Sheet1.Cells(j, 7).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "RateAsPerITAct"
                                                                                        sprOS2_Sheet1.Cells(j, 8).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                    Case "ApplicableRate"
                                                                                        sprOS2_Sheet1.Cells(j, 9).Text = XmlNodeLevel5.ChildNodes(b).InnerText
                                                                                End Select
                                                                            Next
                                                                            ' j moves on after every record, even one whose
                                                                            ' fields all failed to match, which leaves a blank
                                                                            ' row in that case.
                                                                            j = j + 1
                                                                        Next
                                                                    End If
                                                                ' The total of treaty-relieved income is a sibling
                                                                ' of NRIOsDTAA and is taken as a single value rather
                                                                ' than summed from the grid rows.
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    txtDTAA.Text = Val(XmlNodeLevel4.InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(XmlNodeLevel4.InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' The amount chargeable at the normal rate is copied
                                            ' as given. It is not recomputed from the gross and
                                            ' special-rate boxes filled above.
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = Val(XmlNodeLevel3.InnerText)
                                            ' Deductions are read by position, not by name: child
                                            ' 0 is expenses, child 1 is depreciation and child 2
                                            ' is the total. Reordered elements would land in the
                                            ' wrong boxes. A missing child makes that assignment
                                            ' fail and be skipped, leaving the box unchanged.
                                            Case "Deductions"
                                                If XmlNodeLevel3.HasChildNodes Then
                                                    txtExpensesSec57.Text = Val(XmlNodeLevel3.ChildNodes(0).InnerText)
                                                    txtDepreciationSec57.Text = Val(XmlNodeLevel3.ChildNodes(1).InnerText)
                                                    txtTotalSec57.Text = Val(XmlNodeLevel3.ChildNodes(2).InnerText)
                                                End If
                                            ' The amounts under sections 58 and 59 are separate
                                            ' elements after Deductions. Each fills its own box
                                            ' and none is derived from the others.
                                            Case "AmtNotDeductibleUs58"
                                                txtOSDed58.Text = Val(XmlNodeLevel3.InnerText)
                                            Case "ProfitChargTaxUs59"
                                                txtOSDed59.Text = Val(XmlNodeLevel3.InnerText)
                                            ' The balance excluding race-horse income is taken as
                                            ' stored in the XML. No arithmetic on the deduction
                                            ' boxes is done here.
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = Val(XmlNodeLevel3.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Schedule-level totals sit beside IncOthThanOwnRaceHorse rather than
                        ' inside it. That is why they are matched on the second-level name.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = Val(XmlNodeLevel2.InnerText)
                        ' Race-horse income is also read strictly by position. The five children
                        ' in order are receipts, section 57 deductions, the section 58 amount, the
                        ' section 59 amount and the balance. If fewer than five are present, the
                        ' later boxes keep their old values because of the resumed errors.
                        Case "IncFromOwnHorse"
                            txtReceiptRaceHorse.Text = Val(XmlNodeLevel2.ChildNodes(0).InnerText)
                            txtDeductionSec57RaceHorse.Text = Val(XmlNodeLevel2.ChildNodes(1).InnerText)
                            txtOSDed58RaceHor.Text = Val(XmlNodeLevel2.ChildNodes(2).InnerText)
                            txtOSDed59RaceHor.Text = Val(XmlNodeLevel2.ChildNodes(3).InnerText)
                            txtBalanceRaceHorseIncome.Text = Val(XmlNodeLevel2.ChildNodes(4).InnerText)
                        ' The final chargeable figure is copied directly and is not checked
                        ' against the race-horse and non-race-horse totals.
                        Case "IncChargeableFrmOthSrc"
                            txtOtherSourceIncome.Text = Val(XmlNodeLevel2.InnerText)
                    End Select
                End If
            Next
        End If

    End Sub

End Class

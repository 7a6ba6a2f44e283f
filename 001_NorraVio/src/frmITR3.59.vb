' Copies two schedules from an imported XML return into this form's controls: the ScheduleESR
' deduction amounts go into a fixed-row grid, then the ScheduleOS income figures go into text
' boxes and three grids. Each schedule is found by an XPath query built from the prefix in strVar
' and resolved through nsmgr. Child element names are matched only after that prefix is stripped
' from them. The counter ccnt holds the ESR grid row first and is then reset and reused as the row
' counter for the DTAA grid. rowIndex counts the rows appended to the free-form other-income grid.
Imports NorraVio.TPITRMod1
Imports System.Xml
Partial Public Class frmITR3
    Inherits Form

    ''' <summary>
    ''' strVar is the prefix text put in front of the schedule names in the XPath queries and
    ''' removed from every child name before matching, so it must match the prefix the document's
    ''' element names actually carry.
    ''' </summary>
    Private Sub ImportScheduleESR_OS(ByRef XmlDoc As XmlDocument, strVar As String, ByRef nsmgr As XmlNamespaceManager)
        Dim node = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        Dim child As XmlNode
        ' ccnt is reused for two grids, which is why it is reset before the ScheduleOS part
        ' starts; rowIndex is used only for sprOSOther.
        Dim rowIndex, ccnt As Integer
        ' With resume-next error handling, any statement that throws is skipped and execution goes
        ' on with the next one. For example, reading InnerText through a child index that does not
        ' exist returns Nothing from XmlNodeList and then throws, so that one control is simply
        ' left unchanged.
        On Error Resume Next
        If Not node Is Nothing Then
            If node.HasChildNodes Then
                For idx = 0 To node.ChildNodes.Count - 1
                    child = node.ChildNodes(idx)
                    If child Is Nothing Then Continue For
                    ' Stripping the prefix lets plain names be matched; for example, with strVar
                    ' "ITR:" the name "ITR:DeductionUs35" becomes "DeductionUs35".
                    Select Case child.Name.Replace(strVar, "")
                        Case "DeductionUs35"
                            If child.HasChildNodes Then
                                For cIndx = 0 To child.ChildNodes.Count - 1
                                    ' Each section 35 element maps to a fixed grid row from 0 to
                                    ' 9, with the total in row 9. An element matching none of
                                    ' these names leaves ccnt at the value set on the previous
                                    ' pass, or at 0 on the first pass, so its amounts land in that
                                    ' row.
                                    Select Case child.ChildNodes(cIndx).Name.Replace(strVar, "")
                                        Case "Section35_1_i"
                                            ccnt = 0
                                        Case "Section35_1_ii"
                                            ccnt = 1
                                        Case "Section35_1_iia"
                                            ccnt = 2
                                        Case "Section35_1_iii"
                                            ccnt = 3
                                        Case "Section35_1_iv"
                                            ccnt = 4
                                        Case "Section35_2AA"
                                            ccnt = 5
                                        Case "Section35_2AB"
                                            ccnt = 6
                                        Case "Section35_CCC"
                                            ccnt = 7
                                        Case "Section35_CCD"
                                            ccnt = 8
                                        Case "TotUs35"
                                            ccnt = 9
                                    End Select
                                    ' The amounts are not direct children of the section element;
                                    ' they sit under its first child, so the loop walks
                                    ' ChildNodes(0).ChildNodes.
                                    For rCount = 0 To child.ChildNodes(cIndx).ChildNodes(0).ChildNodes.Count - 1
                                        Select Case child.ChildNodes(cIndx).ChildNodes(0).ChildNodes(rCount).Name.Replace(strVar, "")
                                            ' Columns 1, 2 and 3 of the row take the debited
                                            ' amount, the allowable amount and the excess, in that
                                            ' order. Any other element name under the wrapper is
                                            ' ignored.
                                            Case "AmtDebPL"
                                                sprDeduction35_Sheet1.Cells(ccnt, 1).Text = _
                                               child.ChildNodes(cIndx).ChildNodes(0).ChildNodes(rCount).InnerText
                                            Case "AmtUs35Allowable"
                                                sprDeduction35_Sheet1.Cells(ccnt, 2).Text = _
                                               child.ChildNodes(cIndx).ChildNodes(0).ChildNodes(rCount).InnerText
                                            Case "ExcessAmtOverDebPL"
                                                sprDeduction35_Sheet1.Cells(ccnt, 3).Text = _
                                                child.ChildNodes(cIndx).ChildNodes(0).ChildNodes(rCount).InnerText
                                        End Select
                                    Next
                                Next
                            End If
                    End Select
                Next
            End If
        End If
        ' Both counters start again at 0 here. ccnt becomes the next free row in sprOS2, and
        ' rowIndex the next free row in sprOSOther.
        ccnt = 0
        rowIndex = 0
        ' If the return has no ScheduleOS, the method stops, and every other-sources control keeps
        ' whatever value it already had.
        node = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes Then
            Dim childNode As XmlNode
            Dim subNode As XmlNode
            For idx = 0 To node.ChildNodes.Count - 1
                child = node.ChildNodes(idx)
                If child Is Nothing Then Continue For
                Select Case child.Name.Replace(strVar, "")
                    ' This element holds all other-sources income except income from owning race
                    ' horses. Its children are matched one by one and copied as raw text into the
                    ' matching text boxes.
                    Case "IncOthThanOwnRaceHorse"
                        If child.HasChildNodes Then
                            For cIndx = 0 To child.ChildNodes.Count - 1
                                childNode = child.ChildNodes(cIndx)
                                If childNode Is Nothing Then Continue For
                                Select Case childNode.Name.Replace(strVar, "")
                                    Case "DividendGross"
                                        txtDividendsIncome.Text = childNode.InnerText
                                    Case "InterestGross"
                                        txtInterestIncome.Text = childNode.InnerText
                                    Case "RentFromMachPlantBldgs"
                                        txtRentalIncome.Text = childNode.InnerText
                                    Case "IntrstFrmSavingBank"
                                        txtOSbnksaving.Text = childNode.InnerText
                                    Case "IntrstFrmTermDeposit"
                                        txtOSTermDeposit.Text = childNode.InnerText
                                    Case "IntrstFrmIncmTaxRefund"
                                        txtOSTaxRefund.Text = childNode.InnerText
                                    Case "IntrstFrmOthers"
                                        txtOSotherinterest.Text = childNode.InnerText
                                    Case "OthersGrossDtls"
                                        ' Each OthersGrossDtls element carries a code in its first
                                        ' child and, in the usual form, an amount in its second.
                                        ' Known codes fill fixed rows of column 1 in
                                        ' sprOtherGross; row 7 is not written by any code. For
                                        ' example, code "69A" with amount "5000" puts 5000 in
                                        ' Cells(2, 1). Val turns the text into a number and gives
                                        ' 0 for non-numeric text.
                                        Select Case childNode.ChildNodes(0).InnerText.ToString
                                            Case "68"
                                                sprOtherGross_Sheet1.Cells(0, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "69"
                                                sprOtherGross_Sheet1.Cells(1, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "69A"
                                                sprOtherGross_Sheet1.Cells(2, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "69B"
                                                sprOtherGross_Sheet1.Cells(3, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "69C"
                                                sprOtherGross_Sheet1.Cells(4, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "69D"
                                                sprOtherGross_Sheet1.Cells(5, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "5BBE"
                                                sprOtherGross_Sheet1.Cells(6, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "aggrtvaluewithoutcons562x"
                                                sprOtherGross_Sheet1.Cells(8, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "immovpropwithoutcons562x"
                                                sprOtherGross_Sheet1.Cells(9, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "immovpropinadeqcons562x"
                                                sprOtherGross_Sheet1.Cells(10, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "anyotherpropwithoutcons562x"
                                                sprOtherGross_Sheet1.Cells(11, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "anyotherpropinadeqcons562x"
                                                sprOtherGross_Sheet1.Cells(12, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            Case "Tot562x"
                                                sprOtherGross_Sheet1.Cells(13, 1).Value = Val(childNode.ChildNodes(1).InnerText)
                                            ' Any code not listed above is appended as a new row
                                            ' of sprOSOther instead of going to a fixed row.
                                            Case Else
                                                ' The grid is grown by one row whenever rowIndex
                                                ' reaches its last row, so the row about to be
                                                ' written always exists. For example, with RowCount
                                                ' 3 and rowIndex 2, RowCount becomes 4 and row 2 is
                                                ' written.
                                                If rowIndex >= (sprOSOther_Sheet1.RowCount - 1) Then
                                                    sprOSOther_Sheet1.RowCount += 1
                                                End If
                                                ' There are two layouts. With three or more
                                                ' children, the order is code, description, amount:
                                                ' the amount goes to column 1 and the description to
                                                ' column 2. With fewer, the order is code then
                                                ' amount, and column 2 stays untouched.
                                                If childNode.ChildNodes.Count >= 3 Then
                                                    sprOSOther_Sheet1.Cells(rowIndex, 0).Text = _
                                             GetOSText(childNode.ChildNodes(0).InnerText)
                                                    sprOSOther_Sheet1.Cells(rowIndex, 1).Text = _
                                                                                    Val(childNode.ChildNodes(2).InnerText)
                                                    sprOSOther_Sheet1.Cells(rowIndex, 2).Text = childNode.ChildNodes(1).InnerText
                                                Else
                                                    sprOSOther_Sheet1.Cells(rowIndex, 0).Text = _
                                             GetOSText(childNode.ChildNodes(0).InnerText)
                                                    sprOSOther_Sheet1.Cells(rowIndex, 1).Text = _
                                                                           Val(childNode.ChildNodes(1).InnerText)
                                                End If
                                                ' rowIndex advances once per unlisted entry, so each
                                                ' such entry gets its own row in document order.
                                                rowIndex += 1
                                        End Select
                                    Case "OthersGross"
                                        txtOtherGrossIncome.Text = childNode.InnerText
                                    Case "TotalOSGross"
                                        txtTotalOtherSourcesIncome.Text = childNode.InnerText
                                    ' Income taxed at special rates is nested one level deeper.
                                    ' Each child element keeps its figure in its own first child,
                                    ' not in its own text.
                                    Case "IncChargblSplRateOS"
                                        If childNode.HasChildNodes Then
                                            For dIndx = 0 To childNode.ChildNodes.Count - 1
                                                subNode = childNode.ChildNodes(dIndx)
                                                If subNode Is Nothing Then Continue For
                                                Select Case subNode.Name.Replace(strVar, "")
                                                    Case "WinningFrmLotteries"
                                                        txtWinningFromLotteries.Text = IIf(subNode.ChildNodes(0) Is Nothing _
                                                                               , 0, subNode.ChildNodes(0).InnerText)
                                                    Case "DividendIncome115BBDA"
                                                        txtOS115BBDA.Text = IIf(subNode.ChildNodes(0) Is Nothing _
                                                                               , 0, subNode.ChildNodes(0).InnerText)
                                                    Case "DividendIncome115BBE"
                                                        txtOS115BBE.Text = IIf(subNode.ChildNodes(0) Is Nothing _
                                                                               , 0, subNode.ChildNodes(0).InnerText)
                                                    Case "DividendIncome115BBF"
                                                        txtOS115BBF.Text = IIf(subNode.ChildNodes(0) Is Nothing _
                                                                               , 0, subNode.ChildNodes(0).InnerText)
                                                    Case "DividendIncome115BBG"
                                                        txtOS115BBG.Text = IIf(subNode.ChildNodes(0) Is Nothing _
                                                                               , 0, subNode.ChildNodes(0).InnerText)
                                                    Case "SecXIIOth"
                                                        txtOthIncomeUndXIIA.Text = subNode.ChildNodes(0).InnerText
                                                    ' Each child of NRIOsDTAA is one treaty entry and
                                                    ' becomes one row of sprOS2. The rows continue from
                                                    ' ccnt, which is 0 here unless an earlier NRIOsDTAA
                                                    ' element in the same schedule already used rows.
                                                    Case "NRIOsDTAA"
                                                        If subNode.HasChildNodes Then
                                                            Dim cNode As XmlNode
                                                            For irCount As Short = 0 To subNode.ChildNodes.Count - 1
                                                                ' This uses the same grow-before-write rule as
                                                                ' sprOSOther, keeping at least the current row
                                                                ' available before any cell in it is written.
                                                                If ccnt >= (sprOS2_Sheet1.RowCount - 1) Then
                                                                    sprOS2_Sheet1.RowCount += 1
                                                                End If
                                                                cNode = subNode.ChildNodes(irCount)
                                                                ' Fields are matched by name, not by position, so
                                                                ' their order inside an entry does not matter. Each
                                                                ' known field writes to its own fixed column from 0
                                                                ' to 9.
                                                                For cCount = 0 To cNode.ChildNodes.Count - 1
                                                                    Select Case cNode.ChildNodes(cCount).Name.Replace(strVar, "")
                                                                        Case "DTAAamt"
                                                                            sprOS2_Sheet1.Cells(ccnt, 0).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "NatureOfIncome"
                                                                            sprOS2_Sheet1.Cells(ccnt, 1).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "CountryName"
                                                                            sprOS2_Sheet1.Cells(ccnt, 2).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "CountryCode"
                                                                            sprOS2_Sheet1.Cells(ccnt, 3).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "DTAAarticle"
                                                                            sprOS2_Sheet1.Cells(ccnt, 4).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "RateAsPerTreaty"
                                                                            sprOS2_Sheet1.Cells(ccnt, 5).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "TaxRescertifiedFlag"
                                                                            ' Only the exact text "Y" is shown as "Yes"; any
                                                                            ' other value, including empty text, is shown as
                                                                            ' "No".
                                                                            sprOS2_Sheet1.Cells(ccnt, 6).Text = _
                                                                            IIf(cNode.ChildNodes(cCount).InnerText = "Y", "Yes", "No")
                                                                        Case "ItemNoincl"
                                                                            sprOS2_Sheet1.Cells(ccnt, 7).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "RateAsPerITAct"
                                                                            sprOS2_Sheet1.Cells(ccnt, 8).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                        Case "ApplicableRate"
                                                                            sprOS2_Sheet1.Cells(ccnt, 9).Text = _
                                                                            cNode.ChildNodes(cCount).InnerText
                                                                    End Select
                                                                Next
                                                                ' The row counter advances once per entry even when
                                                                ' none of its fields matched, so grid rows stay in
                                                                ' step with the entries.
                                                                ccnt += 1
                                                            Next
                                                        End If
                                                    Case "TotalAmtTaxUsDTAASchOs"
                                                        ' Val gives 0 when the text is not numeric, so the
                                                        ' box then shows 0 rather than the raw text.
                                                        txtDTAA.Text = Val(subNode.ChildNodes(0).InnerText)
                                                    Case "TotalOSGrossChargblSplRate"
                                                        txtIncChrgAtSpecialRate.Text = Val(subNode.ChildNodes(0).InnerText)
                                                End Select
                                            Next
                                        End If
                                    Case "GrossAmtChargblNormalRate"
                                        txtBalanceOtherSources.Text = childNode.InnerText
                                    ' The deductions element holds its expenses, depreciation and
                                    ' total as direct children whose full text is copied as is.
                                    Case "Deductions"
                                        If childNode.HasChildNodes Then
                                            For dIndx = 0 To childNode.ChildNodes.Count - 1
                                                Select Case childNode.ChildNodes(dIndx).Name.Replace(strVar, "")
                                                    Case "Expenses"
                                                        txtExpensesSec57.Text = childNode.ChildNodes(dIndx).InnerText
                                                    Case "Depreciation"
                                                        txtDepreciationSec57.Text = childNode.ChildNodes(dIndx).InnerText
                                                    Case "TotDeductions"
                                                        txtTotalSec57.Text = childNode.ChildNodes(dIndx).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "AmtNotDeductibleUs58"
                                        txtOSDed58.Text = childNode.InnerText
                                    Case "ProfitChargTaxUs59"
                                        txtOSDed59.Text = childNode.InnerText
                                    Case "BalanceNoRaceHorse"
                                        txtIncomeFrmOthSrc.Text = childNode.InnerText
                                End Select
                            Next
                        End If
                    ' The total for non-race-horse income sits directly under ScheduleOS, beside
                    ' IncOthThanOwnRaceHorse rather than inside it.
                    Case "TotOthSrcNoRaceHorse"
                        txtOtherIncomeOthSource.Text = child.InnerText
                    ' No child check is needed before this loop; with no children it runs zero
                    ' times and nothing is written.
                    Case "IncFromOwnHorse"
                        For dIndx = 0 To child.ChildNodes.Count - 1
                            Select Case child.ChildNodes(dIndx).Name.Replace(strVar, "")
                                Case "Receipts"
                                    txtReceiptRaceHorse.Text = child.ChildNodes(dIndx).InnerText
                                Case "DeductSec57"
                                    txtDeductionSec57RaceHorse.Text = child.ChildNodes(dIndx).InnerText
                                ' These names also appear under IncOthThanOwnRaceHorse. Because
                                ' matching happens only within this parent, these values go to the
                                ' race-horse boxes and do not overwrite the ones set earlier.
                                Case "AmtNotDeductibleUs58"
                                    txtOSDed58RaceHor.Text = child.ChildNodes(dIndx).InnerText
                                Case "ProfitChargTaxUs59"
                                    txtOSDed59RaceHor.Text = child.ChildNodes(dIndx).InnerText
                                Case "BalanceOwnRaceHorse"
                                    txtBalanceRaceHorseIncome.Text = child.ChildNodes(dIndx).InnerText
                            End Select
                        Next
                    ' The overall chargeable amount is read last and copied as raw text; it is not
                    ' recomputed from the figures loaded above.
                    Case "IncChargeable"
                        txtOtherSourceIncome.Text = child.InnerText
                End Select
            Next
        End If
    End Sub

End Class

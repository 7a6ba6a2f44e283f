' Loads the ScheduleESR and ScheduleOS sections of a parsed XML return into this form's text boxes
' and spreadsheet grids. Each section is found by XPath through the namespace manager, and its
' elements are matched by name after removing the strVar prefix. The ESR pass fills the Section 35
' deduction grid. The OS pass fills the income text boxes, places known other-income codes in
' fixed grid rows, appends other codes to a growing grid, and lists DTAA entries one row each. Two
' counters, i and cnt, are reset between the passes and act as row cursors for the grids that
' grow.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr must already be loaded and must define the prefix carried in strVar,
    ''' because both the XPath queries and the element-name matching rely on it.
    ''' </summary>
    Private Sub ImportScheduleESR_OS(ByRef XmlDoc As XmlDocument, strVar As String, ByRef nsmgr As XmlNamespaceManager)
        '.................................Load OS Schedule............................................
        Dim i As Integer
        Dim cnt As Integer
        ' From here on, any statement that raises an error, such as reading InnerText from a child
        ' that is absent, is skipped and execution continues with the next statement, so one
        ' missing element only leaves its own field unchanged.
        On Error Resume Next


        ' The leading "//" searches the whole document, so the first ScheduleESR element at any
        ' depth is used, and any later ones are ignored.
        Dim scheduleESRNODE As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        Dim tmpNode As XmlNode
        ' When there is no ScheduleESR, only the deduction grid is left untouched; the ScheduleOS
        ' pass below still runs.
        If scheduleESRNODE Is Nothing Then
        Else
            If scheduleESRNODE.HasChildNodes Then
                Dim j As Integer
                For j = 0 To scheduleESRNODE.ChildNodes.Count - 1
                    tmpNode = scheduleESRNODE.ChildNodes(j)

                    If Not (tmpNode Is Nothing) Then
                        With tmpNode
                            ' Stripping strVar from the qualified name lets the Case labels stay
                            ' prefix-free. For example, with strVar "ITR:", the element
                            ' "ITR:DeductionUs35" matches "DeductionUs35".
                            Select Case .Name.Replace(strVar, "")

                                Case "DeductionUs35"
                                    If .HasChildNodes Then
                                        Dim j1 As Integer
                                        For j1 = 0 To (tmpNode.ChildNodes.Count - 1)
                                            With tmpNode.ChildNodes(j1)
                                                ' Each Section 35 clause maps to a fixed grid row
                                                ' from 0 to 9, with the total in row 9, so the grid
                                                ' must already have at least ten rows.
                                                Select Case .Name.Replace(strVar, "")
                                                    Case "Section35_1_i"
                                                        cnt = 0
                                                    Case "Section35_1_ii"
                                                        cnt = 1
                                                    Case "Section35_1_iia"
                                                        cnt = 2
                                                    Case "Section35_1_iii"
                                                        cnt = 3
                                                    Case "Section35_1_iv"
                                                        cnt = 4
                                                    Case "Section35_2AA"
                                                        cnt = 5
                                                    Case "Section35_2AB"
                                                        cnt = 6
                                                    Case "Section35_CCC"
                                                        cnt = 7
                                                    Case "Section35_CCD"
                                                        cnt = 8
                                                    Case "TotUs35"
                                                        cnt = 9
                                                End Select
                                                ' XmlNodeList indexing returns Nothing past the end,
                                                ' so these checks only guard the innermost level.
                                                ' The three values are the first three children of
                                                ' the clause's first child, and they go to columns
                                                ' 1, 2 and 3 in document order.
                                                If tmpNode.ChildNodes(j1).ChildNodes(0).ChildNodes(0) IsNot Nothing Then
                                                    sprDeduction35_Sheet1.Cells(cnt, 1).Text = tmpNode.ChildNodes(j1).ChildNodes(0).ChildNodes(0).InnerText
                                                End If
                                                If Not tmpNode.ChildNodes(j1).ChildNodes(0).ChildNodes(1) Is Nothing Then
                                                    sprDeduction35_Sheet1.Cells(cnt, 2).Text = tmpNode.ChildNodes(j1).ChildNodes(0).ChildNodes(1).InnerText
                                                End If
                                                If Not tmpNode.ChildNodes(j1).ChildNodes(0).ChildNodes(2) Is Nothing Then
                                                    sprDeduction35_Sheet1.Cells(cnt, 3).Text = tmpNode.ChildNodes(j1).ChildNodes(0).ChildNodes(2).InnerText
                                                End If

                                            End With
                                        Next
                                    End If
                            End Select
                        End With
                    End If
                Next
            End If
        End If

        ' cnt and i are reused as row cursors for the grids filled below. Resetting them makes
        ' appending start at row 0, whatever the ESR pass left behind.
        cnt = 0
        i = 0
        scheduleESRNODE = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If scheduleESRNODE Is Nothing Then
            ' Without a ScheduleOS section nothing more is loaded. The ESR values set above stay
            ' in place.
            Exit Sub
        End If
        If scheduleESRNODE.HasChildNodes Then

            Dim j As Integer
            For j = 0 To scheduleESRNODE.ChildNodes.Count - 1
                tmpNode = scheduleESRNODE.ChildNodes(j)
                If tmpNode IsNot Nothing Then
                With tmpNode
                    ' Only four top-level OS children are recognised, and any other element is
                    ' ignored. IncOthThanOwnRaceHorse holds the nested breakdown; the rest map
                    ' straight to text boxes.
                    Select Case .Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If .HasChildNodes Then

                                Dim tmpNode1 As XmlNode
                                Dim j1 As Integer
                                For j1 = 0 To (tmpNode.ChildNodes.Count - 1)
                                    tmpNode1 = tmpNode.ChildNodes(j1)
                                    If tmpNode1 IsNot Nothing Then
                                    With tmpNode1

                                        Select Case .Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = .InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = .InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = .InnerText
                                            ' An OthersGrossDtls element carries a code as its
                                            ' first child and an amount after it. Each repeated
                                            ' element is handled on its own, so several may fill
                                            ' the same grid.
                                            Case "OthersGrossDtls"
                                                ' Eight known codes each own a fixed row, 0 to 7, in
                                                ' column 1 of sprOtherGross. A repeated code
                                                ' overwrites its row rather than adding a new one.
                                                ' Val turns non-numeric text into 0.
                                                Select Case .ChildNodes(0).InnerText.ToString()
                                                    Case "5BB"
                                                        sprOtherGross_Sheet1.Cells(0, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "68"
                                                        sprOtherGross_Sheet1.Cells(1, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "69"
                                                        sprOtherGross_Sheet1.Cells(2, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "69A"
                                                        sprOtherGross_Sheet1.Cells(3, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "69B"
                                                        sprOtherGross_Sheet1.Cells(4, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "69C"
                                                        sprOtherGross_Sheet1.Cells(5, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "69D"
                                                        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case "5BBE"
                                                        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(.ChildNodes(1).InnerText)
                                                    Case Else
                                                        ' Any unlisted code is appended at row i. The grid
                                                        ' is grown whenever i reaches the last row, which
                                                        ' keeps one spare row after the row being written.
                                                        ' For example, with RowCount 3 and i 2, the test 2 <
                                                        ' 2 fails and RowCount becomes 4.
                                                        If Not i < sprOSOther_Sheet1.RowCount - 1 Then

                                                            sprOSOther_Sheet1.RowCount += 1
                                                        End If

                                                        ' With three or more children, the second child is
                                                        ' treated as a text value for column 2 and the third
                                                        ' child as the amount. With fewer children, the
                                                        ' second child is the amount and column 2 is left
                                                        ' blank. Column 0 holds the text that GetOSText
                                                        ' returns for the code.
                                                        If .ChildNodes.Count >= 3 Then

                                                            sprOSOther_Sheet1.Cells(i, 0).Text = GetOSText(.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 1).Text = Val(.ChildNodes(2).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 2).Text = .ChildNodes(1).InnerText
                                                        Else
                                                            sprOSOther_Sheet1.Cells(i, 0).Text = GetOSText(.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(i, 1).Text = Val(.ChildNodes(1).InnerText)

                                                        End If
                                                        ' i only advances for appended codes, so rows stay
                                                        ' contiguous whatever fixed-row codes come in
                                                        ' between.
                                                        i = i + 1
                                                End Select
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = .InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = .InnerText
                                            Case "IncChargblSplRateOS"

                                                If .HasChildNodes Then
                                                    Dim tmpNode3 As XmlNode
                                                    Dim j5 As Integer
                                                    ' Each child of IncChargblSplRateOS is matched by
                                                    ' its unprefixed name. Most carry their value as
                                                    ' their first child, which is why ChildNodes(0) is
                                                    ' read rather than the node's own InnerText.
                                                    For j5 = 0 To .ChildNodes.Count - 1

                                                        tmpNode3 = .ChildNodes(j5)
                                                        If tmpNode3 IsNot Nothing Then
                                                        With tmpNode3
                                                            Select Case .Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    ' The value shown is the text of the element's first
                                                                    ' child, which goes into the lottery-winnings box.
                                                                    txtWinningFromLotteries.Text = IIf(.ChildNodes(0) Is Nothing, 0, .ChildNodes(0).InnerText)
                                                                Case "DividendIncome115BBDA"
                                                                    txtOS115BBDA.Text = IIf(.ChildNodes(0) Is Nothing, 0, .ChildNodes(0).InnerText)
                                                                Case "DividendIncome115BBE"
                                                                    txtOS115BBE.Text = IIf(.ChildNodes(0) Is Nothing, 0, .ChildNodes(0).InnerText)
                                                                Case "DividendIncome115BBF"
                                                                    txtOS115BBF.Text = IIf(.ChildNodes(0) Is Nothing, 0, .ChildNodes(0).InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = .ChildNodes(0).InnerText
                                                                Case "NRIOsDTAA"
                                                                    ' Each child of NRIOsDTAA becomes one row of sprOS2,
                                                                    ' starting at cnt. cnt keeps counting across
                                                                    ' repeated NRIOsDTAA elements, so their rows follow
                                                                    ' one another.
                                                                    If .HasChildNodes Then
                                                                        Dim k5 As Int16
                                                                        For k5 = 0 To CType(.ChildNodes.Count - 1, Int16)
                                                                            ' The grid grows in the same way as the other-income
                                                                            ' grid, so one empty row always remains after the
                                                                            ' row being written.
                                                                            If Not cnt < sprOS2_Sheet1.RowCount - 1 Then
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If
                                                                            Dim tmpNode2 As XmlNode = .ChildNodes(k5)
                                                                            ' The seven columns copy the entry's first seven
                                                                            ' children in document order. A missing child gives
                                                                            ' an empty cell, or 0 in the last column.
                                                                            sprOS2_Sheet1.Cells(cnt, 0).Text = IIf(tmpNode2.ChildNodes(0) Is Nothing, "", tmpNode2.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(cnt, 1).Text = IIf(tmpNode2.ChildNodes(1) Is Nothing, "", tmpNode2.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(cnt, 2).Text = IIf(tmpNode2.ChildNodes(2) Is Nothing, "", tmpNode2.ChildNodes(2).InnerText)
                                                                            ' Column 3 stores the value divided by 100, so a
                                                                            ' rate written as "15" appears as 0.15. Text that is
                                                                            ' not numeric gives 0.
                                                                            sprOS2_Sheet1.Cells(cnt, 3).Text = IIf(tmpNode2.ChildNodes(3) Is Nothing, "", Val(tmpNode2.ChildNodes(3).InnerText) / 100)
                                                                            sprOS2_Sheet1.Cells(cnt, 4).Text = IIf(tmpNode2.ChildNodes(4) Is Nothing, "", tmpNode2.ChildNodes(4).InnerText)
                                                                            sprOS2_Sheet1.Cells(cnt, 5).Text = IIf(tmpNode2.ChildNodes(5) Is Nothing, "", tmpNode2.ChildNodes(5).InnerText)
                                                                            sprOS2_Sheet1.Cells(cnt, 6).Text = IIf(tmpNode2.ChildNodes(6) Is Nothing, 0, tmpNode2.ChildNodes(6).InnerText)
                                                                            ' cnt only advances per DTAA entry, which keeps the
                                                                            ' sprOS2 rows contiguous.
                                                                            cnt = cnt + 1
                                                                        Next

                                                                    End If
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' These totals go through Val, so a non-numeric
                                                                    ' value shows as 0 instead of the raw text.
                                                                    txtDTAA.Text = Val(.ChildNodes(0).InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(.ChildNodes(0).InnerText)
                                                            End Select

                                                        End With
                                                        End If
                                                    Next
                                                End If
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = .InnerText
                                            ' The three Section 57 figures are read by position:
                                            ' expenses, then depreciation, then total. Their order
                                            ' in the XML therefore matters, not their element
                                            ' names.
                                            Case "Deductions"
                                                If .HasChildNodes Then
                                                    txtExpensesSec57.Text = .ChildNodes(0).InnerText
                                                    txtDepreciationSec57.Text = .ChildNodes(1).InnerText
                                                    txtTotalSec57.Text = .ChildNodes(2).InnerText
                                                End If
                                            ' BalanceNoRaceHorse is the balance of income other
                                            ' than from race horses, and it is shown as the
                                            ' element's full text.
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = .InnerText

                                        End Select
                                    End With
                                    End If
                                Next
                            End If
                        ' TotOthSrcNoRaceHorse sits beside IncOthThanOwnRaceHorse rather than
                        ' inside it, so it is matched at this outer level.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = .InnerText
                        ' The race-horse figures are also read by position: receipts, then the
                        ' Section 57 deduction, then the balance. If one is missing, only that
                        ' assignment and the ones after it that fail are skipped.
                        Case "IncFromOwnHorse"
                            txtReceiptRaceHorse.Text = .ChildNodes(0).InnerText
                            txtDeductionSec57RaceHorse.Text = .ChildNodes(1).InnerText
                            txtBalanceRaceHorseIncome.Text = .ChildNodes(2).InnerText
                        ' IncChargeable is the overall chargeable income from other sources, shown
                        ' as the element's full text.
                        Case "IncChargeable"
                            txtOtherSourceIncome.Text = .InnerText

                    End Select
                End With
                End If

            Next
        End If


    End Sub
End Class

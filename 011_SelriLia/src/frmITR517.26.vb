' Loads two schedules from the parsed XML document XmlDoc into this form's grids and text boxes.
' ImportScheduleESR_OS first finds the ScheduleESR element and copies each DeductionUs35 entry
' into a fixed row of sprDeduction35_Sheet1. It then finds ScheduleOS and spreads its nested
' elements over text boxes and the sprOtherGross, sprOSOther and sprOS2 grids. Element names are
' matched after removing the strVar text, and XPath lookups use nsmgr, so XmlDoc, strVar and nsmgr
' must all be set before the call. Most values are read by child position rather than by name, so
' the XML must keep the expected child order.
Imports System.Xml

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks ScheduleESR, then ScheduleOS, writing each recognised element straight into a control.
    ''' Elements whose names are not listed are ignored.
    ''' </summary>
    Private Sub ImportScheduleESR_OS()
        Dim Idx As Integer
        Dim idx1 As Integer
        Dim nodechild, Nodes As XmlNode
        Dim ctr As Integer
        Dim idx2 As Integer
        ' Any runtime error, such as reading a child of a missing node, is suppressed, and
        ' execution moves to the following statement. A malformed element therefore leaves some
        ' controls unchanged instead of stopping the import.
        On Error Resume Next
        ' The "//" path searches the whole document, and only the first ScheduleESR element found
        ' is used.
        nodechild = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        ' When ScheduleESR is absent, only the ESR part is skipped; the ScheduleOS import below
        ' still runs.
        If nodechild Is Nothing = True Then
        Else
            If nodechild.HasChildNodes = True Then
                For idx2 = 0 To nodechild.ChildNodes.Count - 1
                    Nodes = nodechild.ChildNodes(idx2)
                    If Nodes Is Nothing = False Then
                        ' Removing strVar from the element name lets the cases compare against
                        ' plain names such as "DeductionUs35".
                        Select Case Nodes.Name.Replace(strVar, "")
                            Case "DeductionUs35"
                                If Nodes.HasChildNodes = True Then
                                    For idx1 = 0 To Nodes.ChildNodes.Count - 1
                                        ' Each known element name picks a fixed grid row, from 0
                                        ' to 9. A name not listed leaves ctr at its previous
                                        ' value, so its values overwrite the row last written.
                                        ' Before any match, that row is 0, since ctr starts at 0.
                                        Select Case Nodes.ChildNodes(idx1).Name.Replace(strVar, "")
                                            Case "Section35_1_i"
                                                ctr = 0
                                            Case "Section35_1_ii"
                                                ctr = 1
                                            Case "Section35_1_iia"
                                                ctr = 2
                                            Case "Section35_1_iii"
                                                ctr = 3
                                            Case "Section35_1_iv"
                                                ctr = 4
                                            Case "Section35_2AA"
                                                ctr = 5
                                            Case "Section35_2AB"
                                                ctr = 6
                                            Case "Section35_CCC"
                                                ctr = 7
                                            Case "Section35_CCD"
                                                ctr = 8
                                            Case "TotUs35"
                                                ctr = 9
                                        End Select
                                        ' Only the first child of each deduction element is read.
                                        ' Its first three children fill columns 1 to 3 in order,
                                        ' and column 0 is never written here.
                                        If Nodes.ChildNodes(idx1).ChildNodes(0).ChildNodes(0) Is Nothing = False Then
                                            sprDeduction35_Sheet1.Cells(ctr, 1).Text = Nodes.ChildNodes(idx1).ChildNodes(0).ChildNodes(0).InnerText
                                        End If
                                        If Nodes.ChildNodes(idx1).ChildNodes(0).ChildNodes(1) Is Nothing = False Then
                                            sprDeduction35_Sheet1.Cells(ctr, 2).Text = Nodes.ChildNodes(idx1).ChildNodes(0).ChildNodes(1).InnerText
                                        End If
                                        If Nodes.ChildNodes(idx1).ChildNodes(0).ChildNodes(2) Is Nothing = False Then
                                            sprDeduction35_Sheet1.Cells(ctr, 3).Text = Nodes.ChildNodes(idx1).ChildNodes(0).ChildNodes(2).InnerText
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        ' Both counters are reused as next-row pointers: ctr for sprOS2_Sheet1 and Idx for
        ' sprOSOther_Sheet1. Both start at row 0.
        ctr = 0
        Idx = 0
        nodechild = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If nodechild Is Nothing = True Then
            ' Without ScheduleOS there is nothing more to load, so the method ends here.
            Exit Sub
        End If
        If nodechild.HasChildNodes = True Then
            Dim Nodes1 As XmlNode
            Dim Nodes2 As XmlNode
            Dim idxr As Integer
            For idx2 = 0 To nodechild.ChildNodes.Count - 1
                Nodes = nodechild.ChildNodes(idx2)
                If Nodes Is Nothing = False Then
                    Select Case Nodes.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            ' Each child of IncOthThanOwnRaceHorse is dispatched by name. Simple
                            ' totals are copied to text boxes as raw InnerText, without numeric
                            ' conversion.
                            If Nodes.HasChildNodes = True Then
                                For idxr = 0 To Nodes.ChildNodes.Count - 1
                                    Nodes1 = Nodes.ChildNodes(idxr)
                                    If Nodes1 Is Nothing = False Then
                                        Select Case Nodes1.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = Nodes1.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = Nodes1.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = Nodes1.InnerText
                                            Case "OthersGrossDtls"
                                                ' An OthersGrossDtls element holds a code as child 0
                                                ' and an amount as child 1. Eight listed codes map
                                                ' to fixed rows 0 to 7 of sprOtherGross_Sheet1,
                                                ' column 1, and every other code is appended to
                                                ' sprOSOther_Sheet1.
                                                Select Case Nodes1.ChildNodes(0).InnerText.ToString
                                                    Case "5BB"
                                                        ' Val reads the leading number of the text, so
                                                        ' "1250" gives 1250, "12.5x" gives 12.5, and "abc"
                                                        ' or "" gives 0.
                                                        sprOtherGross_Sheet1.Cells(0, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE68"
                                                        sprOtherGross_Sheet1.Cells(1, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE69"
                                                        sprOtherGross_Sheet1.Cells(2, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE69A"
                                                        sprOtherGross_Sheet1.Cells(3, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE69B"
                                                        sprOtherGross_Sheet1.Cells(4, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE69C"
                                                        sprOtherGross_Sheet1.Cells(5, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE69D"
                                                        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case "5BBE"
                                                        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(Nodes1.ChildNodes(1).InnerText)
                                                    Case Else
                                                        ' The grid grows whenever the target row is its last
                                                        ' row, which always leaves one empty row at the
                                                        ' bottom. For example, with RowCount 3, rows 0 and 1
                                                        ' fit, but Idx 2 raises RowCount to 4 before row 2
                                                        ' is written.
                                                        If Idx < sprOSOther_Sheet1.RowCount - 1 Then
                                                        Else
                                                            sprOSOther_Sheet1.RowCount += 1
                                                        End If
                                                        ' Column 0 receives the text GetOSText returns for
                                                        ' the code, and column 1 receives the numeric
                                                        ' amount.
                                                        sprOSOther_Sheet1.Cells(Idx, 0).Text = GetOSText(Nodes1.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(Idx, 1).Text = Val(Nodes1.ChildNodes(1).InnerText)
                                                        ' Idx is never reset inside the loop, so unmatched
                                                        ' codes from every OthersGrossDtls element fill
                                                        ' consecutive rows.
                                                        Idx = Idx + 1
                                                End Select
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = Nodes1.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = Nodes1.InnerText
                                            Case "IncChargblSplRateOS"
                                                ' The special-rate block is dispatched by child
                                                ' name. Most of its entries store their value in
                                                ' their first child, not in their own text.
                                                If Nodes1.HasChildNodes = True Then
                                                    For Idx1 = 0 To Nodes1.ChildNodes.Count - 1
                                                        Nodes2 = Nodes1.ChildNodes(Idx1)
                                                        If Nodes2 Is Nothing = False Then
                                                            Select Case Nodes2.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    ' Only the first child of each of these special-rate
                                                                    ' elements is read into its text box.
                                                                    txtWinningFromLotteries.Text = IIf(Nodes2.ChildNodes(0) Is Nothing = True, 0, Nodes2.ChildNodes(0).InnerText)
                                                                Case "DividendIncome115BBDA"
                                                                    txtOS115BBDA.Text = IIf(Nodes2.ChildNodes(0) Is Nothing = True, 0, Nodes2.ChildNodes(0).InnerText)
                                                                Case "DividendIncome115BBE"
                                                                    txtOS115BBE.Text = IIf(Nodes2.ChildNodes(0) Is Nothing = True, 0, Nodes2.ChildNodes(0).InnerText)
                                                                Case "DividendIncome115BBF"
                                                                    txtOS115BBF.Text = IIf(Nodes2.ChildNodes(0) Is Nothing = True, 0, Nodes2.ChildNodes(0).InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = Nodes2.ChildNodes(0).InnerText
                                                                Case "NRIOsDTAA"
                                                                    ' Each child of NRIOsDTAA becomes one row of
                                                                    ' sprOS2_Sheet1. Its first seven children are copied
                                                                    ' by position into columns 0 to 6.
                                                                    If Nodes2.HasChildNodes = True Then
                                                                        Dim chldnde As XmlNode
                                                                        Dim j As Short
                                                                        For j = 0 To Nodes2.ChildNodes.Count - 1
                                                                            ' This follows the same growth rule as
                                                                            ' sprOSOther_Sheet1, so a blank row always stays
                                                                            ' after the last filled one.
                                                                            If ctr < sprOS2_Sheet1.RowCount - 1 Then
                                                                            Else
                                                                                sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1
                                                                            End If
                                                                            chldnde = Nodes2.ChildNodes(j)
                                                                            sprOS2_Sheet1.Cells(ctr, 0).Text = IIf(chldnde.ChildNodes(0) Is Nothing = True, "", chldnde.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(ctr, 1).Text = IIf(chldnde.ChildNodes(1) Is Nothing = True, "", chldnde.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(ctr, 2).Text = IIf(chldnde.ChildNodes(2) Is Nothing = True, "", chldnde.ChildNodes(2).InnerText)
                                                                            ' Column 3 is divided by 100 after Val, so an
                                                                            ' element text of "1500" is shown as 15, and
                                                                            ' non-numeric text shows 0.
                                                                            sprOS2_Sheet1.Cells(ctr, 3).Text = IIf(chldnde.ChildNodes(3) Is Nothing = True, "", Val(chldnde.ChildNodes(3).InnerText) / 100)
                                                                            sprOS2_Sheet1.Cells(ctr, 4).Text = IIf(chldnde.ChildNodes(4) Is Nothing = True, "", chldnde.ChildNodes(4).InnerText)
                                                                            sprOS2_Sheet1.Cells(ctr, 5).Text = IIf(chldnde.ChildNodes(5) Is Nothing = True, "", chldnde.ChildNodes(5).InnerText)
                                                                            sprOS2_Sheet1.Cells(ctr, 6).Text = IIf(chldnde.ChildNodes(6) Is Nothing = True, 0, chldnde.ChildNodes(6).InnerText)
                                                                            ' ctr carries on across NRIOsDTAA elements, so a
                                                                            ' second such element appends after the first
                                                                            ' element's rows instead of overwriting them.
                                                                            ctr = ctr + 1
                                                                        Next
                                                                    End If
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' Val turns the first child's text into a number
                                                                    ' before display, so empty text shows 0.
                                                                    txtDTAA.Text = Val(Nodes2.ChildNodes(0).InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(Nodes2.ChildNodes(0).InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "GrossAmtChargblNormalRate"
                                                ' This is copied as raw text, with no Val
                                                ' conversion, unlike the special-rate totals above.
                                                txtBalanceOtherSources.Text = Nodes1.InnerText
                                            Case "Deductions"
                                                If Nodes1.HasChildNodes = True Then
                                                    ' The three Deductions children are taken by
                                                    ' position: expenses, depreciation, then their
                                                    ' total. Reordered children would land in the wrong
                                                    ' boxes.
                                                    txtExpensesSec57.Text = Nodes1.ChildNodes(0).InnerText
                                                    txtDepreciationSec57.Text = Nodes1.ChildNodes(1).InnerText
                                                    txtTotalSec57.Text = Nodes1.ChildNodes(2).InnerText
                                                End If
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = Nodes1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' These elements sit directly under ScheduleOS, beside
                        ' IncOthThanOwnRaceHorse, so they are matched at the outer level.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = Nodes.InnerText
                        Case "IncFromOwnHorse"
                            ' Race horse income is also read by position: receipts, the section 57
                            ' deduction, then the balance.
                            txtReceiptRaceHorse.Text = Nodes.ChildNodes(0).InnerText
                            txtDeductionSec57RaceHorse.Text = Nodes.ChildNodes(1).InnerText
                            txtBalanceRaceHorseIncome.Text = Nodes.ChildNodes(2).InnerText
                        Case "IncChargeable"
                            ' IncChargeable's whole inner text goes to the text box, with no
                            ' conversion.
                            txtOtherSourceIncome.Text = Nodes.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

End Class

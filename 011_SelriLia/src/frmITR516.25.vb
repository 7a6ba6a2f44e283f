' Loads two schedules from the parsed XML return in XmlDoc, searched with nsmgr, into this form's
' controls. Schedule ESR supplies the section 35 deduction rows of sprDeduction35_Sheet1, and
' Schedule OS fills text boxes plus the sprOSOther and sprOS2 grids. Each element is matched by
' its name with the strVar text removed, so one Select Case handles names with or without that
' text. Amounts pass through Val, so a control shows the leading number of the text and
' non-numeric text becomes 0. Runtime errors are skipped statement by statement, so a missing or
' malformed element usually leaves its control unchanged while the import goes on.
Imports System.Xml
Partial Class frmITR516
    Inherits System.Windows.Forms.Form

    Dim i As Integer

    ''' <summary>
    ''' XmlDoc, nsmgr and strVar must be set before this is called, because the method only reads
    ''' them. Grids are written from row 0 upward and are never cleared here, so rows past the ones
    ''' the document fills keep whatever they held before.
    ''' </summary>
    Private Sub ImportScheduleESR_OS()

        Dim RowIndex As Integer
        Dim OthRowIndex As Integer
        ' From here on, a statement that raises an error is skipped and the next one runs. Reading
        ' InnerText of a child that is Nothing is one example, so a partial document does not
        ' abort the whole import.
        On Error Resume Next
        Dim childnode As XmlNode
        Dim subNode As XmlNode
        Dim rateNode As XmlNode
        Dim SecNode As XmlNode
        Dim idx As Integer
        'Schedule ESR
        RowIndex = 0
        ' The leading // searches the whole document, so the schedule is found at any depth.
        ' SelectSingleNode returns the first match or Nothing.
        SecNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        ' A missing Schedule ESR only skips this block, and the method still goes on to Schedule
        ' OS.
        If SecNode Is Nothing Then
        Else
            If SecNode.HasChildNodes Then
                For idx = 0 To SecNode.ChildNodes.Count - 1
                    childnode = SecNode.ChildNodes(idx)
                    If Not childnode Is Nothing Then
                        ' Removing strVar from the name leaves the bare element name, so
                        ' comparisons do not depend on that text being present.
                        Select Case childnode.Name.Replace(strVar, "")
                            Case "DeductionUs35"
                                If childnode.HasChildNodes Then
                                    For idx2 As Integer = 0 To childnode.ChildNodes.Count - 1
                                        ' Each subsection name picks a fixed grid row, from
                                        ' Section35_1_i at row 0 to TotUs35 at row 9, and the rows
                                        ' keep the same order as the cases.
                                        Select Case childnode.ChildNodes(idx2).Name.Replace(strVar, "")
                                            Case "Section35_1_i"
                                                RowIndex = 0
                                            Case "Section35_1_ii"
                                                RowIndex = 1
                                            Case "Section35_1_iia"
                                                RowIndex = 2
                                            Case "Section35_1_iii"
                                                RowIndex = 3
                                            Case "Section35_1_iv"
                                                RowIndex = 4
                                            Case "Section35_2AA"
                                                RowIndex = 5
                                            Case "Section35_2AB"
                                                RowIndex = 6
                                            Case "Section35_CCC"
                                                RowIndex = 7
                                            Case "Section35_CCD"
                                                RowIndex = 8
                                            Case "TotUs35"
                                                RowIndex = 9
                                        End Select
                                        ' The three amounts sit one level below the subsection,
                                        ' under its first child, and go to columns 1 to 3.
                                        ' XmlNodeList indexing returns Nothing past the end, so a
                                        ' short list skips a column. For example, "25000.00" is
                                        ' shown as 25000.
                                        If Not (childnode.ChildNodes(idx2).ChildNodes(0).ChildNodes(0) Is Nothing) Then
                                            sprDeduction35_Sheet1.Cells(RowIndex, 1).Text = Val(childnode.ChildNodes(idx2).ChildNodes(0).ChildNodes(0).InnerText)
                                        End If
                                        If Not (childnode.ChildNodes(idx2).ChildNodes(0).ChildNodes(1) Is Nothing) Then
                                            sprDeduction35_Sheet1.Cells(RowIndex, 2).Text = Val(childnode.ChildNodes(idx2).ChildNodes(0).ChildNodes(1).InnerText)
                                        End If
                                        If Not (childnode.ChildNodes(idx2).ChildNodes(0).ChildNodes(2) Is Nothing) Then
                                            sprDeduction35_Sheet1.Cells(RowIndex, 3).Text = Val(childnode.ChildNodes(idx2).ChildNodes(0).ChildNodes(2).InnerText)
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule OS
        OthRowIndex = 0
        ' From here RowIndex counts rows of sprOS2_Sheet1 and OthRowIndex counts rows of
        ' sprOSOther_Sheet1. Both start at 0 and advance only after a row is written.
        RowIndex = 0
        SecNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If SecNode Is Nothing Then
            ' Unlike Schedule ESR, a missing Schedule OS ends the method, because nothing after
            ' this point applies.
            Exit Sub
        End If
        If SecNode.HasChildNodes Then
            For idx = 0 To SecNode.ChildNodes.Count - 1
                childnode = SecNode.ChildNodes(idx)
                If Not childnode Is Nothing Then
                    ' Only these four top-level elements are read; IncOthThanOwnRaceHorse holds
                    ' the detailed breakdown, and the others are single totals or the race horse
                    ' figures.
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If childnode.HasChildNodes Then
                                For idx2 As Integer = 0 To childnode.ChildNodes.Count - 1
                                    subNode = childnode.ChildNodes(idx2)
                                    If Not subNode Is Nothing Then
                                        ' Dividend, interest and rental amounts each go to their
                                        ' own text box, and the repeating OthersGrossDtls entries
                                        ' become grid rows.
                                        Select Case subNode.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = Val(subNode.InnerText)
                                            Case "InterestGross"
                                                txtInterestIncome.Text = Val(subNode.InnerText)
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = Val(subNode.InnerText)
                                            Case "OthersGrossDtls"

                                                ' Adds a row when OthRowIndex has reached the end of
                                                ' the grid, so the cells written below always exist.
                                                ' For example, RowCount 2 with OthRowIndex 2 grows
                                                ' the grid to 3 rows.
                                                If OthRowIndex >= sprOSOther_Sheet1.RowCount Then
                                                    sprOSOther_Sheet1.RowCount += 1
                                                End If
                                                If OthRowIndex >= sprOSOther_Sheet1.RowCount Then
                                                    sprOSOther_Sheet1.RowCount += 1
                                                End If
                                                ' The three-child form is code, then two values, and
                                                ' the second child goes to column 2 while the third
                                                ' goes to column 1. Column 0 always gets the code as
                                                ' passed through GetOSText.
                                                If subNode.ChildNodes.Count = 3 Then
                                                    sprOSOther_Sheet1.Cells(OthRowIndex, 0).Text = GetOSText(subNode.ChildNodes(0).InnerText)
                                                    sprOSOther_Sheet1.Cells(OthRowIndex, 2).Text = subNode.ChildNodes(1).InnerText
                                                    sprOSOther_Sheet1.Cells(OthRowIndex, 1).Text = subNode.ChildNodes(2).InnerText
                                                    OthRowIndex += 1
                                                Else

                                                    ' In the shorter form, a 5BB entry takes a row only
                                                    ' when its amount is above zero. A zero or
                                                    ' non-numeric amount adds no row and leaves
                                                    ' OthRowIndex unchanged, while every other code is
                                                    ' listed.
                                                    If subNode.ChildNodes(0).InnerText = "5BB" Then
                                                        If Val(subNode.ChildNodes(1).InnerText) > 0 Then
                                                            sprOSOther_Sheet1.Cells(OthRowIndex, 0).Text = GetOSText(subNode.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(OthRowIndex, 1).Text = subNode.ChildNodes(1).InnerText
                                                            OthRowIndex += 1
                                                        End If
                                                    Else
                                                        sprOSOther_Sheet1.Cells(OthRowIndex, 0).Text = GetOSText(subNode.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(OthRowIndex, 1).Text = subNode.ChildNodes(1).InnerText
                                                        OthRowIndex += 1
                                                    End If
                                                End If
                                            ' OthersGross and TotalOSGross are totals stored in
                                            ' the document itself and are shown as read, not
                                            ' summed from the rows above.
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = Val(subNode.InnerText)
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = Val(subNode.InnerText)
                                            Case "IncChargblSplRateOS"
                                                If subNode.HasChildNodes Then
                                                    ' The special-rate block mixes single amounts with
                                                    ' the NRIOsDTAA list, so each child is dispatched by
                                                    ' name.
                                                    For idx3 As Integer = 0 To subNode.ChildNodes.Count - 1
                                                        rateNode = subNode.ChildNodes(idx3)
                                                        If Not rateNode Is Nothing Then
                                                            Select Case rateNode.Name.Replace(strVar, "")

                                                                Case "WinningFrmLotteries"
                                                                    txtWinningFromLotteries.Text = Val(rateNode.InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = Val(rateNode.InnerText)
                                                                Case "NRIOsDTAA"
                                                                    If rateNode.HasChildNodes Then
                                                                        Dim rowChildnode As XmlNode
                                                                        ' Each child of NRIOsDTAA becomes one sprOS2 row,
                                                                        ' and its own children are read by position, from 0
                                                                        ' to 6. The counter is Int16, so the loop is limited
                                                                        ' to 32767 entries.
                                                                        For rowIdx As Int16 = 0 To rateNode.ChildNodes.Count - 1
                                                                            ' The grid grows whenever RowIndex reaches the last
                                                                            ' row, so one empty row always stays below the
                                                                            ' filled ones. For example, RowCount 3 with RowIndex
                                                                            ' 2 becomes 4 rows.
                                                                            If RowIndex >= (sprOS2_Sheet1.RowCount - 1) Then
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If
                                                                            rowChildnode = rateNode.ChildNodes(rowIdx)
                                                                            ' Columns 0 to 2 take the first three children as
                                                                            ' plain text, with no Val, so their text is kept
                                                                            ' exactly as written.
                                                                            sprOS2_Sheet1.Cells(RowIndex, 0).Text = IIf(rowChildnode.ChildNodes(0) Is Nothing, "", rowChildnode.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(RowIndex, 1).Text = IIf(rowChildnode.ChildNodes(1) Is Nothing, "", rowChildnode.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(RowIndex, 2).Text = IIf(rowChildnode.ChildNodes(2) Is Nothing, "", rowChildnode.ChildNodes(2).InnerText)
                                                                            ' The rate is stored as a percentage and is written
                                                                            ' into the cell's Value as a fraction, so 10 becomes
                                                                            ' 0.1.
                                                                            sprOS2_Sheet1.Cells(RowIndex, 3).Value = Val(IIf(rowChildnode.ChildNodes(3) Is Nothing, "", Val(rowChildnode.ChildNodes(3).InnerText) / 100))

                                                                            ' The fifth child is a flag: "Y" shows as Yes, "N"
                                                                            ' shows as No, and any other text leaves the cell
                                                                            ' empty.
                                                                            If IIf(rowChildnode.ChildNodes(4) Is Nothing, "", rowChildnode.ChildNodes(4).InnerText) = "Y" Then
                                                                                sprOS2_Sheet1.Cells(RowIndex, 4).Text = IIf(rowChildnode.ChildNodes(4) Is Nothing, "", "Yes")
                                                                            Else
                                                                                If IIf(rowChildnode.ChildNodes(4) Is Nothing, "", rowChildnode.ChildNodes(4).InnerText) = "N" Then
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 4).Text = IIf(rowChildnode.ChildNodes(4) Is Nothing, "", "No")
                                                                                Else
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 4).Text = IIf(rowChildnode.ChildNodes(4) Is Nothing, "", "")
                                                                                End If
                                                                            End If
                                                                            ' The seventh column holds a section code that is
                                                                            ' shown as a long description. An unrecognised code
                                                                            ' leaves column 5 as it was rather than blanking it.
                                                                            Select Case rowChildnode.ChildNodes(5).InnerText
                                                                                Case "5A1ai"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)a(i)-Dividends interest and income from units purchase in foreign currency"
                                                                                Case "5A1aii"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115(1)(a)(ii)-Interest received from govt/Indian concerns received in Foreign Currency"
                                                                                Case "5A1aiia"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(a)(iia)-Interest From Infrastructure Debt Fund"
                                                                                Case "5A1aiiaa"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(a)(iiaa)-Interest as per Sec.194LC"
                                                                                Case "5A1aiiab"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(a)(iiab)-Interest as per Sec.194LD"
                                                                                Case "5A1aiii"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(a)(iii)-Income received in respect of units of UTI purchased in Foreign Currency"
                                                                                Case "5A1bA"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(b)(A)-Income from royalty and technical services"
                                                                                Case "5A1bB"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(b)(B)-Income from royalty and technical services"
                                                                                Case "5AB1a"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115AB(1)(a)-Income in respect of unit - off-shore fund"
                                                                                Case "5AC1ab"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115AC(1)(a & b)-Income from bonds or GDR purchased in Foreign Currency-non-resident"
                                                                                Case "5BBA"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115BBA-Tax on non-residents sportsmen or sports associations"
                                                                                Case "5A1aiiac"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115A(1)(a)(iiac)-Interest as per Sec.194LBA"
                                                                                Case "5AD1i"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115AD(1)(i)-Income received by an FII in respect of securities(other than units as per Sec 115AB)"
                                                                                Case "5AD1iP"
                                                                                    sprOS2_Sheet1.Cells(RowIndex, 5).Text = "115AD(1)(i)-Income received by an FII in respect of bonds or government securities as per Sec 194LD"
                                                                            End Select
                                                                            ' The amount is stored as a number in Value, using
                                                                            ' the child's leading number, rather than as text
                                                                            ' like the earlier columns.
                                                                            sprOS2_Sheet1.Cells(RowIndex, 6).Value = Val(IIf(rowChildnode.ChildNodes(6) Is Nothing, 0, rowChildnode.ChildNodes(6).InnerText))
                                                                            ' The row counter advances once per list entry, even
                                                                            ' when some of that entry's children were missing.
                                                                            RowIndex = RowIndex + 1

                                                                        Next
                                                                    End If
                                                                ' These two totals are read from the document as
                                                                ' they stand, not computed from the sprOS2 rows.
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    txtDTAA.Text = Val(rateNode.InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(rateNode.InnerText)
                                                            End Select
                                                        End If
                                                    Next

                                                End If
                                            ' GrossAmtChargblNormalRate, Deductions and
                                            ' BalanceNoRaceHorse are the remaining figures of the
                                            ' non race horse part.
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = Val(subNode.InnerText)
                                            Case "Deductions"
                                                If subNode.HasChildNodes Then
                                                    ' The section 57 deduction figures are taken by
                                                    ' position, not by name: child 0 is expenses, child
                                                    ' 1 is depreciation and child 2 is the total, so
                                                    ' their order in the XML decides which box each
                                                    ' fills.
                                                    txtExpensesSec57.Text = Val(subNode.ChildNodes(0).InnerText)
                                                    txtDepreciationSec57.Text = Val(subNode.ChildNodes(1).InnerText)
                                                    txtTotalSec57.Text = Val(subNode.ChildNodes(2).InnerText)
                                                End If
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = Val(subNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The total from other sources excluding race horses is a direct child of
                        ' Schedule OS, outside the detailed breakdown.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = Val(childnode.InnerText)
                        Case "IncFromOwnHorse"
                            ' The race horse block is also read by position: receipts from child
                            ' 0, the section 57 deduction from child 1 and the balance from child
                            ' 2.
                            txtReceiptRaceHorse.Text = Val(childnode.ChildNodes(0).InnerText)
                            txtDeductionSec57RaceHorse.Text = Val(childnode.ChildNodes(1).InnerText)
                            txtBalanceRaceHorseIncome.Text = Val(childnode.ChildNodes(2).InnerText)
                        ' The overall chargeable amount from other sources is the last figure
                        ' read, taken straight from the element's text.
                        Case "IncChargeable"
                            txtOtherSourceIncome.Text = Val(childnode.InnerText)
                    End Select
                End If
            Next
        End If

    End Sub


End Class

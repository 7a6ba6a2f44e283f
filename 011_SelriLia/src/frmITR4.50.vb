' Reads two pairs of return schedules from a loaded XML document and copies their values into the
' form's spread grids and text boxes. One method fills the two depreciation grids, and the other
' fills the section 35 deduction grid and the other-sources income fields and grids. Both methods
' find each schedule with an XPath search of the whole document built from the strVar prefix, then
' strip that prefix from child element names before matching them. Under On Error Resume Next, a
' statement that fails is skipped and its control keeps its old value. Each method handles its
' first schedule and then its second, and a missing first schedule does not stop the second.
Imports SelriLia.TPITRMod1
Imports SelriLia.TPITR2015Mod
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 2 of the DEP and DCG grids from the summary blocks of the two schedules,
    ''' putting each block on fixed rows. Within a block, values are placed by child position, not
    ''' by child name, so rows depend on the element order in the XML.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As XmlDocument, strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' A child index past the end of a node list yields Nothing, so reading its InnerText
        ' fails; this setting makes the method skip that one cell and carry on.
        On Error Resume Next
        Dim c As XmlNode
        Dim c1 As XmlNode
        Dim K As Integer

        ' Every value from both schedules goes into column 2; K never changes inside the loops.
        K = 2

        ' The leading "//" matches the first element with this name anywhere in the document, so
        ' the schedule need not sit at a fixed depth.
        c = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)

        If Not c Is Nothing Then

            If c.HasChildNodes = True Then
                For K1 As Integer = 0 To c.ChildNodes.Count - 1
                    c1 = c.ChildNodes(K1)
                    If Not c1 Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not only a
                        ' leading prefix. Children other than the summary block are ignored.
                        Select Case c1.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If c1.HasChildNodes = True Then

                                    Dim c3 As XmlNode

                                    For K2 As Integer = 0 To c1.ChildNodes.Count - 1

                                        c3 = c1.ChildNodes(K2)

                                        If Not c3 Is Nothing Then
                                            Select Case c3.Name.Replace(strVar, "")
                                                Case "PlantMachinerySummary"
                                                    ' Val reads the leading numeric part of the text and
                                                    ' gives 0 for empty or non-numeric text, so "1500"
                                                    ' becomes 1500 and "" becomes 0. Rows 1 to 8 take
                                                    ' the first eight children in document order, and
                                                    ' row 9 is left untouched.
                                                    sprDEP_Sheet1.Cells(1, K).Value = Val(c3.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(2, K).Value = Val(c3.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(3, K).Value = Val(c3.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(4, K).Value = Val(c3.ChildNodes(3).InnerText)
                                                    sprDEP_Sheet1.Cells(5, K).Value = Val(c3.ChildNodes(4).InnerText)
                                                    sprDEP_Sheet1.Cells(6, K).Value = Val(c3.ChildNodes(5).InnerText)
                                                    sprDEP_Sheet1.Cells(7, K).Value = Val(c3.ChildNodes(6).InnerText)
                                                    sprDEP_Sheet1.Cells(8, K).Value = Val(c3.ChildNodes(7).InnerText)
                                                Case "BuildingSummary"
                                                    ' Rows 10 to 13 take the first four children of the
                                                    ' building summary in document order.
                                                    sprDEP_Sheet1.Cells(10, K).Value = Val(c3.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(11, K).Value = Val(c3.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(12, K).Value = Val(c3.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(13, K).Value = Val(c3.ChildNodes(3).InnerText)
                                                Case "FurnitureSummary"
                                                    ' These single-value summaries take the element's
                                                    ' whole InnerText, which joins the text of all its
                                                    ' descendants if it has any.
                                                    sprDEP_Sheet1.Cells(14, K).Value = Val(c3.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(15, K).Value = Val(c3.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(16, K).Value = Val(c3.InnerText)
                                                Case "TotalDepreciation"
                                                    sprDEP_Sheet1.Cells(17, K).Value = Val(c3.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If

                Next
            End If
        End If

        ' K is set to 2 again, so the DCG grid also fills only column 2.
        K = 2
        c = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)

        ' When the DCG schedule is absent the method ends here, with the DEP grid already filled.
        If c Is Nothing Then Exit Sub

        If c.HasChildNodes = True Then
            For K1 As Integer = 0 To c.ChildNodes.Count - 1
                c1 = c.ChildNodes(K1)
                If Not c1 Is Nothing Then
                    Select Case c1.Name.Replace(strVar, "")
                        Case "SummaryFromDeprSchCG"
                            If c1.HasChildNodes = True Then

                                Dim c3 As XmlNode

                                For K2 As Integer = 0 To c1.ChildNodes.Count - 1

                                    c3 = c1.ChildNodes(K2)

                                    If Not c3 Is Nothing Then
                                        Select Case c3.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"
                                                ' In this block, row 1 and rows 10 to 17 receive the
                                                ' raw text, and only rows 2 to 8 go through Val, so
                                                ' text that is not numeric reaches those cells
                                                ' unchanged.
                                                sprDCG_Sheet1.Cells(1, K).Value = c3.ChildNodes(0).InnerText
                                                sprDCG_Sheet1.Cells(2, K).Value = Val(c3.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(3, K).Value = Val(c3.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(4, K).Value = Val(c3.ChildNodes(3).InnerText)
                                                sprDCG_Sheet1.Cells(5, K).Value = Val(c3.ChildNodes(4).InnerText)
                                                sprDCG_Sheet1.Cells(6, K).Value = Val(c3.ChildNodes(5).InnerText)
                                                sprDCG_Sheet1.Cells(7, K).Value = Val(c3.ChildNodes(6).InnerText)
                                                sprDCG_Sheet1.Cells(8, K).Value = Val(c3.ChildNodes(7).InnerText)

                                            Case "BuildingSummaryCG"
                                                sprDCG_Sheet1.Cells(10, K).Value = c3.ChildNodes(0).InnerText
                                                sprDCG_Sheet1.Cells(11, K).Value = c3.ChildNodes(1).InnerText
                                                sprDCG_Sheet1.Cells(12, K).Value = c3.ChildNodes(2).InnerText
                                                sprDCG_Sheet1.Cells(13, K).Value = c3.ChildNodes(3).InnerText
                                            ' These four case names have no CG suffix, unlike the
                                            ' two cases above, so only elements named exactly this
                                            ' way after prefix removal are matched.
                                            Case "FurnitureSummary"

                                                sprDCG_Sheet1.Cells(14, K).Value = c3.InnerText
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(15, K).Value = c3.InnerText
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(16, K).Value = c3.InnerText
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(17, K).Value = c3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If

            Next
        End If
    End Sub


    ''' <summary>
    ''' Fills the section 35 deduction grid from the ESR schedule and the other-sources text boxes
    ''' and grids from the OS schedule. K is the row in the deduction grid and later the row in the
    ''' DTAA grid, and k1 is the next free row in the other-sources detail grid.
    ''' </summary>
    Private Sub ImportScheduleESR_OS(ByRef XmlDoc As XmlDocument, strVar As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next

        Dim c As XmlNode

        Dim c1 As XmlNode

        Dim K As Integer

        Dim k1 As Integer
        Dim K2 As Integer

        ' Both counters start at row 0, so the grids are written from their top rows.
        K = 0
        k1 = 0


        c = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)

        If Not c Is Nothing Then

            If c.HasChildNodes = True Then
                For K2 = 0 To c.ChildNodes.Count - 1
                    c1 = c.ChildNodes(K2)
                    If Not c1 Is Nothing Then
                        Select Case c1.Name.Replace(strVar, "")
                            Case "DeductionUs35"
                                If c1.HasChildNodes = True Then

                                    Dim L As Integer

                                    For L = 0 To c1.ChildNodes.Count - 1

                                        ' Each section element maps to one fixed row, for example
                                        ' Section35_1_iii to row 3 and TotUs35 to row 9. An
                                        ' element whose name matches none of these leaves K at its
                                        ' previous value, so its values overwrite the row written
                                        ' just before it.
                                        Select Case c1.ChildNodes(L).Name.Replace(strVar, "")
                                            Case "Section35_1_i"
                                                K = 0
                                            Case "Section35_1_ii"
                                                K = 1
                                            Case "Section35_1_iia"
                                                K = 2
                                            Case "Section35_1_iii"
                                                K = 3
                                            Case "Section35_1_iv"
                                                K = 4
                                            Case "Section35_2AA"
                                                K = 5
                                            Case "Section35_2AB"
                                                K = 6
                                            Case "Section35_CCC"
                                                K = 7
                                            Case "Section35_CCD"
                                                K = 8
                                            Case "TotUs35"
                                                K = 9
                                        End Select

                                        ' Values come from the first child of each section
                                        ' element, and its first three children fill columns 1 to
                                        ' 3 by position. Assigning Text lets the grid's cell type
                                        ' interpret the string.
                                        If Not c1.ChildNodes(L).ChildNodes(0).ChildNodes(0) Is Nothing Then
                                            sprDeduction35_Sheet1.Cells(K, 1).Text = c1.ChildNodes(L).ChildNodes(0).ChildNodes(0).InnerText
                                        End If


                                        If Not c1.ChildNodes(L).ChildNodes(0).ChildNodes(1) Is Nothing Then
                                            sprDeduction35_Sheet1.Cells(K, 2).Text = c1.ChildNodes(L).ChildNodes(0).ChildNodes(1).InnerText
                                        End If


                                        If Not c1.ChildNodes(L).ChildNodes(0).ChildNodes(2) Is Nothing Then
                                            sprDeduction35_Sheet1.Cells(K, 3).Text = c1.ChildNodes(L).ChildNodes(0).ChildNodes(2).InnerText
                                        End If

                                    Next

                                End If
                        End Select
                    End If
                Next

            End If
        End If

        ' Both counters go back to 0 before the OS schedule, which reuses K for the DTAA grid
        ' rows.
        K = 0
        k1 = 0
        c = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)

        ' When the OS schedule is absent the method ends here, with the deduction grid already
        ' filled.
        If c Is Nothing Then Exit Sub

        If c.HasChildNodes = True Then
            For K2 = 0 To c.ChildNodes.Count - 1
                c1 = c.ChildNodes(K2)
                If Not c1 Is Nothing Then
                    Select Case c1.Name.Replace(strVar, "")
                        ' Most fields come from this block; its children are matched by name, so
                        ' their order does not matter except for the detail rows added below.
                        Case "IncOthThanOwnRaceHorse"
                            If c1.HasChildNodes = True Then

                                Dim c2 As XmlNode
                                Dim L As Integer

                                For L = 0 To c1.ChildNodes.Count - 1
                                    c2 = c1.ChildNodes(L)
                                    If Not c2 Is Nothing Then

                                        Select Case c2.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = c2.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = c2.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = c2.InnerText
                                            Case "OthersGrossDtls"
                                                ' The detail grid grows by one row whenever k1
                                                ' reaches its row count, so each detail entry gets a
                                                ' row however many the XML holds.
                                                If k1 >= sprOSOther_Sheet1.RowCount Then
                                                    sprOSOther_Sheet1.RowCount += 1
                                                End If

                                                ' A three-child entry puts its first child through
                                                ' GetOSText into column 0, its second child into
                                                ' column 2 and its third into column 1. Any other
                                                ' entry uses its first two children for columns 0
                                                ' and 1.
                                                If c2.ChildNodes.Count = 3 Then
                                                    sprOSOther_Sheet1.Cells(k1, 0).Text = GetOSText(c2.ChildNodes(0).InnerText)
                                                    sprOSOther_Sheet1.Cells(k1, 2).Text = c2.ChildNodes(1).InnerText
                                                    sprOSOther_Sheet1.Cells(k1, 1).Text = c2.ChildNodes(2).InnerText
                                                    k1 = k1 + 1
                                                Else
                                                    ' A "5BB" entry is kept only when its amount is
                                                    ' above zero, so a "5BB" with amount 0 leaves k1
                                                    ' unchanged and the next entry reuses that row. A
                                                    ' row may already have been added for it above.
                                                    If c2.ChildNodes(0).InnerText = "5BB" Then
                                                        If Val(c2.ChildNodes(1).InnerText) > 0 Then
                                                            sprOSOther_Sheet1.Cells(k1, 0).Text = GetOSText(c2.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(k1, 1).Text = c2.ChildNodes(1).InnerText
                                                            k1 = k1 + 1
                                                        End If
                                                    Else
                                                        sprOSOther_Sheet1.Cells(k1, 0).Text = GetOSText(c2.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(k1, 1).Text = c2.ChildNodes(1).InnerText
                                                        k1 = k1 + 1
                                                    End If
                                                End If

                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = c2.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = c2.InnerText
                                            ' Income at special rates sits one level deeper, and
                                            ' its children are again matched by name after prefix
                                            ' removal.
                                            Case "IncChargblSplRateOS"
                                                If c2.HasChildNodes = True Then

                                                    Dim c3 As XmlNode
                                                    Dim s As Integer

                                                    For s = 0 To c2.ChildNodes.Count - 1
                                                        c3 = c2.ChildNodes(s)

                                                        If Not c3 Is Nothing Then
                                                            Select Case c3.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    txtWinningFromLotteries.Text = IIf(c3.ChildNodes(0) Is Nothing, 0, c3.ChildNodes(0).InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = c3.ChildNodes(0).InnerText

                                                                Case "NRIOsDTAA"
                                                                    If c3.HasChildNodes = True Then
                                                                        Dim c6 As XmlNode
                                                                        Dim q As Int16

                                                                        ' Each child of the DTAA block becomes one grid row,
                                                                        ' starting at row K and moving down one row per
                                                                        ' entry.
                                                                        For q = 0 To c3.ChildNodes.Count - 1
                                                                            ' The grid grows while K is at or past its last row,
                                                                            ' so one spare row stays below the last filled one.
                                                                            ' For example, with 3 rows and K = 2 the grid grows
                                                                            ' to 4 rows.
                                                                            If K >= sprOS2_Sheet1.RowCount - 1 Then
                                                                                sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1
                                                                            End If
                                                                            c6 = c3.ChildNodes(q)
                                                                            ' Columns 0 to 6 take the entry's first seven
                                                                            ' children by position, and a missing child gives an
                                                                            ' empty cell, or 0 in column 6.
                                                                            sprOS2_Sheet1.Cells(K, 0).Text = IIf(c6.ChildNodes(0) Is Nothing, "", c6.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(K, 1).Text = IIf(c6.ChildNodes(1) Is Nothing, "", c6.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(K, 2).Text = IIf(c6.ChildNodes(2) Is Nothing, "", c6.ChildNodes(2).InnerText)
                                                                            ' The value is divided by 100, so "15" is stored as
                                                                            ' 0.15, and text that is not numeric becomes 0.
                                                                            sprOS2_Sheet1.Cells(K, 3).Text = IIf(c6.ChildNodes(3) Is Nothing, "", Val(c6.ChildNodes(3).InnerText) / 100)
                                                                            sprOS2_Sheet1.Cells(K, 4).Text = IIf(c6.ChildNodes(4) Is Nothing, "", c6.ChildNodes(4).InnerText)
                                                                            sprOS2_Sheet1.Cells(K, 5).Text = IIf(c6.ChildNodes(5) Is Nothing, "", c6.ChildNodes(5).InnerText)
                                                                            sprOS2_Sheet1.Cells(K, 6).Text = IIf(c6.ChildNodes(6) Is Nothing, 0, c6.ChildNodes(6).InnerText)
                                                                            K = K + 1
                                                                        Next

                                                                    End If

                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' Both totals go through Val, so these two boxes
                                                                    ' show 0 rather than blank when the text is empty or
                                                                    ' not numeric.
                                                                    txtDTAA.Text = Val(c3.ChildNodes(0).InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(c3.ChildNodes(0).InnerText)
                                                            End Select
                                                        End If


                                                    Next
                                                End If
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = c2.InnerText
                                            ' Expenses, depreciation and total are taken from the
                                            ' first three children by position, not by name.
                                            Case "Deductions"
                                                If c2.HasChildNodes = True Then
                                                    txtExpensesSec57.Text = c2.ChildNodes(0).InnerText
                                                    txtDepreciationSec57.Text = c2.ChildNodes(1).InnerText
                                                    txtTotalSec57.Text = c2.ChildNodes(2).InnerText

                                                End If

                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = c2.InnerText
                                        End Select

                                    End If
                                Next
                            End If

                        ' The cases below are direct children of the OS schedule, not of the block
                        ' above, and write whole InnerText values straight to their boxes.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = c1.InnerText

                        Case "IncFromOwnHorse"
                            ' The three race-horse fields come from the first three children in
                            ' document order.
                            txtReceiptRaceHorse.Text = c1.ChildNodes(0).InnerText
                            txtDeductionSec57RaceHorse.Text = c1.ChildNodes(1).InnerText
                            txtBalanceRaceHorseIncome.Text = c1.ChildNodes(2).InnerText
                        Case "IncChargeable"
                            txtOtherSourceIncome.Text = c1.InnerText

                    End Select
                End If
            Next

        End If

    End Sub


End Class

' Loads two schedules from an already parsed XML document into this form. ImportScheduleOS fills
' text boxes and two FarPoint Spread sheets from the ScheduleOS element, and ImportScheduleESR
' fills a deduction sheet from the element named by RootNodeName. Both build an XPath query from
' strVar, so the caller must pass a namespace manager that resolves that prefix. Both also strip
' strVar from each child's name so that Select Case can match bare element names. Amounts pass
' through Val, so non-numeric text becomes 0, and both routines run under On Error Resume Next, so
' a missing or malformed element skips only the failing statement while the remaining fields still
' load.
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml
Imports FarPoint.Win.Spread
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level counter. The loops in the routines below declare their own i, which shadows this
    ''' field, so those loops neither read nor change it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Walks ScheduleOS child by child. IncOthThanOwnRaceHorse is opened one level further, and
    ''' IncChargblSplRateOS inside it one level more, while the other listed children fill single
    ''' text boxes directly. OthersGrossDtls entries fill rows of sprOSOther_Sheet1 and NRIOsDTAA
    ''' entries fill rows of sprOS2_Sheet1, each with its own row counter. If ScheduleOS is not
    ''' found, it returns at once and leaves every control unchanged.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String,
                                     ByRef nsmgr As XmlNamespaceManager)
        ' XmlNodeList returns Nothing for an index past its end, so reading InnerText of an absent
        ' child raises an error. On Error Resume Next then skips only that statement, the import
        ' continues, and the affected control keeps its earlier value.
        On Error Resume Next
        ' Next row to write in sprOSOther_Sheet1. It starts at 0 on every call, so rows are
        ' overwritten from the top rather than appended, and rows below the last one written are
        ' not cleared.
        Dim OSRowCount As Integer = 0
        Dim ChildNode, ChildNodes, ChildNode1, ChildNode2, ChildNode3, OSNode As XmlNode

        ' The leading // finds the first ScheduleOS anywhere in the document. With a prefix such
        ' as p: the query becomes //p:ScheduleOS, which works only if that prefix is registered in
        ' nsmgr.
        OSNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If OSNode Is Nothing Then Exit Sub
        If OSNode Is Nothing = False Then
            If OSNode.HasChildNodes Then
                For i As Integer = 0 To OSNode.ChildNodes.Count - 1
                    ChildNode = OSNode.ChildNodes(i)
                    If ChildNode Is Nothing = False Then
                        ' Replace removes every occurrence of strVar from the qualified name, so
                        ' p:IncChargeable becomes IncChargeable; child elements with names not
                        ' listed here are ignored.
                        Select Case ChildNode.Name.Replace(strVar, "")
                            Case "IncOthThanOwnRaceHorse"
                                If ChildNode.HasChildNodes Then
                                    For j = 0 To ChildNode.ChildNodes.Count - 1
                                        ChildNode1 = ChildNode.ChildNodes(j)
                                        If ChildNode1 Is Nothing = False Then
                                            Select Case ChildNode1.Name.Replace(strVar, "")
                                                Case "DividendGross"
                                                    ' Val reads the leading number of the text, so 1500
                                                    ' stays 1500 and empty or non-numeric text gives 0;
                                                    ' the resulting Double is converted back to text on
                                                    ' assignment.
                                                    txtDividendsIncome.Text = Val(ChildNode1.InnerText)
                                                Case "InterestGross"
                                                    txtInterestIncome.Text = Val(ChildNode1.InnerText)
                                                Case "RentFromMachPlantBldgs"
                                                    txtRentalIncome.Text = Val(ChildNode1.InnerText)
                                                Case "OthersGrossDtls"
                                                    ' Adds one row only when the counter has reached the
                                                    ' end of the sheet. Each entry advances the counter
                                                    ' by at most one, so the row about to be written
                                                    ' always exists; a row added for an entry that is
                                                    ' then skipped is reused by the next entry.
                                                    If OSRowCount >= sprOSOther_Sheet1.RowCount Then sprOSOther_Sheet1.RowCount += 1


                                                    ' Entries are read by position, not by element name:
                                                    ' with two children, the first is the code and the
                                                    ' second is the amount.
                                                    If ChildNode1.ChildNodes.Count = 2 Then
                                                        ' For code 5BB only a positive amount is kept. For
                                                        ' example, 5BB with an amount of 0 writes nothing
                                                        ' and the counter stays where it is, so the next
                                                        ' entry takes that row.
                                                        If ChildNode1.ChildNodes(0).InnerText = "5BB" Then
                                                            If Val(ChildNode1.ChildNodes(1).InnerText) > 0 Then
                                                                ' The code text is passed to GetOSText and its
                                                                ' result goes into column 0; the amount goes into
                                                                ' column 1 as a number.
                                                                sprOSOther_Sheet1.Cells(OSRowCount, 0).Text = GetOSText(ChildNode1.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(OSRowCount, 1).Value = Val(ChildNode1.ChildNodes(1).InnerText)
                                                                ' Advances only after a row is filled, so the next
                                                                ' entry goes to the following row.
                                                                OSRowCount += 1
                                                            End If
                                                        Else
                                                            sprOSOther_Sheet1.Cells(OSRowCount, 0).Text = GetOSText(ChildNode1.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(OSRowCount, 1).Value = Val(ChildNode1.ChildNodes(1).InnerText)
                                                            OSRowCount += 1
                                                        End If
                                                    ElseIf ChildNode1.ChildNodes.Count = 3 Then
                                                        sprOSOther_Sheet1.Cells(OSRowCount, 0).Text = GetOSText(ChildNode1.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(OSRowCount, 1).Value = Val(ChildNode1.ChildNodes(2).InnerText)
                                                        sprOSOther_Sheet1.Cells(OSRowCount, 2).Text = ChildNode1.ChildNodes(1).InnerText
                                                        OSRowCount += 1
                                                    Else
                                                        If ChildNode1.ChildNodes(0).InnerText = "5BB" Then
                                                            If Val(ChildNode1.ChildNodes(1).InnerText) > 0 Then
                                                                sprOSOther_Sheet1.Cells(OSRowCount, 0).Text = GetOSText(ChildNode1.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(OSRowCount, 1).Value = Val(ChildNode1.ChildNodes(1).InnerText)
                                                                OSRowCount += 1
                                                            End If
                                                        Else
                                                            sprOSOther_Sheet1.Cells(OSRowCount, 0).Text = GetOSText(ChildNode1.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(OSRowCount, 1).Value = Val(ChildNode1.ChildNodes(1).InnerText)
                                                            OSRowCount += 1
                                                        End If
                                                    End If

                                                Case "OthersGross"
                                                    txtOtherGrossIncome.Text = Val(ChildNode1.InnerText)
                                                Case "TotalOSGross"
                                                    txtTotalOtherSourcesIncome.Text = Val(ChildNode1.InnerText)
                                                ' Special-rate amounts sit one level deeper, and
                                                ' each child at that level is matched by bare name
                                                ' just like the levels above.
                                                Case "IncChargblSplRateOS"
                                                    If ChildNode1.HasChildNodes Then
                                                        For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                            ChildNode2 = ChildNode1.ChildNodes(k)
                                                            If ChildNode2 Is Nothing = False Then
                                                                Select Case ChildNode2.Name.Replace(strVar, "")


                                                                    Case "WinningFrmLotteries"
                                                                        txtWinningFromLotteries.Text = Val(ChildNode2.InnerText)
                                                                    Case "SecXIIOth"
                                                                        txtOthIncomeUndXIIA.Text = Val(ChildNode2.InnerText)
                                                                    Case "NRIOsDTAA"
                                                                        ' Row counter for sprOS2_Sheet1. A Dim with no
                                                                        ' initializer inside a loop body is not reset when
                                                                        ' the body runs again. So a second NRIOsDTAA element
                                                                        ' in the same call continues below the rows of the
                                                                        ' first instead of restarting at 0.
                                                                        Dim c As Integer
                                                                        If ChildNode2.HasChildNodes Then
                                                                            For l As Short = 0 To ChildNode2.ChildNodes.Count - 1
                                                                                ' Grows the sheet whenever the row being written is
                                                                                ' the last one or beyond, which always leaves a
                                                                                ' spare row. For example, with RowCount 3 and c
                                                                                ' equal to 2, RowCount becomes 4 before row 2 is
                                                                                ' filled.
                                                                                If c >= sprOS2_Sheet1.RowCount - 1 Then
                                                                                    sprOS2_Sheet1.RowCount += 1
                                                                                End If
                                                                                ChildNode3 = ChildNode2.ChildNodes(l)

                                                                                ' Children are read by position: 0 to 2 as text into
                                                                                ' columns 0 to 2, 3 as a rate, 4 as a Y/N flag, 5 as
                                                                                ' a code and 6 as an amount. IIf evaluates both of
                                                                                ' its branches, so an absent child still makes the
                                                                                ' InnerText read fail; On Error Resume Next then
                                                                                ' skips the statement and the cell keeps its old
                                                                                ' content.
                                                                                sprOS2_Sheet1.Cells(c, 0).Text = IIf(ChildNode3.ChildNodes(0) Is Nothing, "", ChildNode3.ChildNodes(0).InnerText)
                                                                                sprOS2_Sheet1.Cells(c, 1).Text = IIf(ChildNode3.ChildNodes(1) Is Nothing, "", ChildNode3.ChildNodes(1).InnerText)
                                                                                sprOS2_Sheet1.Cells(c, 2).Text = IIf(ChildNode3.ChildNodes(2) Is Nothing, "", ChildNode3.ChildNodes(2).InnerText)
                                                                                ' The value is stored as a fraction: element text of
                                                                                ' 15 becomes 0.15 in column 3.
                                                                                sprOS2_Sheet1.Cells(c, 3).Value = Val(IIf(ChildNode3.ChildNodes(3) Is Nothing, "", Val(ChildNode3.ChildNodes(3).InnerText) / 100))
                                                                                ' Y is shown as Yes, N as No, and any other value as
                                                                                ' an empty cell in column 4.
                                                                                If IIf(ChildNode3.ChildNodes(4) Is Nothing, "", ChildNode3.ChildNodes(4).InnerText) = "Y" Then
                                                                                    sprOS2_Sheet1.Cells(c, 4).Text = IIf(ChildNode3.ChildNodes(4) Is Nothing, "", "Yes")
                                                                                Else
                                                                                    If IIf(ChildNode3.ChildNodes(4) Is Nothing, "", ChildNode3.ChildNodes(4).InnerText) = "N" Then
                                                                                        sprOS2_Sheet1.Cells(c, 4).Text = IIf(ChildNode3.ChildNodes(4) Is Nothing, "", "No")
                                                                                    Else
                                                                                        sprOS2_Sheet1.Cells(c, 4).Text = IIf(ChildNode3.ChildNodes(4) Is Nothing, "", "")
                                                                                    End If
                                                                                End If
                                                                                ' Maps the code to a fixed description for column 5.
                                                                                ' There is no Case Else, so an unlisted code leaves
                                                                                ' the cell's previous text in place.
                                                                                Select Case ChildNode3.ChildNodes(5).InnerText
                                                                                    Case "5A1ai"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)a(i)-Dividends interest and income from units purchase in foreign currency"
                                                                                    Case "5A1aii"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115(1)(a)(ii)-Interest received from govt/Indian concerns received in Foreign Currency"
                                                                                    Case "5A1aiia"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(a)(iia)-Interest From Infrastructure Debt Fund"
                                                                                    Case "5A1aiiaa"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(a)(iiaa)-Interest as per Sec.194LC"
                                                                                    Case "5A1aiiab"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(a)(iiab)-Interest as per Sec.194LD"
                                                                                    Case "5A1aiiac"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(a)(iiac)-Interest as per Sec.194LBA"
                                                                                    Case "5A1aiii"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(a)(iii)-Income received in respect of units of UTI purchased in Foreign Currency"
                                                                                    Case "5A1bA"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(b)(A)-Income from royalty and technical services"
                                                                                    Case "5A1bB"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115A(1)(b)(B)-Income from royalty and technical services"
                                                                                    Case "5AC1ab"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115AC(1)(a & b)-Income from bonds or GDR purchased in Foreign Currency-non-resident"
                                                                                    Case "5AD1i"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115AD(1)(i)-Income received by an FII in respect of securities(other than units as per Sec 115AB)"
                                                                                    Case "5AD1iP"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115AD(1)(i)-Income received by an FII in respect of bonds or government securities as per Sec 194LD"
                                                                                    Case "5BBA"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115BBA-Tax on non-residents sportsmen or sports associations"
                                                                                    Case "5AB1a"
                                                                                        sprOS2_Sheet1.Cells(c, 5).Text = "115AB(1)(a)-Income in respect of unit - off-shore fund"
                                                                                End Select
                                                                                ' Amount for column 6, stored as a number;
                                                                                ' non-numeric text becomes 0.
                                                                                sprOS2_Sheet1.Cells(c, 6).Value = Val(IIf(ChildNode3.ChildNodes(6) Is Nothing, 0, ChildNode3.ChildNodes(6).InnerText))
                                                                                ' Advances once per DTAA entry, including entries
                                                                                ' whose code was not recognised.
                                                                                c = c + 1
                                                                            Next
                                                                        End If
                                                                    Case "TotalAmtTaxUsDTAASchOs"
                                                                        txtDTAA.Text = Val(ChildNode2.InnerText)
                                                                    Case "TotalOSGrossChargblSplRate"
                                                                        txtIncChrgAtSpecialRate.Text = Val(ChildNode2.InnerText)
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                Case "GrossAmtChargblNormalRate"
                                                    txtBalanceOtherSources.Text = Val(ChildNode1.InnerText)
                                                Case "Deductions"
                                                    If ChildNode1.HasChildNodes Then
                                                        ' The three children are taken by position for the
                                                        ' expenses, depreciation and total boxes; their
                                                        ' element names are never checked.
                                                        txtExpensesSec57.Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                                        txtDepreciationSec57.Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                        txtTotalSec57.Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                    End If
                                                Case "BalanceNoRaceHorse"
                                                    txtIncomeFrmOthSrc.Text = Val(ChildNode1.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            ' These elements sit directly under ScheduleOS, one level above those
                            ' handled in the IncOthThanOwnRaceHorse block.
                            Case "TotOthSrcNoRaceHorse"
                                txtOtherIncomeOthSource.Text = Val(ChildNode.InnerText)
                            Case "IncFromOwnHorse"
                                ' Three positional children fill the receipt, deduction and
                                ' balance boxes. Unlike Deductions, there is no HasChildNodes
                                ' check here, so an empty element makes each line fail and On
                                ' Error Resume Next skips all three.
                                txtReceiptRaceHorse.Text = Val(ChildNode.ChildNodes(0).InnerText)
                                txtDeductionSec57RaceHorse.Text = Val(ChildNode.ChildNodes(1).InnerText)
                                txtBalanceRaceHorseIncome.Text = Val(ChildNode.ChildNodes(2).InnerText)
                            Case "IncChargeable"
                                txtOtherSourceIncome.Text = Val(ChildNode.InnerText)
                        End Select
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the element named by RootNodeName and, under its DeductionUs35 child, writes each
    ''' section element into a fixed row of sprDeduction35_Sheet1. Three amounts go into columns 1
    ''' to 3, and column 0 is never written here.
    ''' </summary>
    Private Sub ImportScheduleESR(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String,
                                     ByRef nsmgr As XmlNamespaceManager)
        ' Same error handling as ImportScheduleOS: a failing statement is skipped and the next one
        ' runs, so one malformed section still leaves the other rows filled.
        On Error Resume Next

        Dim UsSec35Node, ChildNode1, ChildNode6 As XmlNode
        ' The element name comes from RootNodeName, so the caller decides what is read; for
        ' example, strVar p: with RootNodeName ScheduleESR gives the query //p:ScheduleESR.
        UsSec35Node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If UsSec35Node Is Nothing Then Exit Sub
        ' Set only by the Select below, so an element with an unlisted name keeps the row of the
        ' element before it (or 0 if it comes first) and its amounts are written into that row.
        Dim row As Integer
        If UsSec35Node.HasChildNodes Then
            For i As Integer = 0 To UsSec35Node.ChildNodes.Count - 1
                ChildNode1 = UsSec35Node.ChildNodes(i)
                If ChildNode1 Is Nothing = False Then
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "DeductionUs35"
                            If ChildNode1.HasChildNodes Then
                                For j = 0 To ChildNode1.ChildNodes.Count - 1
                                    ChildNode6 = ChildNode1.ChildNodes(j)
                                    ' Fixed row order: the ten listed names map to rows 0 to 9,
                                    ' with TotUs35 on the last row.
                                    Select Case ChildNode6.Name.Replace(strVar, "")
                                        Case "Section35_1_i"
                                            row = 0
                                        Case "Section35_1_ii"
                                            row = 1
                                        Case "Section35_1_iia"
                                            row = 2
                                        Case "Section35_1_iii"
                                            row = 3
                                        Case "Section35_1_iv"
                                            row = 4
                                        Case "Section35_2AA"
                                            row = 5
                                        Case "Section35_2AB"
                                            row = 6
                                        Case "Section35_CCC"
                                            row = 7
                                        Case "Section35_CCD"
                                            row = 8
                                        Case "TotUs35"
                                            row = 9
                                    End Select
                                    ' Amounts sit one level below the section element: its first
                                    ' child holds three children whose values go to columns 1, 2
                                    ' and 3 in order. Each Is Nothing check skips a column whose
                                    ' child is absent; if the section element has no children at
                                    ' all, the read fails and On Error Resume Next moves past it.
                                    If ChildNode1.ChildNodes(j).ChildNodes(0).ChildNodes(0) Is Nothing = False Then
                                        sprDeduction35_Sheet1.Cells(row, 1).Value = Val(ChildNode1.ChildNodes(j).ChildNodes(0).ChildNodes(0).InnerText)
                                    End If
                                    If ChildNode1.ChildNodes(j).ChildNodes(0).ChildNodes(1) Is Nothing = False Then
                                        sprDeduction35_Sheet1.Cells(row, 2).Value = Val(ChildNode1.ChildNodes(j).ChildNodes(0).ChildNodes(1).InnerText)
                                    End If
                                    If ChildNode1.ChildNodes(j).ChildNodes(0).ChildNodes(2) Is Nothing = False Then
                                        sprDeduction35_Sheet1.Cells(row, 3).Value = Val(ChildNode1.ChildNodes(j).ChildNodes(0).ChildNodes(2).InnerText)
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class

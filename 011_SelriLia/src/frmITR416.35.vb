' Reads four schedule sections from an XML document and copies their values into the form's grids
' and text boxes. The first routine fills the sprDEP grid from the ScheduleDEP element and the
' sprDCG grid from ScheduleDCG. The second fills sprDeduction35 from ScheduleESR, and fills
' sprOSOther, sprOS2 and several text boxes from ScheduleOS. Each section is found with a
' document-wide SelectSingleNode using the caller's prefix and namespace manager. Element names
' are matched after every occurrence of the prefix is removed from them. Errors are suppressed, so
' one bad node skips one assignment while the rest of the import goes on.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 2 of two grids, sprDEP_Sheet1 from ScheduleDEP and then sprDCG_Sheet1 from
    ''' ScheduleDCG. A missing ScheduleDEP does not stop the ScheduleDCG pass. The method only
    ''' writes cells and never clears them, so cells the document does not supply keep their earlier
    ''' contents.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' With errors suppressed, an exception skips only the statement that raised it and the
        ' loop goes on. For example, a summary element with fewer children than expected yields
        ' Nothing for the missing index, and reading InnerText on it fails. That one cell is then
        ' left as it was, and the next assignment still runs.
        On Error Resume Next
        Dim nodeList As XmlNode
        Dim nodes As XmlNode
        ' Every value goes into this single column, and the grid row is fixed by each element's
        ' position or name.
        Dim ColNum As Integer = 2
        ' The leading "//" searches the whole document, and only the first matching element is
        ' used.
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        If nodeList Is Nothing Then

        Else
            If nodeList.HasChildNodes Then
                For iLoop As Integer = 0 To nodeList.ChildNodes.Count - 1
                    nodes = nodeList.ChildNodes(iLoop)
                    If Not nodes Is Nothing Then
                        ' Removing strVar from the name leaves the bare local name for the Select
                        ' Case. This works only when the caller passes the same prefix text the
                        ' document uses, because an unstripped name matches no case and its
                        ' element is ignored.
                        Select Case nodes.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If nodes.HasChildNodes = True Then
                                    Dim NodeU As XmlNode
                                    For iLoop1 As Integer = 0 To nodes.ChildNodes.Count - 1
                                        NodeU = nodes.ChildNodes(iLoop1)
                                        If Not NodeU Is Nothing Then
                                            Select Case NodeU.Name.Replace(strVar, "")
                                                Case "PlantMachinerySummary"
                                                    ' Mapping is by position, not by child name: the
                                                    ' first eight children land in rows 1 to 8 in
                                                    ' document order. Val keeps only the leading numeric
                                                    ' part of the text, so "12345" gives 12345 and
                                                    ' non-numeric text gives 0. Row 9 is not written
                                                    ' here.
                                                    sprDEP_Sheet1.Cells(1, ColNum).Value = Val(NodeU.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(2, ColNum).Value = Val(NodeU.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(3, ColNum).Value = Val(NodeU.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(4, ColNum).Value = Val(NodeU.ChildNodes(3).InnerText)
                                                    sprDEP_Sheet1.Cells(5, ColNum).Value = Val(NodeU.ChildNodes(4).InnerText)
                                                    sprDEP_Sheet1.Cells(6, ColNum).Value = Val(NodeU.ChildNodes(5).InnerText)
                                                    sprDEP_Sheet1.Cells(7, ColNum).Value = Val(NodeU.ChildNodes(6).InnerText)
                                                    sprDEP_Sheet1.Cells(8, ColNum).Value = Val(NodeU.ChildNodes(7).InnerText)
                                                Case "BuildingSummary"
                                                    ' Building values go by position into rows 10 to 13,
                                                    ' directly after the plant and machinery block.
                                                    sprDEP_Sheet1.Cells(10, ColNum).Value = Val(NodeU.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(11, ColNum).Value = Val(NodeU.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(12, ColNum).Value = Val(NodeU.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(13, ColNum).Value = Val(NodeU.ChildNodes(3).InnerText)
                                                Case "FurnitureSummary"
                                                    ' The whole InnerText of the element is used. If it
                                                    ' has child elements, their text is concatenated
                                                    ' before Val reads it.
                                                    sprDEP_Sheet1.Cells(14, ColNum).Value = Val(NodeU.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(15, ColNum).Value = Val(NodeU.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(16, ColNum).Value = Val(NodeU.InnerText)
                                                Case "TotalDepreciation"
                                                    sprDEP_Sheet1.Cells(17, ColNum).Value = Val(NodeU.InnerText)
                                                Case Else
                                            End Select
                                        Else

                                        End If
                                    Next
                                End If
                            Case Else
                        End Select
                    Else

                    End If
                Next
            End If
        End If

        ' ColNum is reset so the DCG grid uses the same column 2 as the DEP grid.
        ColNum = 2
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' Nothing follows this schedule, so exiting here only skips the DCG pass.
        If nodeList Is Nothing Then
            Exit Sub
        End If
        If nodeList.HasChildNodes Then
            For iLoop As Integer = 0 To nodeList.ChildNodes.Count - 1
                nodes = nodeList.ChildNodes(iLoop)
                If Not nodes Is Nothing Then
                    Select Case nodes.Name.Replace(strVar, "")
                        Case "SummaryFromDeprSchCG"
                            If nodes.HasChildNodes = True Then
                                Dim NodeU As XmlNode
                                For iLoop1 As Integer = 0 To nodes.ChildNodes.Count - 1
                                    NodeU = nodes.ChildNodes(iLoop1)
                                    If Not NodeU Is Nothing Then
                                        Select Case NodeU.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"
                                                ' Unlike the DEP pass, the first child and the
                                                ' building rows are stored as raw text without Val,
                                                ' so those cells receive strings rather than
                                                ' numbers.
                                                sprDCG_Sheet1.Cells(1, ColNum).Value = NodeU.ChildNodes(0).InnerText
                                                sprDCG_Sheet1.Cells(2, ColNum).Value = Val(NodeU.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(3, ColNum).Value = Val(NodeU.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(4, ColNum).Value = Val(NodeU.ChildNodes(3).InnerText)
                                                sprDCG_Sheet1.Cells(5, ColNum).Value = Val(NodeU.ChildNodes(4).InnerText)
                                                sprDCG_Sheet1.Cells(6, ColNum).Value = Val(NodeU.ChildNodes(5).InnerText)
                                                sprDCG_Sheet1.Cells(7, ColNum).Value = Val(NodeU.ChildNodes(6).InnerText)
                                                sprDCG_Sheet1.Cells(8, ColNum).Value = Val(NodeU.ChildNodes(7).InnerText)
                                            Case "BuildingSummaryCG"
                                                sprDCG_Sheet1.Cells(10, ColNum).Value = NodeU.ChildNodes(0).InnerText
                                                sprDCG_Sheet1.Cells(11, ColNum).Value = NodeU.ChildNodes(1).InnerText
                                                sprDCG_Sheet1.Cells(12, ColNum).Value = NodeU.ChildNodes(2).InnerText
                                                sprDCG_Sheet1.Cells(13, ColNum).Value = NodeU.ChildNodes(3).InnerText
                                            ' These four cases match names without the CG suffix,
                                            ' while the two cases above match names that carry it.
                                            Case "FurnitureSummary"
                                                sprDCG_Sheet1.Cells(14, ColNum).Value = NodeU.InnerText
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(15, ColNum).Value = NodeU.InnerText
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(16, ColNum).Value = NodeU.InnerText
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(17, ColNum).Value = NodeU.InnerText
                                            Case Else
                                        End Select
                                    Else

                                    End If
                                Next
                            End If
                        Case Else
                    End Select
                Else

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the section 35 deduction grid from ScheduleESR, then the other-sources text boxes and
    ''' the sprOSOther and sprOS2 grids from ScheduleOS. Grids grow as rows are needed, but rows
    ''' beyond those written are not cleared.
    ''' </summary>
    Private Sub ImportScheduleESR_OS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        Dim sprColNum As Integer
        ' Same error suppression as in the DEP import. A failing statement is skipped, so a
        ' malformed entry can leave partial values in a row.
        On Error Resume Next
        Dim nodeList As XmlNode
        Dim nodes As XmlNode
        Dim iLoop As Integer
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleESR", nsmgr)
        If nodeList Is Nothing Then

        Else
            If nodeList.HasChildNodes Then
                For iLoop11 As Integer = 0 To nodeList.ChildNodes.Count - 1
                    nodes = nodeList.ChildNodes(iLoop11)
                    If Not nodes Is Nothing Then
                        Select Case nodes.Name.Replace(strVar, "")
                            ' Each child of DeductionUs35 selects a row of sprDeduction35_Sheet1
                            ' by its name. The first three children of its first sub-element fill
                            ' columns 1 to 3 of that row.
                            Case "DeductionUs35"
                                If nodes.HasChildNodes Then
                                    For iLoop1 As Integer = 0 To nodes.ChildNodes.Count - 1
                                        ' Although named sprColNum, this value is the row index.
                                        ' For example, TotUs35 goes to row 9. An unrecognised name
                                        ' leaves sprColNum unchanged from the previous child, 0 at
                                        ' first, so its values overwrite that row.
                                        Select Case nodes.ChildNodes(iLoop1).Name.Replace(strVar, "")
                                            Case "Section35_1_i"
                                                sprColNum = 0
                                            Case "Section35_1_ii"
                                                sprColNum = 1
                                            Case "Section35_1_iia"
                                                sprColNum = 2
                                            Case "Section35_1_iii"
                                                sprColNum = 3
                                            Case "Section35_1_iv"
                                                sprColNum = 4
                                            Case "Section35_2AA"
                                                sprColNum = 5
                                            Case "Section35_2AB"
                                                sprColNum = 6
                                            Case "Section35_CCC"
                                                sprColNum = 7
                                            Case "Section35_CCD"
                                                sprColNum = 8
                                            Case "TotUs35"
                                                sprColNum = 9
                                        End Select
                                        ' An index past the last child yields Nothing, so an entry
                                        ' with fewer than three values skips the missing columns
                                        ' and leaves those cells untouched.
                                        If Not nodes.ChildNodes(iLoop1).ChildNodes(0).ChildNodes(0) Is Nothing Then
                                            sprDeduction35_Sheet1.Cells(sprColNum, 1).Text = nodes.ChildNodes(iLoop1).ChildNodes(0).ChildNodes(0).InnerText
                                        End If
                                        If Not nodes.ChildNodes(iLoop1).ChildNodes(0).ChildNodes(1) Is Nothing Then
                                            sprDeduction35_Sheet1.Cells(sprColNum, 2).Text = nodes.ChildNodes(iLoop1).ChildNodes(0).ChildNodes(1).InnerText
                                        End If
                                        If Not nodes.ChildNodes(iLoop1).ChildNodes(0).ChildNodes(2) Is Nothing Then
                                            sprDeduction35_Sheet1.Cells(sprColNum, 3).Text = nodes.ChildNodes(iLoop1).ChildNodes(0).ChildNodes(2).InnerText
                                        End If
                                    Next
                                End If
                            Case Else
                        End Select
                    Else

                    End If
                Next
            End If
        End If
        ' Both counters are reused as row indexes from here on: sprColNum for sprOS2_Sheet1 and
        ' iLoop for sprOSOther_Sheet1. Each starts at row 0.
        sprColNum = 0
        iLoop = 0

        ' A missing ScheduleOS ends the method, which leaves all the other-sources controls as
        ' they were.
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleOS", nsmgr)
        If nodeList Is Nothing Then
            Exit Sub
        End If
        If nodeList.HasChildNodes Then
            For i As Integer = 0 To nodeList.ChildNodes.Count - 1
                nodes = nodeList.ChildNodes(i)
                If Not nodes Is Nothing Then
                    Select Case nodes.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If nodes.HasChildNodes Then
                                Dim NodeU As XmlNode
                                For iLoop1 As Integer = 0 To nodes.ChildNodes.Count - 1
                                    NodeU = nodes.ChildNodes(iLoop1)
                                    If Not NodeU Is Nothing Then
                                        Select Case NodeU.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = NodeU.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = NodeU.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = NodeU.InnerText
                                            Case "OthersGrossDtls"
                                                ' Adds one row when the next row index reaches
                                                ' RowCount, so the grid grows as entries arrive
                                                ' instead of being sized in advance.
                                                If iLoop >= sprOSOther_Sheet1.RowCount Then
                                                    sprOSOther_Sheet1.RowCount += 1
                                                End If
                                                ' A three-child entry holds a code, then values
                                                ' placed in column 2 and column 1 in that order.
                                                ' Note that the second child goes into column 2. The
                                                ' code in column 0 is shown through GetOSText.
                                                If NodeU.ChildNodes.Count = 3 Then
                                                    sprOSOther_Sheet1.Cells(iLoop, 0).Text = GetOSText(NodeU.ChildNodes(0).InnerText)
                                                    sprOSOther_Sheet1.Cells(iLoop, 2).Text = NodeU.ChildNodes(1).InnerText
                                                    sprOSOther_Sheet1.Cells(iLoop, 1).Text = NodeU.ChildNodes(2).InnerText
                                                    iLoop += 1
                                                Else
                                                    ' In the two-child form, a code of "5BB" is written
                                                    ' only when its amount is above zero. For example,
                                                    ' "5BB" with "0" writes nothing and leaves iLoop
                                                    ' unchanged, so the next entry takes that row. The
                                                    ' row added above may then stay empty.
                                                    If NodeU.ChildNodes(0).InnerText = "5BB" Then
                                                        If Val(NodeU.ChildNodes(1).InnerText) > 0 Then
                                                            sprOSOther_Sheet1.Cells(iLoop, 0).Text = GetOSText(NodeU.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(iLoop, 1).Text = NodeU.ChildNodes(1).InnerText
                                                            iLoop += 1
                                                        End If
                                                    Else
                                                        ' Any other two-child entry is written as the code
                                                        ' through GetOSText plus its amount in column 1,
                                                        ' consuming one row.
                                                        sprOSOther_Sheet1.Cells(iLoop, 0).Text = GetOSText(NodeU.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(iLoop, 1).Text = NodeU.ChildNodes(1).InnerText
                                                        iLoop += 1
                                                    End If
                                                End If
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = NodeU.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = NodeU.InnerText
                                            Case "IncChargblSplRateOS"
                                                If NodeU.HasChildNodes Then
                                                    Dim NodeU1 As XmlNode
                                                    For iLoop3 As Integer = 0 To NodeU.ChildNodes.Count - 1
                                                        NodeU1 = NodeU.ChildNodes(iLoop3)
                                                        If Not NodeU1 Is Nothing Then
                                                            Select Case NodeU1.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    ' Only the first child's text is used. The Nothing
                                                                    ' test is meant to fall back to 0 when that child is
                                                                    ' absent.
                                                                    txtWinningFromLotteries.Text = IIf(NodeU1.ChildNodes(0) Is Nothing, 0, NodeU1.ChildNodes(0).InnerText)
                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = NodeU1.ChildNodes(0).InnerText
                                                                Case "NRIOsDTAA"
                                                                    ' Each child of NRIOsDTAA becomes one row of
                                                                    ' sprOS2_Sheet1. Its first seven children fill
                                                                    ' columns 0 to 6 by position.
                                                                    If NodeU1.HasChildNodes Then
                                                                        Dim NodeU2 As XmlNode
                                                                        For iLoop4 As Int16 = 0 To NodeU1.ChildNodes.Count - 1
                                                                            ' The grid grows while the next row is at or past
                                                                            ' its last row, which keeps one spare row below the
                                                                            ' last one written. For example, with RowCount 1 and
                                                                            ' sprColNum 0, RowCount becomes 2 before row 0 is
                                                                            ' written.
                                                                            If sprColNum >= (sprOS2_Sheet1.RowCount - 1) Then

                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If
                                                                            ' There is no Nothing check on NodeU2 itself, so its
                                                                            ' child count decides which IIf branches can read
                                                                            ' InnerText.
                                                                            NodeU2 = NodeU1.ChildNodes(iLoop4)
                                                                            sprOS2_Sheet1.Cells(sprColNum, 0).Text = IIf(NodeU2.ChildNodes(0) Is Nothing, "", NodeU2.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(sprColNum, 1).Text = IIf(NodeU2.ChildNodes(1) Is Nothing, "", NodeU2.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(sprColNum, 2).Text = IIf(NodeU2.ChildNodes(2) Is Nothing, "", NodeU2.ChildNodes(2).InnerText)
                                                                            ' Column 3 holds the fourth value divided by 100.
                                                                            ' For example, "1500" is stored as 15 and
                                                                            ' non-numeric text as 0.
                                                                            sprOS2_Sheet1.Cells(sprColNum, 3).Text = IIf(NodeU2.ChildNodes(3) Is Nothing, "", Val(NodeU2.ChildNodes(3).InnerText) / 100)
                                                                            sprOS2_Sheet1.Cells(sprColNum, 4).Text = IIf(NodeU2.ChildNodes(4) Is Nothing, "", NodeU2.ChildNodes(4).InnerText)
                                                                            sprOS2_Sheet1.Cells(sprColNum, 5).Text = IIf(NodeU2.ChildNodes(5) Is Nothing, "", NodeU2.ChildNodes(5).InnerText)
                                                                            ' Column 6 defaults to 0 rather than an empty string
                                                                            ' when the seventh child is absent.
                                                                            sprOS2_Sheet1.Cells(sprColNum, 6).Text = IIf(NodeU2.ChildNodes(6) Is Nothing, 0, NodeU2.ChildNodes(6).InnerText)
                                                                            ' The row counter moves on after every entry, so
                                                                            ' NRIOsDTAA entries fill consecutive rows from
                                                                            ' wherever earlier entries left off.
                                                                            sprColNum += 1
                                                                        Next
                                                                    End If
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' Val keeps the leading number of the first child,
                                                                    ' so a text box that expects an amount receives a
                                                                    ' numeric value even when the text has trailing
                                                                    ' characters.
                                                                    txtDTAA.Text = Val(NodeU1.ChildNodes(0).InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(NodeU1.ChildNodes(0).InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' These remaining cases copy InnerText unchanged, so
                                            ' any formatting in the document reaches the text box
                                            ' as it is.
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = NodeU.InnerText
                                            ' The three Deductions children are mapped by
                                            ' position, not by name: first to expenses, second to
                                            ' depreciation, third to the total. A reordered
                                            ' document fills the wrong boxes.
                                            Case "Deductions"
                                                If NodeU.HasChildNodes Then
                                                    txtExpensesSec57.Text = NodeU.ChildNodes(0).InnerText
                                                    txtDepreciationSec57.Text = NodeU.ChildNodes(1).InnerText
                                                    txtTotalSec57.Text = NodeU.ChildNodes(2).InnerText
                                                End If
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = NodeU.InnerText
                                            Case Else
                                        End Select
                                    Else

                                    End If
                                Next
                            End If
                        ' These cases sit directly under ScheduleOS rather than under
                        ' IncOthThanOwnRaceHorse, so they are matched at the outer loop level.
                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = nodes.InnerText
                        Case "IncFromOwnHorse"
                            ' The race horse values are also positional: receipts, deductions and
                            ' balance are taken from the first three children in order. A shorter
                            ' element triggers the suppressed error and leaves the later boxes
                            ' unchanged.
                            txtReceiptRaceHorse.Text = nodes.ChildNodes(0).InnerText
                            txtDeductionSec57RaceHorse.Text = nodes.ChildNodes(1).InnerText
                            txtBalanceRaceHorseIncome.Text = nodes.ChildNodes(2).InnerText
                        Case "IncChargeable"
                            ' IncChargeable copies the element's whole InnerText into the box.
                            txtOtherSourceIncome.Text = nodes.InnerText
                        Case Else
                    End Select
                Else

                End If
            Next
        End If

    End Sub
End Class

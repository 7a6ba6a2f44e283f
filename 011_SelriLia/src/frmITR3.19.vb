' Copies one schedule of an imported income-tax XML return into this form's text boxes and
' FarPoint Spread sheets. ImportScheduleOS finds the schedule root by XPath, walks its children
' and their records, and matches each element by its name with the prefix removed. Leaf values go
' straight into text boxes. Repeating records are written row by row into sprOSOther and sprOS2,
' and those sheets grow as needed. The caller supplies the parsed document and a namespace manager
' that can resolve the prefix used in the query.
Imports FarPoint.Win.Spread
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.Office.Interop

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the schedule element whose name is strVar followed by RootNodeName. For
    ''' example, strVar "ns:" and RootNodeName "ScheduleOS" give the query "//ns:ScheduleOS", and
    ''' the first match anywhere in the document is used. Element names are compared after every
    ''' occurrence of strVar is removed from them. Sheets are written starting at row 0, so existing
    ''' rows are overwritten rather than appended to.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Next free row in sprOSOther. All OthersGrossDtls records that are not mapped to a fixed
        ' row share this counter, in document order.
        Dim RecCnt As Integer = 0
        ' Next free row in sprOS2. It is kept apart from RecCnt because the two sheets fill
        ' independently.
        Dim RecCnt1 As Short = 0
        Dim RootNodeList As XmlNode
        Dim maxValue As Integer
        RootNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A schedule that is absent from the document leaves every control unchanged.
        If (RootNodeList Is Nothing) Then Exit Sub
        If RootNodeList.HasChildNodes Then
            Dim ChildRootNodeList As XmlNode
            ' The upper bound of a VB For loop is evaluated once when the loop starts. Reassigning
            ' maxValue for the inner loops below therefore does not change how many times this
            ' loop runs.
            maxValue = RootNodeList.ChildNodes.Count - 1
            For j As Integer = 0 To maxValue
                ChildRootNodeList = RootNodeList.ChildNodes.Item(j)
                If Not ChildRootNodeList Is Nothing Then
                    Select Case ChildRootNodeList.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If ChildRootNodeList.HasChildNodes Then
                                Dim XmlNodeRecord As XmlNode
                                maxValue = ChildRootNodeList.ChildNodes.Count - 1
                                For i As Integer = 0 To maxValue
                                    XmlNodeRecord = ChildRootNodeList.ChildNodes.Item(i)

                                    If Not XmlNodeRecord Is Nothing Then
                                        Select Case XmlNodeRecord.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = XmlNodeRecord.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = XmlNodeRecord.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = XmlNodeRecord.InnerText

                                            Case "OthersGrossDtls"
                                                ' The assessment year is compared as a string,
                                                ' character by character. For example, "2018-19" >=
                                                ' "2017-18" is true because "8" sorts after "7" at
                                                ' the fourth character.
                                                If strAY >= "2017-18" Then
                                                    ' In these years the first child holds a code and
                                                    ' the second holds the amount. Val keeps only the
                                                    ' leading numeric part and gives 0 for text that is
                                                    ' not a number.
                                                    Select Case XmlNodeRecord.ChildNodes(0).InnerText.ToString
                                                        Case "68"

                                                            ' Each of the seven codes listed here writes to a
                                                            ' fixed row of sprOtherGross, column 1, in the order
                                                            ' they appear: rows 0 through 6.
                                                            sprOtherGross_Sheet1.Cells(0, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69"

                                                            sprOtherGross_Sheet1.Cells(1, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69A"

                                                            sprOtherGross_Sheet1.Cells(2, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69B"

                                                            sprOtherGross_Sheet1.Cells(3, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69C"

                                                            sprOtherGross_Sheet1.Cells(4, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69D"

                                                            sprOtherGross_Sheet1.Cells(5, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "5BBE"

                                                            sprOtherGross_Sheet1.Cells(6, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "5BB"
                                                            ' Grows the sheet whenever RecCnt reaches the last
                                                            ' row, so one empty row always remains after the
                                                            ' written ones. For example, with RowCount 3 and
                                                            ' RecCnt 2, the test 2 < 2 fails, RowCount becomes
                                                            ' 4, and row 3 is left empty.
                                                            If (RecCnt < sprOSOther_Sheet1.RowCount - 1) Then

                                                            Else
                                                                sprOSOther_Sheet1.RowCount += 1
                                                            End If

                                                            ' The code text is shown through GetOSText, and the
                                                            ' amount goes into column 1.
                                                            sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(RecCnt, 1).Text = Val(XmlNodeRecord.ChildNodes(1).InnerText)


                                                            RecCnt += 1
                                                        ' Any other code becomes another row in sprOSOther
                                                        ' and uses the same spare-row growth rule as the
                                                        ' "5BB" case.
                                                        Case Else
                                                            If (RecCnt < sprOSOther_Sheet1.RowCount - 1) Then

                                                            Else
                                                                sprOSOther_Sheet1.RowCount += 1
                                                            End If
                                                            ' A three-child record is read as code, then a value
                                                            ' placed in column 2, then the amount placed in
                                                            ' column 1. A record with any other child count only
                                                            ' supplies its code and its second child.
                                                            If XmlNodeRecord.ChildNodes.Count = 3 Then
                                                                sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RecCnt, 2).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                                sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(2).InnerText
                                                            Else
                                                                sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RecCnt, 1).Text = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                            End If


                                                            RecCnt += 1
                                                    End Select

                                                Else


                                                    ' Before the 2017-18 cutoff the sheet grows only
                                                    ' when RecCnt has reached RowCount, so no spare row
                                                    ' is kept.
                                                    If (RecCnt < sprOSOther_Sheet1.RowCount) Then

                                                    Else
                                                        sprOSOther_Sheet1.RowCount += 1
                                                    End If

                                                    ' Column 0 is written for every record, even one the
                                                    ' branches below then skip. That row is not counted,
                                                    ' so the next record overwrites it.
                                                    sprOSOther_Sheet1.Cells(RecCnt, 0).Text = IIf(XmlNodeRecord.ChildNodes(0) Is Nothing, "", GetOSText(XmlNodeRecord.ChildNodes(0).InnerText))

                                                    ' A three-child record uses the same column order as
                                                    ' in the newer years: child 1 goes to column 2 and
                                                    ' child 2 goes to column 1.
                                                    If XmlNodeRecord.ChildNodes.Count = 3 Then

                                                        sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(RecCnt, 2).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                        sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(2).InnerText
                                                        RecCnt += 1
                                                    Else
                                                        ' A "5BB" record takes a row only when its amount is
                                                        ' greater than zero. VB converts the text to a
                                                        ' number for the comparison, so "0" and "0.00" are
                                                        ' both skipped.
                                                        If XmlNodeRecord.ChildNodes(0).InnerText = "5BB" Then
                                                            If XmlNodeRecord.ChildNodes(1).InnerText > 0 Then
                                                                sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                                RecCnt += 1
                                                            End If
                                                        Else
                                                            ' All other two-child records are copied as text,
                                                            ' without Val. A non-numeric amount therefore
                                                            ' appears unchanged.
                                                            sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                            RecCnt += 1
                                                        End If
                                                    End If


                                                End If
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = XmlNodeRecord.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = XmlNodeRecord.InnerText

                                            ' Income charged at special rates holds its own named
                                            ' children, which are read one level deeper.
                                            Case "IncChargblSplRateOS"
                                                If XmlNodeRecord.HasChildNodes Then
                                                    Dim XmlNodeRecord1 As XmlNode
                                                    maxValue = XmlNodeRecord.ChildNodes.Count - 1
                                                    For k As Integer = 0 To maxValue
                                                        XmlNodeRecord1 = XmlNodeRecord.ChildNodes.Item(k)
                                                        If Not XmlNodeRecord1 Is Nothing Then
                                                            Select Case XmlNodeRecord1.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    txtWinningFromLotteries.Text = IIf(XmlNodeRecord1.ChildNodes(0) Is Nothing, 0, XmlNodeRecord1.ChildNodes(0).InnerText)

                                                                Case "SecXIIOth"
                                                                    ' The child is read by position: the first child's
                                                                    ' text is taken as the value.
                                                                    txtOthIncomeUndXIIA.Text = XmlNodeRecord1.ChildNodes(0).InnerText
                                                                Case "NRIOsDTAA"

                                                                    If XmlNodeRecord1.HasChildNodes Then
                                                                        Dim XmlNodeRecord2 As XmlNode
                                                                        maxValue = XmlNodeRecord1.ChildNodes.Count - 1
                                                                        ' Each child of NRIOsDTAA becomes one sprOS2 row.
                                                                        ' The sheet grows with the same spare-row rule used
                                                                        ' for sprOSOther.
                                                                        For l As Short = 0 To maxValue
                                                                            If RecCnt1 < sprOS2_Sheet1.RowCount - 1 Then
                                                                            Else
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If

                                                                            XmlNodeRecord2 = XmlNodeRecord1.ChildNodes.Item(l)

                                                                            ' Columns 0 to 6 come from children 0 to 6 of the
                                                                            ' record, by position and not by element name.
                                                                            ' Reordering the XML elements would therefore shift
                                                                            ' the columns.
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 0).Text = IIf(XmlNodeRecord2.ChildNodes(0) Is Nothing, "", XmlNodeRecord2.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 1).Text = IIf(XmlNodeRecord2.ChildNodes(1) Is Nothing, "", XmlNodeRecord2.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 2).Text = IIf(XmlNodeRecord2.ChildNodes(2) Is Nothing, "", XmlNodeRecord2.ChildNodes(2).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 3).Text = IIf(XmlNodeRecord2.ChildNodes(3) Is Nothing, "", XmlNodeRecord2.ChildNodes(3).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 4).Text = IIf(XmlNodeRecord2.ChildNodes(4) Is Nothing, "", XmlNodeRecord2.ChildNodes(4).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 5).Text = IIf(XmlNodeRecord2.ChildNodes(5) Is Nothing, "", XmlNodeRecord2.ChildNodes(5).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 6).Text = IIf(XmlNodeRecord2.ChildNodes(6) Is Nothing, 0, XmlNodeRecord2.ChildNodes(6).InnerText)

                                                                            RecCnt1 += 1
                                                                        Next
                                                                    End If
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' Val turns the first child's text into a number,
                                                                    ' and text that is not numeric becomes 0.
                                                                    txtDTAA.Text = Val(XmlNodeRecord1.ChildNodes(0).InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(XmlNodeRecord1.ChildNodes(0).InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = XmlNodeRecord.InnerText
                                            Case "Deductions"
                                                If XmlNodeRecord.HasChildNodes Then
                                                    ' The three deduction fields are taken by position:
                                                    ' child 0 gives expenses, child 1 gives
                                                    ' depreciation, and child 2 gives the total.
                                                    txtExpensesSec57.Text = IIf(XmlNodeRecord.ChildNodes(0) Is Nothing, 0, XmlNodeRecord.ChildNodes(0).InnerText)
                                                    txtDepreciationSec57.Text = IIf(XmlNodeRecord.ChildNodes(1) Is Nothing, 0, XmlNodeRecord.ChildNodes(1).InnerText)
                                                    txtTotalSec57.Text = IIf(XmlNodeRecord.ChildNodes(2) Is Nothing, 0, XmlNodeRecord.ChildNodes(2).InnerText)
                                                End If
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = XmlNodeRecord.InnerText
                                        End Select

                                    End If
                                Next
                            End If

                        Case "TotOthSrcNoRaceHorse"
                            ' This element and the ones below sit directly under the schedule
                            ' root, not inside IncOthThanOwnRaceHorse.
                            txtOtherIncomeOthSource.Text = ChildRootNodeList.InnerText
                        Case "IncFromOwnHorse"
                            ' Children are read by position: receipts, then deductions, then the
                            ' balance.
                            txtReceiptRaceHorse.Text = IIf(ChildRootNodeList.ChildNodes(0) Is Nothing, 0, ChildRootNodeList.ChildNodes(0).InnerText)
                            txtDeductionSec57RaceHorse.Text = IIf(ChildRootNodeList.ChildNodes(1) Is Nothing, 0, ChildRootNodeList.ChildNodes(1).InnerText)
                            txtBalanceRaceHorseIncome.Text = IIf(ChildRootNodeList.ChildNodes(2) Is Nothing, 0, ChildRootNodeList.ChildNodes(2).InnerText)
                        Case "IncChargeable"
                            ' InnerText joins the text of all descendants, so a leaf element
                            ' yields just its own value.
                            txtOtherSourceIncome.Text = ChildRootNodeList.InnerText
                    End Select

                End If

            Next
        End If

    End Sub
End Class

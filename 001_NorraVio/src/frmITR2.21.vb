' Copies two loss set-off schedules from a loaded XML return into the form's spreadsheet grids.
' Each import method finds a root element from a prefix plus a name, walks that element's direct
' children, and maps each child's name (with the prefix removed) to a fixed grid row. It then
' reads that child's nested value elements into fixed columns, while total elements go to
' dedicated cells instead. The caller must supply a namespace manager that resolves the prefix
' passed as strVar, and the grids must already have enough rows and columns for the fixed indices.
' Option Strict Off is what allows numbers to be assigned to cell Text and element text to be
' compared with 0, through implicit conversion.
Option Strict Off
Option Explicit On

Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports DITUtility.DITWordDocument
Imports ElvaTec
Imports Microsoft.Win32
Imports System.Xml
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports System.Windows.Forms
Imports System
Imports FarPoint.Win.Spread

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprSetoffBfLosses_Sheet1 for brought-forward losses: the income heads go to rows 0 to
    ''' 8 in columns 1 to 3, and the two totals go to cells (9,2) and (10,3).
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer
        Dim intRow As Integer = 0
        Dim rowIndex As Integer
        Dim strTmp As String
        ' The "//" XPath returns the first matching element anywhere in the document; when there
        ' is none, the method returns and the grid keeps its current contents.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If node Is Nothing Then Exit Sub
        If node.HasChildNodes Then
            For i = 0 To node.ChildNodes.Count - 1
                Dim nodeTmp = node.ChildNodes(i)
                If nodeTmp IsNot Nothing Then
                    ' Replace removes the prefix from the element name so that the cases can match
                    ' on the local name. For example, with strVar "p:", "p:LTCG10Per" becomes
                    ' "LTCG10Per", which selects row 5.
                    strTmp = nodeTmp.Name.Replace(strVar, "")
                    Select Case strTmp
                        Case "Salary"
                            rowIndex = 0
                        Case "HP"
                            rowIndex = 1
                        Case "STCG15Per"
                            rowIndex = 2
                        Case "STCG30Per"
                            rowIndex = 3
                        Case "STCGAppRate"
                            rowIndex = 4
                        Case "LTCG10Per"
                            rowIndex = 5
                        Case "LTCG20Per"
                            rowIndex = 6
                        Case "OthSrcExclRaceHorse"
                            rowIndex = 7
                        Case "OthSrcRaceHorse"
                            rowIndex = 8
                        Case "TotalCurYr"
                        Case "TotalBFLossSetOff"
                            ' Total cells take the text of the element's first child. Val returns
                            ' 0 for text that does not start with a number, so malformed text
                            ' shows as 0 and does not raise an error.
                            sprSetoffBfLosses_Sheet1.Cells(9, 2).Value = Val(nodeTmp.ChildNodes(0).InnerText)
                            ' Setting -1 keeps the nested per-column read below from running for
                            ' total elements.
                            rowIndex = -1
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            sprSetoffBfLosses_Sheet1.Cells(10, 3).Value = Val(nodeTmp.ChildNodes(0).InnerText)
                            rowIndex = -1
                    End Select
                    ' Only head rows 0 to 8 go through the nested read of column values.
                    If rowIndex >= 0 And rowIndex <= 8 Then
                        If nodeTmp.HasChildNodes Then
                            ' Head values sit one level down, under the head element's first
                            ' child; any later children of the head element are not read.
                            For j = 0 To nodeTmp.ChildNodes(0).ChildNodes.Count - 1
                                If nodeTmp.ChildNodes(0).ChildNodes(j) IsNot Nothing Then
                                    Select Case nodeTmp.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Val produces a Double, and assigning it to Text
                                            ' converts it to a string implicitly.
                                            sprSetoffBfLosses_Sheet1.Cells(rowIndex, 1).Text = Val(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(rowIndex, 2).Text = Val(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(rowIndex, 3).Text = Val(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1 for the current-year set-off. Head rows are 1 to 9, one lower
    ''' than in ImportScheduleBFLA, because row 0 holds the current-year loss totals. Rows 10 and 11
    ''' hold the amounts set off and the loss remaining, and the heads use columns 1 to 4.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer
        Dim intRow As Integer = 0
        Dim rowIndex As Integer
        Dim strTmp As String
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If node Is Nothing Then Exit Sub
        If node.HasChildNodes Then
            For i = 0 To node.ChildNodes.Count - 1
                Dim nodeTmp = node.ChildNodes(i)
                If nodeTmp IsNot Nothing Then
                    strTmp = nodeTmp.Name.Replace(strVar, "")
                    Select Case strTmp
                        Case "Salary"
                            rowIndex = 1
                        Case "HP"
                            rowIndex = 2
                        Case "STCG15Per"
                            rowIndex = 3
                        Case "STCG30Per"
                            rowIndex = 4
                        Case "STCGAppRate"
                            rowIndex = 5
                        Case "LTCG10Per"
                            rowIndex = 6
                        Case "LTCG20Per"
                            rowIndex = 7
                        Case "OthSrcExclRaceHorse"
                            rowIndex = 8
                        Case "OthSrcRaceHorse"
                            rowIndex = 9
                        Case "TotalCurYr"
                            rowIndex = -1
                            ' Unlike head rows, total values are direct children of the total
                            ' element and are not nested under a first child. They land in row 0,
                            ' column 2 for house property and column 3 for other sources.
                            If nodeTmp.HasChildNodes Then
                                For j = 0 To nodeTmp.ChildNodes.Count - 1
                                    If nodeTmp.ChildNodes(j) IsNot Nothing Then
                                        Select Case nodeTmp.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(nodeTmp.ChildNodes(j).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(nodeTmp.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Uses the same direct-child layout as the totals, writing to row 10.
                        Case "TotalLossSetOff"
                            rowIndex = -1
                            If nodeTmp.HasChildNodes Then
                                For j = 0 To nodeTmp.ChildNodes.Count - 1
                                    If nodeTmp.ChildNodes(j) IsNot Nothing Then
                                        Select Case nodeTmp.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(10, 2).Text = Val(nodeTmp.ChildNodes(j).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(10, 3).Text = Val(nodeTmp.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Uses the same layout again, writing to row 11, the loss left after
                        ' set-off.
                        Case "LossRemAftSetOff"
                            rowIndex = -1
                            If nodeTmp.HasChildNodes Then
                                For j = 0 To nodeTmp.ChildNodes.Count - 1
                                    If nodeTmp.ChildNodes(j) IsNot Nothing Then
                                        Select Case nodeTmp.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(11, 2).Text = Val(nodeTmp.ChildNodes(j).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(11, 3).Text = Val(nodeTmp.ChildNodes(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                    ' The upper bound of 10 allows more than the highest head row actually
                    ' assigned, which is 9; summary cases set -1 and are skipped.
                    If rowIndex >= 1 And rowIndex <= 10 Then
                        If nodeTmp.HasChildNodes Then
                            For j = 0 To nodeTmp.ChildNodes(0).ChildNodes.Count - 1
                                If nodeTmp.ChildNodes(0).ChildNodes(j) IsNot Nothing Then
                                    Select Case nodeTmp.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' Zero values are shown as blank cells. Any other
                                            ' value keeps its original text with no formatting, so
                                            ' "1500" stays "1500". The comparison converts the
                                            ' text to a number, so "0" and "0.00" both give a
                                            ' blank. Empty or non-numeric text raises an invalid
                                            ' cast exception at this point.
                                            sprCurrYearSetoff_Sheet1.Cells(rowIndex, 1).Text = IIf(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText = 0, "", nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(rowIndex, 2).Text = IIf(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText = 0, "", nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(rowIndex, 3).Text = IIf(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText = 0, "", nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                        ' Column 4 holds the income left after set-off; the
                                        ' brought-forward grid has no equivalent column.
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(rowIndex, 4).Text = IIf(nodeTmp.ChildNodes(0).ChildNodes(j).InnerText = 0, "", nodeTmp.ChildNodes(0).ChildNodes(j).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If

    End Sub

End Class

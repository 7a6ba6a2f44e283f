' Loads two loss set-off schedules from an XML document into the form's spreadsheet grids: one of
' current-year set-off figures and one of brought-forward loss set-off figures. Each method finds
' its schedule's root element by a prefixed name anywhere in the document and walks that element's
' direct children. It maps each known head name to a fixed grid row and writes the numbers from
' that head's nested elements into fixed columns, while summary elements go to their own fixed
' cells. The two methods share nothing but the form's sheets, so they can run in either order;
' both need the caller's namespace manager to resolve the prefix passed in strVar.
Imports System.Xml

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprSetoffBfLosses_Sheet1 with heads in rows 0 through 10, reading each head's values
    ''' from the children of its first child element, so the expected shape is root, head, wrapper,
    ''' value elements. Values pass through Val, so text that does not start with a number becomes 0
    ''' instead of raising an error.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim CntChild As Integer
        Dim ScheduleNodeList As XmlNode
        Dim ScheduleNodeListCount As Integer
        Dim intTemp As Integer = 0
        Dim xmlElem As XmlNode
        Dim xmlElem1 As XmlNode
        ' The "//" XPath searches the whole document and SelectSingleNode returns only the first
        ' match; strVar is prepended as a namespace prefix such as "ns:", which nsmgr must map for
        ' the query to resolve.
        ScheduleNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A document without this schedule leaves the grid exactly as it was.
        If ScheduleNodeList Is Nothing Then Exit Sub
        If ScheduleNodeList.HasChildNodes = True Then
            ScheduleNodeListCount = ScheduleNodeList.ChildNodes.Count - 1
            For index = 0 To ScheduleNodeListCount
                xmlElem = ScheduleNodeList.ChildNodes.Item(index)
                If Not xmlElem Is Nothing Then
                    ' Name carries the prefix, so removing strVar leaves the bare name matched
                    ' below; e.g. "ns:HP" with strVar "ns:" becomes "HP", which selects row 1.
                    Dim str As String = xmlElem.Name.Replace(strVar, "")
                    Select Case str
                        Case "Salary"
                            CntChild = 0
                        Case "HP"
                            CntChild = 1
                        Case "STCG15Per"
                            CntChild = 2
                        Case "STCG30Per"
                            CntChild = 3
                        Case "STCGAppRate"
                            CntChild = 4
                        Case "STCGDTAARate"
                            CntChild = 5
                        Case "LTCG10Per"
                            CntChild = 6
                        Case "LTCG20Per"
                            CntChild = 7
                        Case "LTCGDTAARate"
                            CntChild = 8
                        Case "OthSrcExclRaceHorse"
                            CntChild = 9
                        Case "OthSrcRaceHorse"
                            CntChild = 10
                        Case "TotalCurYr"
                        ' These totals are read straight from the element's first child into fixed
                        ' cells, and setting CntChild to -1 keeps the row block below from also
                        ' treating the element as a head.
                        Case "TotalBFLossSetOff"
                            sprSetoffBfLosses_Sheet1.Cells(11, 2).Value = Val(xmlElem.ChildNodes(0).InnerText)
                            CntChild = -1
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            sprSetoffBfLosses_Sheet1.Cells(12, 3).Value = Val(xmlElem.ChildNodes(0).InnerText)
                            CntChild = -1
                    End Select
                    ' Only elements mapped to a head row reach this block; rows 11 and 12 hold the
                    ' totals written above.
                    If CntChild >= 0 And CntChild <= 10 Then
                        If xmlElem.HasChildNodes = True Then
                            ' Only the first child is examined, as the wrapper of the value
                            ' elements, so any further children of a head are ignored.
                            For index1 As Integer = 0 To xmlElem.ChildNodes(0).ChildNodes.Count - 1 Step 1
                                xmlElem1 = xmlElem.ChildNodes(0).ChildNodes(index1)
                                If Not xmlElem1 Is Nothing Then
                                    Dim str1 As String = xmlElem1.Name.Replace(strVar, "")
                                    Select Case str1
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Each value tag picks a column from 1 to 3 within the
                                            ' head's row; e.g. BFlossPrevYrUndSameHeadSetoff
                                            ' containing "5000" under HP sets Cells(1, 2).Text to
                                            ' the string form of the Double 5000.
                                            sprSetoffBfLosses_Sheet1.Cells(CntChild, 1).Text = Val(xmlElem.ChildNodes(0).ChildNodes(index1).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(CntChild, 2).Text = Val(xmlElem.ChildNodes(0).ChildNodes(index1).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(CntChild, 3).Text = Val(xmlElem.ChildNodes(0).ChildNodes(index1).InnerText)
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
    ''' Fills sprCurrYearSetoff_Sheet1 with heads in rows 1 through 11, while row 0 takes the
    ''' TotalCurYr figures, row 12 TotalLossSetOff and row 13 LossRemAftSetOff. Unlike
    ''' ImportScheduleBFLA, per-head values are checked with CDbl and zero shows as a blank cell.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim CntChild As Integer
        Dim ScheduleNodeList As XmlNode
        Dim ScheduleNodeListCount As Integer
        Dim intTemp As Integer = 0
        Dim xmlElem As XmlNode
        Dim xmlElem1 As XmlNode
        ScheduleNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ScheduleNodeList Is Nothing Then Exit Sub
        If ScheduleNodeList.HasChildNodes = True Then
            ScheduleNodeListCount = ScheduleNodeList.ChildNodes.Count - 1
            For index = 0 To ScheduleNodeListCount
                xmlElem = ScheduleNodeList.ChildNodes.Item(index)
                If Not xmlElem Is Nothing Then
                    Dim str As String = xmlElem.Name.Replace(strVar, "")
                    Select Case str
                        ' Each head lands one row lower than in ImportScheduleBFLA, because row 0
                        ' is reserved here for the TotalCurYr figures.
                        Case "Salary"
                            CntChild = 1
                        Case "HP"
                            CntChild = 2
                        Case "STCG15Per"
                            CntChild = 3
                        Case "STCG30Per"
                            CntChild = 4
                        Case "STCGAppRate"
                            CntChild = 5
                        Case "STCGDTAARate"
                            CntChild = 6
                        Case "LTCG10Per"
                            CntChild = 7
                        Case "LTCG20Per"
                            CntChild = 8
                        Case "LTCGDTAARate"
                            CntChild = 9
                        Case "OthSrcExclRaceHorse"
                            CntChild = 10
                        Case "OthSrcRaceHorse"
                            CntChild = 11
                        Case "TotalCurYr"
                            CntChild = -1
                            ' The summary elements keep their values directly beneath themselves
                            ' rather than inside a wrapper, so their children are scanned one
                            ' level higher than a head's. Column 2 takes the HP figure and column
                            ' 3 the OthSrc figure, and Val turns non-numeric text into 0.
                            If xmlElem.HasChildNodes = True Then
                                For index2 As Integer = 0 To xmlElem.ChildNodes.Count - 1 Step 1
                                    If Not xmlElem.ChildNodes(index2) Is Nothing Then
                                        Dim str2 As String = xmlElem.ChildNodes(index2).Name.Replace(strVar, "")
                                        Select Case str2
                                            Case "TotHPlossCurYr"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(xmlElem.ChildNodes(index2).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(xmlElem.ChildNodes(index2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same layout as TotalCurYr, written to row 12; CntChild is -1 so the head
                        ' block below skips this element.
                        Case "TotalLossSetOff"
                            CntChild = -1
                            If xmlElem.HasChildNodes = True Then
                                For index2 As Integer = 0 To xmlElem.ChildNodes.Count - 1 Step 1
                                    If Not xmlElem.ChildNodes(index2) Is Nothing Then
                                        Dim str2 As String = xmlElem.ChildNodes(index2).Name.Replace(strVar, "")
                                        Select Case str2
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 2).Text = Val(xmlElem.ChildNodes(index2).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 3).Text = Val(xmlElem.ChildNodes(index2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same layout again, written to row 13, the last row this method fills.
                        Case "LossRemAftSetOff"
                            CntChild = -1
                            If xmlElem.HasChildNodes = True Then
                                For index2 As Integer = 0 To xmlElem.ChildNodes.Count - 1 Step 1
                                    If Not xmlElem.ChildNodes(index2) Is Nothing Then
                                        Dim str2 As String = xmlElem.ChildNodes(index2).Name.Replace(strVar, "")
                                        Select Case str2
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 2).Text = Val(xmlElem.ChildNodes(index2).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 3).Text = Val(xmlElem.ChildNodes(index2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                    ' The upper bound 12 sits one past the last head row; heads map only to rows 1
                    ' through 11, and every summary sets -1 so it skips this block.
                    If CntChild >= 1 And CntChild <= 12 Then
                        If xmlElem.HasChildNodes = True Then
                            ' The value tags fill columns 1 through 4 of the head's row, read from
                            ' the children of the head's first child, as in ImportScheduleBFLA.
                            For index1 As Integer = 0 To xmlElem.ChildNodes(0).ChildNodes.Count - 1 Step 1
                                xmlElem1 = xmlElem.ChildNodes(0).ChildNodes(index1)
                                If Not xmlElem1 Is Nothing Then
                                    Dim str1 As String = xmlElem1.Name.Replace(strVar, "")
                                    Select Case str1
                                        Case "IncOfCurYrUnderThatHead"
                                            ' CDbl raises InvalidCastException on non-numeric
                                            ' text, and IIf evaluates both branches before
                                            ' choosing. A value equal to zero becomes an empty
                                            ' cell, and any other value keeps its original text,
                                            ' e.g. "0" shows as "" and "12000.00" stays
                                            ' "12000.00".
                                            sprCurrYearSetoff_Sheet1.Cells(CntChild, 1).Text = IIf(CDbl(xmlElem1.InnerText) = 0, "", xmlElem1.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(CntChild, 2).Text = IIf(CDbl(xmlElem1.InnerText) = 0, "", xmlElem1.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(CntChild, 3).Text = IIf(CDbl(xmlElem1.InnerText) = 0, "", xmlElem1.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(CntChild, 4).Text = IIf(CDbl(xmlElem1.InnerText) = 0, "", xmlElem1.InnerText)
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

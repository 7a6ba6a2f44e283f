' Fills the sprBfCfLosses_Sheet1 grid from a carried-forward-loss section of an XML document.
' ImportScheduleCFL finds the section's root element, picks a fixed grid row for each child
' element by name, and then copies a filing date and four loss amounts from that child's first
' sub-element into columns 1 to 5 of the row. Each element name is compared only after the strVar
' prefix has been stripped from it.
Imports System.Xml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleCFL(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' strVar is placed in front of RootNodeName to build the qualified element name, and nsmgr
        ' resolves its prefix. The "//" search looks through the whole document and returns only
        ' the first match.
        Dim XmlNodeList As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' If the document has no such section, the method returns and leaves the grid as it was.
        If XmlNodeList Is Nothing Then
            Exit Sub
        End If


        Dim rowindex As Integer

        If XmlNodeList.HasChildNodes Then
            Dim childnode As XmlNode
            For intIndex As Integer = 0 To XmlNodeList.ChildNodes.Count - 1
                childnode = XmlNodeList.ChildNodes(intIndex)
                If childnode IsNot Nothing Then
                    ' Rows run from the oldest year to the newest: the eighth previous year goes
                    ' to row 0 and the previous year to row 7. Rows 8 to 11 hold the totals and
                    ' the current-year figures.
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            rowindex = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            rowindex = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            rowindex = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            rowindex = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            rowindex = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            rowindex = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            rowindex = 6
                        Case "LossCFFromPrevYrToAY"
                            rowindex = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            rowindex = 8
                        Case "AdjTotBFLossInBFLA"
                            rowindex = 9
                        Case "CurrentAYloss"
                            rowindex = 10
                        Case "TotalLossCFSummary"
                            rowindex = 11
                    End Select

                    ' Only the first child of each row element is read. It must exist, and it must
                    ' be a LossSummaryDetail or CarryFwdLossDetail container for any cells to be
                    ' filled.
                    Select Case childnode.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            Dim subchildnode As XmlNode
                            If childnode.ChildNodes(0).HasChildNodes Then
                                For intI As Integer = 0 To childnode.ChildNodes(0).ChildNodes.Count - 1
                                    subchildnode = childnode.ChildNodes(0).ChildNodes(intI)
                                    If subchildnode IsNot Nothing Then
                                        Select Case subchildnode.Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' A blank date is skipped so that CDate never parses
                                                ' empty text. A parsed value of 31 July 2019 is
                                                ' shown as 31/07/2019.
                                                If subchildnode.InnerText <> "" Then
                                                    sprBfCfLosses_Sheet1.Cells(rowindex, 1).Text = Format(CDate(subchildnode.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "HPLossCF"
                                                ' Loss amounts are copied as raw text, with no
                                                ' numeric parsing or formatting.
                                                sprBfCfLosses_Sheet1.Cells(rowindex, 2).Text = subchildnode.InnerText
                                            Case "STCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(rowindex, 3).Text = subchildnode.InnerText
                                            Case "LTCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(rowindex, 4).Text = subchildnode.InnerText
                                            Case "OthSrcLossRaceHorseCF"
                                                sprBfCfLosses_Sheet1.Cells(rowindex, 5).Text = subchildnode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If

    End Sub

End Class

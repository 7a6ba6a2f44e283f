' Copies tax-return schedule data from a parsed XML document into this form's spreadsheet grids
' and text boxes, one method per schedule. Each method finds the schedule's root element with an
' XPath search of the form "//" plus prefix plus root name, resolved through the supplied
' namespace manager. It then walks the child elements, removes the prefix from each element name
' and matches the result against fixed names that decide the target cell or text box; names that
' do not match are passed over. On Error Resume Next is in force throughout, so a statement that
' fails is skipped and the walk goes on. The methods share no state apart from the controls they
' write, and calling one again overwrites what it wrote before.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports CrystalDecisions.CrystalReports.Engine
Imports BKPLLib

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region "ImportXML"
    ''' <summary>
    ''' Fills the brought-forward and carried-forward losses grid. Each child of the root chooses a
    ''' grid row, and the loss amounts found under that child's first element are written across the
    ''' columns of that row.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim dIntCount As Integer
        On Error Resume Next
        ' The "//" search returns the first matching element at any depth. If none is found, the
        ' method returns and leaves the grid as it was.
        Dim CFLNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If CFLNode Is Nothing Then Exit Sub
        If CFLNode.HasChildNodes Then
            Dim mNode As XmlNode
            For i As Integer = 0 To CFLNode.ChildNodes.Count - 1
                mNode = CFLNode.ChildNodes(i)
                If Not mNode Is Nothing Then
                    ' Rows are fixed by element name: the eighth earlier year goes to row 0, and
                    ' each following year moves down one row until the previous year at row 7.
                    ' Rows 8 to 11 hold the total of earlier years, the adjusted total, the
                    ' current-year loss and the overall carried-forward total. For example,
                    ' LossCFFromPrev3rdYearFromAY lands in row 5.
                    Select Case mNode.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY" : dIntCount = 0
                        Case "LossCFFromPrev7thYearFromAY" : dIntCount = 1
                        Case "LossCFFromPrev6thYearFromAY" : dIntCount = 2
                        Case "LossCFFromPrev5thYearFromAY" : dIntCount = 3
                        Case "LossCFFromPrev4thYearFromAY" : dIntCount = 4
                        Case "LossCFFromPrev3rdYearFromAY" : dIntCount = 5
                        Case "LossCFFromPrev2ndYearFromAY" : dIntCount = 6
                        Case "LossCFFromPrevYrToAY" : dIntCount = 7
                        Case "TotalOfBFLossesEarlierYrs" : dIntCount = 8
                        Case "AdjTotBFLossInBFLA" : dIntCount = 9
                        Case "CurrentAYloss" : dIntCount = 10
                        Case "TotalLossCFSummary" : dIntCount = 11
                    End Select

                    ' Only the first child of each row element is examined, and it must be a
                    ' summary or carry-forward detail element for its amounts to be read.
                    Select Case mNode.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If mNode.ChildNodes(0).HasChildNodes Then
                                Dim coNode As XmlNode
                                For j As Integer = 0 To mNode.ChildNodes(0).ChildNodes.Count - 1
                                    coNode = mNode.ChildNodes(0).ChildNodes(j)
                                    If Not coNode Is Nothing Then
                                        ' The columns are matched by element name, not by
                                        ' position, so the order of the detail elements in the XML
                                        ' does not matter.
                                        Select Case coNode.Name.Replace(strVar, "")
                                            ' The filing date is parsed with CDate, which uses the
                                            ' current culture, and is shown as dd/MM/yyyy. If
                                            ' parsing fails, the error is skipped and the cell
                                            ' keeps its previous text. All other columns receive
                                            ' the element text unchanged.
                                            Case "DateOfFiling" : sprBfCfLosses_Sheet1.Cells(dIntCount, 1).Text = Format(CDate(coNode.InnerText), "dd/MM/yyyy")
                                            Case "HPLossCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 2).Text = coNode.InnerText
                                            Case "BusLossOthThanSpecLossCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 3).Text = coNode.InnerText
                                            Case "LossFrmSpecBusCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 4).Text = coNode.InnerText
                                            Case "LossFrmSpecifiedBusCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 5).Text = coNode.InnerText
                                            Case "STCGLossCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 6).Text = coNode.InnerText
                                            Case "LTCGLossCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 7).Text = coNode.InnerText
                                            Case "OthSrcLossRaceHorseCF" : sprBfCfLosses_Sheet1.Cells(dIntCount, 8).Text = coNode.InnerText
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
    ''' Fills the unabsorbed-depreciation grid. Current-year figures go to row 0, each repeating
    ''' ScheduleUD entry fills its own row from row 1 onward, and the schedule totals go to the
    ''' txtUD1 to txtUD6 text boxes.
    ''' </summary>
    Private Sub ImportITR4ScheduleUD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' The row counter starts at 1 because row 0 is reserved for the current assessment year's
        ' values.
        Dim k As Integer = 1

        Dim mnode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If mnode Is Nothing Then Exit Sub
        If mnode.HasChildNodes Then
            Dim coNode As XmlNode
            For i As Integer = 0 To mnode.ChildNodes.Count - 1
                coNode = mnode.ChildNodes(i)
                If Not coNode Is Nothing Then
                    Select Case coNode.Name.Replace(strVar, "")

                        ' These three current-year values occupy columns 0, 3 and 6 of row 0, the
                        ' same columns that the per-year rows use for the year and the two
                        ' balances carried forward.
                        Case "CurrAssYr" : sprSchUD_Sheet1.Cells(0, 0).Text = coNode.InnerText
                        Case "CurBalCFNY" : sprSchUD_Sheet1.Cells(0, 3).Text = coNode.InnerText
                        Case "CurAllowBalCFNY" : sprSchUD_Sheet1.Cells(0, 6).Text = coNode.InnerText

                        Case "ScheduleUD"
                            If coNode.HasChildNodes Then
                                ' The grid grows by one row whenever the target row is the last
                                ' row or beyond, so a spare row always stays below the one being
                                ' filled. For example, with RowCount 5 and k = 4, RowCount becomes
                                ' 6 before row 4 is written.
                                If k >= sprSchUD_Sheet1.RowCount - 1 Then sprSchUD_Sheet1.RowCount += 1
                                For j As Integer = 0 To coNode.ChildNodes.Count - 1
                                    Dim coNode1 As XmlNode = coNode.ChildNodes(j)
                                    If Not coNode1 Is Nothing Then
                                        ' Inside each entry, the year, the depreciation brought
                                        ' forward, set off and carried forward, and the matching
                                        ' allowance amounts fill columns 0 to 6 by element name.
                                        Select Case coNode1.Name.Replace(strVar, "")
                                            Case "AssYr" : sprSchUD_Sheet1.Cells(k, 0).Text = coNode1.InnerText
                                            Case "AmtBFUD" : sprSchUD_Sheet1.Cells(k, 1).Text = coNode1.InnerText
                                            Case "AmtDeprSOCY" : sprSchUD_Sheet1.Cells(k, 2).Text = coNode1.InnerText
                                            Case "BalCFNY" : sprSchUD_Sheet1.Cells(k, 3).Text = coNode1.InnerText
                                            Case "AmtBFUAllow" : sprSchUD_Sheet1.Cells(k, 4).Text = coNode1.InnerText
                                            Case "AmtAllowSOCY" : sprSchUD_Sheet1.Cells(k, 5).Text = coNode1.InnerText
                                            Case "AllowBalCFNY" : sprSchUD_Sheet1.Cells(k, 6).Text = coNode1.InnerText

                                        End Select
                                    End If
                                Next
                                ' The counter advances only for entries that have children, so an
                                ' empty ScheduleUD element does not use up a row.
                                k += 1
                            End If
                        Case "TotBFUDepritAmt" : txtUD1.Text = coNode.InnerText
                        Case "TotCurYrdepritSetoffInc" : txtUD2.Text = coNode.InnerText
                        Case "TotDepritBalCFNY" : txtUD3.Text = coNode.InnerText
                        Case "TotBFUAllowAmt" : txtUD4.Text = coNode.InnerText
                        Case "TotCurYrAllowSetoffInc" : txtUD5.Text = coNode.InnerText
                        Case "TotalBalCFNY" : txtUD6.Text = coNode.InnerText
                    End Select

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the section 10A grid by walking the path DeductSEZ, then DedUs10Detail, then
    ''' Undertaking, then each DedFromUndertakingWithAy. Each deduction entry fills one row. The
    ''' TotalDedUs10Sub value found beside Undertaking goes to txtTotalSch10A.
    ''' </summary>
    Private Sub ImportSchedule10A(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim k As Integer = 1
        Dim mnode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If mnode Is Nothing Then Exit Sub
        If mnode.HasChildNodes Then
            Dim coNode As XmlNode
            For i As Integer = 0 To mnode.ChildNodes.Count - 1
                coNode = mnode.ChildNodes(i)
                If Not coNode Is Nothing Then
                    Select Case coNode.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If coNode.HasChildNodes Then
                                Dim tmpNode As XmlNode
                                For j As Integer = 0 To coNode.ChildNodes.Count - 1
                                    tmpNode = coNode.ChildNodes(j)
                                    If Not tmpNode Is Nothing Then
                                        Select Case tmpNode.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If tmpNode.HasChildNodes Then
                                                    Dim cNode As XmlNode
                                                    For m As Integer = 0 To tmpNode.ChildNodes.Count - 1
                                                        cNode = tmpNode.ChildNodes(m)
                                                        ' Unlike the other levels, this loop reads the
                                                        ' element name without first checking the node
                                                        ' against Nothing.
                                                        Select Case cNode.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If cNode.HasChildNodes Then
                                                                    ' The grid is resized to the number of undertaking
                                                                    ' entries only when there are more than three. With
                                                                    ' three or fewer entries the row count stays as it
                                                                    ' is, and rows that are not written keep their
                                                                    ' earlier contents.
                                                                    If cNode.ChildNodes.Count > 3 Then sprSch10A_Sheet1.RowCount = cNode.ChildNodes.Count
                                                                    Dim kNode As XmlNode
                                                                    For n As Integer = 0 To cNode.ChildNodes.Count - 1
                                                                        kNode = cNode.ChildNodes(n)
                                                                        If Not kNode Is Nothing Then
                                                                            Select Case kNode.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' The row is the child's position n within
                                                                                    ' Undertaking, so a sibling with another name leaves
                                                                                    ' its row unwritten. The two values are read by
                                                                                    ' position: the first child goes to column 0 and the
                                                                                    ' second to column 1. An entry with fewer children
                                                                                    ' raises an error, which is skipped.
                                                                                    sprSch10A_Sheet1.Cells(n, 0).Text = kNode.ChildNodes(0).InnerText
                                                                                    sprSch10A_Sheet1.Cells(n, 1).Text = kNode.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub" : txtTotalSch10A.Text = cNode.InnerText
                                                        End Select
                                                    Next
                                                End If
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
    ''' Works the same way as the section 10A import and walks the same DeductSEZ, DedUs10Detail,
    ''' Undertaking path, but writes to the 10AA grid and txtTotalSch10AA. Which schedule is read is
    ''' decided only by the root name the caller passes in.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim k As Integer = 1
        Dim mnode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If mnode Is Nothing Then Exit Sub
        If mnode.HasChildNodes Then
            Dim coNode As XmlNode
            For i As Integer = 0 To mnode.ChildNodes.Count - 1
                coNode = mnode.ChildNodes(i)
                If Not coNode Is Nothing Then
                    Select Case coNode.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If coNode.HasChildNodes Then
                                Dim tmpNode As XmlNode
                                For j As Integer = 0 To coNode.ChildNodes.Count - 1
                                    tmpNode = coNode.ChildNodes(j)
                                    If Not tmpNode Is Nothing Then
                                        Select Case tmpNode.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If tmpNode.HasChildNodes Then
                                                    Dim cNode As XmlNode
                                                    For m As Integer = 0 To tmpNode.ChildNodes.Count - 1
                                                        cNode = tmpNode.ChildNodes(m)
                                                        Select Case cNode.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If cNode.HasChildNodes Then
                                                                    ' Resizing follows the same rule as in the 10A
                                                                    ' import: the grid is set to the entry count only
                                                                    ' when there are more than three entries.
                                                                    If cNode.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = cNode.ChildNodes.Count
                                                                    Dim kNode As XmlNode
                                                                    For n As Integer = 0 To cNode.ChildNodes.Count - 1
                                                                        kNode = cNode.ChildNodes(n)
                                                                        If Not kNode Is Nothing Then
                                                                            Select Case kNode.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' As in the 10A import, the row is the entry's
                                                                                    ' position within Undertaking, and columns 0 and 1
                                                                                    ' take its first and second child elements.
                                                                                    sprSch10AA_Sheet1.Cells(n, 0).Text = kNode.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(n, 1).Text = kNode.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            ' The total is taken as the whole inner text of the
                                                            ' element, so any child markup inside it would be
                                                            ' joined into one string.
                                                            Case "TotalDedUs10Sub" : txtTotalSch10AA.Text = cNode.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class

' These methods copy one schedule at a time from a loaded XML return document into the form's
' spreadsheet sheets and text boxes. Each one takes the document, a prefix string strVar that is
' put in front of every element name, and a namespace manager. It finds its schedule element with
' an XPath of "//" plus strVar plus the element name, walks that element's direct children,
' removes strVar from each child's name and picks a target cell with Select Case. Amounts go
' through Val, so empty or non-numeric text becomes 0. The manager must resolve whatever prefix
' strVar carries, or SelectSingleNode throws.
Imports System.Math
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 2 of sprSch80IB_Sheet1. Rows 0 to 12 each match one named element, and row 13
    ''' takes whatever the Case Else branch sees. For each named element, the amount is read from
    ''' the first child of that element's second child node.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every named case indexes ChildNodes(1).ChildNodes(0) without checking that they exist,
        ' so a short element raises an error. With Resume Next, only that assignment is skipped,
        ' the cell keeps its earlier value, and the loop goes on.
        On Error Resume Next
        Dim nn As XmlNode
        Dim childnodecount As Integer = 1
        ' The leading "//" searches the whole document and returns only the first matching
        ' element, so a second Schedule80_IB is ignored.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IB", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes = True Then
            For nc = 0 To node.ChildNodes.Count - 1
                nn = node.ChildNodes(nc)
                If Not nn Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. The Case labels below therefore compare bare local names.
                    Select Case nn.Name.Replace(strVar, "")
                        ' This case is kept empty on purpose, so the section code element does not
                        ' fall through to Case Else and overwrite row 13.
                        Case "Sch80SectionCode"

                        Case "DeductJKLocUs80_IB_4_Und"
                            ' The row numbers are fixed positions in the sheet, so the order of
                            ' elements in the XML has no effect on where a value lands.
                            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductCmpnyCarryUs80_IB_8A_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)

                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(12, 2).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)

                        ' Any child not named above, including a total element, is written to row
                        ' 13. If the schedule holds two unrecognised children, the later one wins.
                        ' For example, an unknown element valued 500 followed by one valued 700
                        ' leaves 700 in row 13.
                        Case Else
                            sprSch80IB_Sheet1.Cells(13, 2).Value = Val(nn.InnerText)


                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds one sheet row per SplCodeRateTax element, holding code, rate, income and tax in
    ''' columns 0 to 3, and puts the schedule total in a text box. Unlike its neighbours it has no
    ''' On Error handler, so an exception here reaches the caller.
    ''' </summary>
    Private Sub ImportScheduleSI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim nn As XmlNode
        ' The index of the next row to fill. It starts at 0 and rises only when a rate element
        ' with children has been written.
        Dim childnodecount As Integer = 0
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes = True Then
            For nc = 0 To node.ChildNodes.Count - 1
                nn = node.ChildNodes(nc)
                If Not nn Is Nothing Then
                    Select Case nn.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If nn.HasChildNodes = True Then
                                ' The sheet grows one row at a time, and only once the index
                                ' reaches the current RowCount. Rows that already exist are
                                ' reused, so with RowCount 3 the fourth entry (index 3) makes it
                                ' 4. Rows past the last imported entry keep their earlier
                                ' contents.
                                If childnodecount >= sprIncChargebleIT3_Sheet1.RowCount Then
                                    sprIncChargebleIT3_Sheet1.RowCount += 1
                                End If
                                Dim nnp As XmlNode
                                For ncp = 0 To nn.ChildNodes.Count - 1
                                    nnp = nn.ChildNodes(ncp)
                                    If Not nnp Is Nothing Then
                                        Select Case nnp.Name.Replace(strVar, "")
                                            Case "SecCode"
                                                ' The code text is passed through GetOSText before
                                                ' it is shown, while the three number columns below
                                                ' use Val.
                                                sprIncChargebleIT3_Sheet1.Cells(childnodecount, 0).Text = GetOSText(nnp.InnerText)
                                            Case "SplRatePercent"
                                                ' The percentage is stored as a fraction, so "30"
                                                ' becomes 0.3 in column 1.
                                                sprIncChargebleIT3_Sheet1.Cells(childnodecount, 1).Value = Val(nnp.InnerText) / 100
                                            Case "SplRateInc"
                                                sprIncChargebleIT3_Sheet1.Cells(childnodecount, 2).Value = Val(nnp.InnerText)
                                            Case "SplRateIncTax"
                                                sprIncChargebleIT3_Sheet1.Cells(childnodecount, 3).Value = Val(nnp.InnerText)
                                        End Select
                                    End If
                                Next
                                ' Incremented after all of the element's children are read, so
                                ' every child of one SplCodeRateTax lands on the same row. An
                                ' empty SplCodeRateTax does not use up a row.
                                childnodecount += 1
                            End If
                        Case "TotSplRateIncTax"
                            ' The total is copied as raw text without Val, so any formatting in
                            ' the XML shows up unchanged.
                            txtSchdSITotal.Text = nn.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills sprDeduction_Sheet1 in two passes that depend on each other. UsrDeductUndChapVIA
    ''' children add rows with a section label in column 0 and the claimed amount in column 1.
    ''' DeductUndChapVIA children are then matched to those rows by label, and the allowable amount
    ''' goes in column 2. The passes run in document order, so allowable amounts only find rows that
    ''' exist by the time their element is reached.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nn As XmlNode
        Dim childnodecount As Integer = 0
        ' Unlike the other methods, the element name comes from RootNodeName, so the caller picks
        ' which element is read.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes = True Then
            For nc = 0 To node.ChildNodes.Count - 1
                nn = node.ChildNodes(nc)
                If Not nn Is Nothing Then
                    Select Case nn.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If nn.HasChildNodes = True Then
                                For ncp = 0 To nn.ChildNodes.Count - 1
                                    ' Skips empty items and the three total elements. The names
                                    ' are compared with the prefix still in place, so strVar must
                                    ' match the document's exact prefix for the totals to be
                                    ' filtered out.
                                    If nn.ChildNodes(ncp).InnerText <> "" And nn.ChildNodes(ncp).Name <> strVar & "TotalChapVIADeductions" And nn.ChildNodes(ncp).Name <> strVar + "TotPartBchapterVIA" And nn.ChildNodes(ncp).Name <> strVar + "TotPartCchapterVIA" Then

                                        ' Same grow-by-one rule as the special-rate sheet: a row
                                        ' is added only when the running index reaches RowCount.
                                        If childnodecount >= sprDeduction_Sheet1.RowCount Then
                                            sprDeduction_Sheet1.RowCount += 1
                                        End If
                                        ' The label removes the literal "ITRForm:Section" rather
                                        ' than strVar, so "ITRForm:Section80C" shows as "80C". The
                                        ' second pass builds its label the same way, which keeps
                                        ' the two passes able to match.
                                        sprDeduction_Sheet1.Cells(childnodecount, 0).Text = nn.ChildNodes(ncp).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(childnodecount, 1).Value = Val(nn.ChildNodes(ncp).InnerText)
                                        childnodecount += 1
                                    Else
                                        ' Empty items and the Part B and Part C totals end up here
                                        ' as well. Only the overall claimed total is used, and it
                                        ' goes to txtTotalDeduction as raw text.
                                        If nn.ChildNodes(ncp).Name = strVar & "TotalChapVIADeductions" Then
                                            txtTotalDeduction.Text = nn.ChildNodes(ncp).InnerText
                                        End If
                                    End If
                                Next
                            End If
                        Case "DeductUndChapVIA"
                            If nn.HasChildNodes = True Then
                                For ncp = 0 To nn.ChildNodes.Count - 1
                                    If nn.ChildNodes(ncp).InnerText <> "" And nn.ChildNodes(ncp).Name <> strVar & "TotalChapVIADeductions" And nn.ChildNodes(ncp).Name <> strVar + "TotPartBchapterVIA" And nn.ChildNodes(ncp).Name <> strVar + "TotPartCchapterVIA" Then
                                        ' Only positive allowable amounts are written. A zero or
                                        ' negative value leaves column 2 of the matching row as it
                                        ' was.
                                        If Val(nn.ChildNodes(ncp).InnerText) > 0 Then
                                            Dim i As Integer
                                            ' A linear search over the filled rows that stops at
                                            ' the first row whose label matches. An allowable
                                            ' amount whose section was never claimed finds no row
                                            ' and is dropped.
                                            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(i, 0).Text = nn.ChildNodes(ncp).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(i, 2).Value = Val(nn.ChildNodes(ncp).InnerText)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    Else
                                        ' The allowable total goes to its own text box, separate
                                        ' from the claimed total set in the first pass.
                                        If nn.ChildNodes(ncp).Name = strVar & "TotalChapVIADeductions" Then
                                            txtTotalDedcuctionAllowable.Text = nn.ChildNodes(ncp).InnerText
                                        End If
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If
        ' Calls the sheet's change handler directly, once, after both passes, with a placeholder
        ' sender and a change for cell (0,0). This lets the handler's logic run over the imported
        ' values. Resume Next also covers any error it raises.
        sprDeduction_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), 0, 0))
    End Sub

    ''' <summary>
    ''' Fills column 3 of spr80ICIE_Sheet1 from fixed element names. Rows 0 to 2 are single regions,
    ''' rows 4 to 11 come from the nested north-east block, and row 12 is the schedule total. Row 3
    ''' is not written here.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nn As XmlNode
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes = True Then
            For nc = 0 To node.ChildNodes.Count - 1
                nn = node.ChildNodes(nc)
                If Not nn Is Nothing Then
                    Select Case nn.Name.Replace(strVar, "")
                        ' Kept empty so the section code is read and ignored; this Select has no
                        ' Case Else.
                        Case "Sch80SectionCode"

                        Case "DeductInSikkim_Und"
                            ' As in the 80-IB schedule, each amount is the first child of the
                            ' element's second child. A missing child is skipped through Resume
                            ' Next.
                            spr80ICIE_Sheet1.Cells(0, 3).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)

                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 3).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)

                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 3).Value = Val(nn.ChildNodes(1).ChildNodes(0).InnerText)

                        ' This block is one level deeper, and its children are dispatched by their
                        ' own names to rows 4 to 11.
                        Case "DeductInNorthEast"
                            If nn.HasChildNodes = True Then
                                For sni = 0 To nn.ChildNodes.Count - 1
                                    Dim svnode As XmlNode = nn.ChildNodes(sni)
                                    If Not svnode Is Nothing Then
                                        Select Case svnode.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                spr80ICIE_Sheet1.Cells(4, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 3).Value = Val(svnode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "TotDeductInNorthEast"
                                                ' The north-east total is a plain element, so its
                                                ' InnerText is read directly and not through the
                                                ' nested child path.
                                                spr80ICIE_Sheet1.Cells(11, 3).Value = Val(svnode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"
                            ' The overall total is read directly from the element's text as well.
                            spr80ICIE_Sheet1.Cells(12, 3).Value = Val(nn.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Walks DeductSEZ, then DedUs10Detail, then Undertaking, then DedFromUndertakingWithAy. Each
    ''' entry's first and second child texts are written to columns 0 and 1 of sprSch10A_Sheet1, and
    ''' TotalDedUs10Sub goes to txtTotalSch10A.
    ''' </summary>
    Private Sub ImportSchedule10A(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nn As XmlNode
        Dim childnodecount As Integer = 1
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10A", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes = True Then
            For nc = 0 To node.ChildNodes.Count - 1
                nn = node.ChildNodes(nc)
                If Not nn Is Nothing Then
                    Select Case nn.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If nn.HasChildNodes = True Then
                                Dim snn As XmlNode
                                For ncp = 0 To nn.ChildNodes.Count - 1
                                    snn = nn.ChildNodes(ncp)
                                    If Not snn Is Nothing Then
                                        Select Case snn.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If snn.HasChildNodes = True Then
                                                    Dim ssnn As XmlNode
                                                    For ncx = 0 To snn.ChildNodes.Count - 1
                                                        ssnn = snn.ChildNodes(ncx)
                                                        ' ssnn is not checked for Nothing like the other
                                                        ' levels. Any error is absorbed by Resume Next.
                                                        Select Case ssnn.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If ssnn.HasChildNodes = True Then
                                                                    ' The row count is set to the Undertaking child
                                                                    ' count only when that count is above 3, so 5
                                                                    ' entries give 5 rows. With 3 or fewer entries the
                                                                    ' sheet keeps its current row count. If the sheet
                                                                    ' already had more rows, this assignment can also
                                                                    ' shrink it.
                                                                    If ssnn.ChildNodes.Count > 3 Then sprSch10A_Sheet1.RowCount = ssnn.ChildNodes.Count

                                                                    Dim sssnn As XmlNode
                                                                    For ncq = 0 To ssnn.ChildNodes.Count - 1
                                                                        sssnn = ssnn.ChildNodes(ncq)
                                                                        If Not sssnn Is Nothing Then
                                                                            Select Case sssnn.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' The row is the child's position ncq inside
                                                                                    ' Undertaking, not a running counter. A sibling with
                                                                                    ' another name leaves its row unwritten. Both
                                                                                    ' columns are set as text, with no Val conversion.
                                                                                    sprSch10A_Sheet1.Cells(ncq, 0).Text = sssnn.ChildNodes(0).InnerText
                                                                                    sprSch10A_Sheet1.Cells(ncq, 1).Text = sssnn.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                ' The total is copied as raw text.
                                                                txtTotalSch10A.Text = ssnn.InnerText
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
    ''' Follows the same path and rules as ImportSchedule10A, including the above-3 row-count rule
    ''' and rows placed by child position. It writes to sprSch10AA_Sheet1 and txtTotalSch10AA, and
    ''' reads from the Schedule10AA element.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nn As XmlNode
        Dim childnodecount As Integer = 1
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If node Is Nothing Then
            Exit Sub
        End If
        If node.HasChildNodes = True Then
            For nc = 0 To node.ChildNodes.Count - 1
                nn = node.ChildNodes(nc)
                If Not nn Is Nothing Then
                    Select Case nn.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If nn.HasChildNodes = True Then
                                Dim snn As XmlNode
                                For ncp = 0 To nn.ChildNodes.Count - 1
                                    snn = nn.ChildNodes(ncp)
                                    If Not snn Is Nothing Then
                                        Select Case snn.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If snn.HasChildNodes = True Then
                                                    Dim ssnn As XmlNode
                                                    For ncx = 0 To snn.ChildNodes.Count - 1
                                                        ssnn = snn.ChildNodes(ncx)
                                                        Select Case ssnn.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If ssnn.HasChildNodes = True Then
                                                                    ' As in the 10A import, a count of 3 or fewer leaves
                                                                    ' RowCount unchanged, and a larger count replaces it
                                                                    ' even when that count is smaller than the current
                                                                    ' RowCount.
                                                                    If ssnn.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = ssnn.ChildNodes.Count

                                                                    Dim sssnn As XmlNode
                                                                    For ncq = 0 To ssnn.ChildNodes.Count - 1
                                                                        sssnn = ssnn.ChildNodes(ncq)
                                                                        If Not sssnn Is Nothing Then
                                                                            Select Case sssnn.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' Columns 0 and 1 take the first and second child
                                                                                    ' texts unchanged. A missing second child only skips
                                                                                    ' that cell, through Resume Next.
                                                                                    sprSch10AA_Sheet1.Cells(ncq, 0).Text = sssnn.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(ncq, 1).Text = sssnn.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                txtTotalSch10AA.Text = ssnn.InnerText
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

End Class

' Loads four deduction schedules from an XML return into the form's spreadsheet grids and text
' boxes, using the document, element prefix and namespace manager held in the form's fields
' XmlDoc, strVar and nsmgr. A single import routine looks up each schedule element in turn and
' matches each child by its name with the prefix removed. Three schedules write numeric amounts
' into fixed rows of column 2. The fourth fills rows one after another as name and amount pairs
' appear, grows its sheet as it goes, and then runs that sheet's change handler. Any runtime error
' inside the routine skips the failing statement, and the import carries on.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each schedule block is independent: when a schedule element is absent, that block is skipped
    ''' and its grid keeps whatever it already held.
    ''' </summary>
    Private Sub ImportSchedule80IA_80IB_80IC_80P()
        ' A statement that fails, such as indexing a child that an element lacks, is skipped and
        ' execution continues with the next statement. A malformed entry therefore leaves its cell
        ' unchanged while the rest of the import goes on.
        On Error Resume Next
        Dim k As Integer = 1
        Dim NodeList As System.Xml.XmlNode
        ' The leading // finds the first element with this prefixed name at any depth. Only that
        ' first match is read.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IA", nsmgr)
        If NodeList Is Nothing Then
        Else
            Dim NodeChildList As System.Xml.XmlNode
            ' An empty schedule element passes the Nothing check but has no children, so nothing
            ' is written for it.
            If (NodeList.HasChildNodes) Then
                For k = 0 To NodeList.ChildNodes.Count - 1
                    NodeChildList = NodeList.ChildNodes(k)
                    If Not NodeChildList Is Nothing Then
                        ' Removing the prefix from the element name lets the cases compare against
                        ' bare names. Children whose names match no case are ignored.
                        Select Case NodeChildList.Name.Replace(strVar, "")
                            ' Empty case: the section code element is recognised and deliberately
                            ' left unread.
                            Case "Sch80SectionCode"
                            ' Each deduction amount is read from the first child of the element's
                            ' second child node, so the element needs at least two children. Val
                            ' converts the leading numeric part of that text to a Double: "25000"
                            ' gives 25000, and text with no leading digits gives 0. The five
                            ' deductions fill rows 0 to 4 of column 2.
                            Case "DeductUs80_IA_4_i" : sprSch80IA_Sheet1.Cells(0, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_ii" : sprSch80IA_Sheet1.Cells(1, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_iii" : sprSch80IA_Sheet1.Cells(2, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_iv" : sprSch80IA_Sheet1.Cells(3, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductUs80_IA_4_v" : sprSch80IA_Sheet1.Cells(4, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            ' The total is a plain element, so its whole InnerText is converted
                            ' instead of a nested child.
                            Case "TotSchedule80_IA" : sprSch80IA_Sheet1.Cells(5, 2).Value = Val(NodeChildList.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        k = 1
        ' Same lookup and matching pattern as the block above. Its twelve deduction cases fill
        ' rows 0 to 11 of column 2, and no total element is read for this schedule.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IB", nsmgr)
        If NodeList Is Nothing Then
        Else
            Dim NodeChildList As System.Xml.XmlNode
            If (NodeList.HasChildNodes) Then
                For k = 0 To NodeList.ChildNodes.Count - 1
                    NodeChildList = NodeList.ChildNodes(k)
                    If Not NodeChildList Is Nothing Then
                        Select Case NodeChildList.Name.Replace(strVar, "")
                            Case "Sch80SectionCode"
                            ' Each amount comes from the first child of the element's second
                            ' child, exactly as in the block above.
                            Case "DeductJKLocUs80_IB_4_Und" : sprSch80IB_Sheet1.Cells(0, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductBackStatesUs80_IB_4_Und" : sprSch80IB_Sheet1.Cells(1, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductBackDisttUs80_IB_5_Und" : sprSch80IB_Sheet1.Cells(2, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductMultiplexUs80_IB_7A_Und" : sprSch80IB_Sheet1.Cells(3, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductConvCentUs80_IB_7B_Und" : sprSch80IB_Sheet1.Cells(4, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductMinOilUs80_IB_9_Und" : sprSch80IB_Sheet1.Cells(5, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductHousUs80_IB_10_Und" : sprSch80IB_Sheet1.Cells(6, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductColdChainUs80_IB_11_Und" : sprSch80IB_Sheet1.Cells(7, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductFruitVegUs80_IB_11A_Und" : sprSch80IB_Sheet1.Cells(8, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductFoodGrainUs80_IB_11A_Und" : sprSch80IB_Sheet1.Cells(9, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductRurHospUs80_IB_11B_Und" : sprSch80IB_Sheet1.Cells(10, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductHospAnyAreaUs80IB_11C_Und" : sprSch80IB_Sheet1.Cells(11, 2).Value = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        ' This block writes into each cell's Text rather than Value. The Double returned by Val is
        ' turned into a string before it reaches the grid, so 1500.5 is stored as the text 1500.5.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        If NodeList Is Nothing Then
        Else
            Dim NodeChildList As System.Xml.XmlNode
            If (NodeList.HasChildNodes) Then
                For k = 0 To NodeList.ChildNodes.Count - 1
                    NodeChildList = NodeList.ChildNodes(k)
                    If Not NodeChildList Is Nothing Then
                        Select Case NodeChildList.Name.Replace(strVar, "")
                            Case "Sch80SectionCode"
                            Case "DeductInSikkim_Und" : spr80ICIE_Sheet1.Cells(0, 2).Text = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductInHimachalP_Und" : spr80ICIE_Sheet1.Cells(1, 2).Text = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            Case "DeductInUttaranchal_Und" : spr80ICIE_Sheet1.Cells(2, 2).Text = Val(NodeChildList.ChildNodes.Item(1).ChildNodes(0).InnerText)
                            ' The north-east element is a container whose children are walked one
                            ' level deeper and mapped to rows 4 to 11. Row 3 is never written by
                            ' this routine.
                            Case "DeductInNorthEast"

                                ' A container with no children leaves rows 4 to 11 unchanged.
                                If NodeChildList.HasChildNodes Then
                                    Dim NodeChildList2 As System.Xml.XmlNode
                                    For i As Integer = 0 To NodeChildList.ChildNodes.Count - 1
                                        NodeChildList2 = NodeChildList.ChildNodes(i)
                                        If Not NodeChildList2 Is Nothing Then
                                            Select Case NodeChildList2.Name.Replace(strVar, "")
                                                Case "Assam_Und" : spr80ICIE_Sheet1.Cells(4, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                Case "ArunachalPradesh_Und" : spr80ICIE_Sheet1.Cells(5, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                Case "Manipur_Und" : spr80ICIE_Sheet1.Cells(6, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                Case "Mizoram_Und" : spr80ICIE_Sheet1.Cells(7, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                Case "Meghalaya_Und" : spr80ICIE_Sheet1.Cells(8, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                Case "Nagaland_Und" : spr80ICIE_Sheet1.Cells(9, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                Case "Tripura_Und" : spr80ICIE_Sheet1.Cells(10, 2).Text = Val(NodeChildList2.ChildNodes.Item(1).ChildNodes(0).InnerText)
                                                ' The north-east subtotal is a plain element and is
                                                ' read from its own text, unlike the state entries
                                                ' above it, which use the nested second-child
                                                ' layout.
                                                Case "TotDeductInNorthEast" : spr80ICIE_Sheet1.Cells(11, 2).Text = Val(NodeChildList2.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            ' The schedule total lands in row 12, just below the north-east
                            ' subtotal.
                            Case "TotSchedule80_IC" : spr80ICIE_Sheet1.Cells(12, 2).Text = Val(NodeChildList.InnerText)
                        End Select
                    End If
                Next
            End If
        End If

        ' Unlike the fixed-row schedules, this one fills rows in the order its elements appear.
        ' SNo is the row currently being written and starts at 0 for each import.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80P", nsmgr)
        If NodeList Is Nothing Then
        Else

            Dim NodeChildList As System.Xml.XmlNode
            Dim SNo As Int16 = 0
            If (NodeList.HasChildNodes) Then
                For i As Int16 = 0 To NodeList.ChildNodes.Count - 1
                    NodeChildList = NodeList.ChildNodes(i)
                    If Not NodeChildList Is Nothing Then
                        Select Case NodeChildList.Name.Replace(strVar, "")
                            ' A section element writes its own name into column 0 and its text
                            ' into column 1 of the current row without advancing. The matching
                            ' amount element then writes column 2 and moves SNo to the next row.
                            ' For example, children Sec80P2ai, Sec80P2aiAmt, Sec80P2b, Sec80P2bAmt
                            ' fill rows 0 and 1. An amount that arrives without its section
                            ' element fills column 2 of whatever row is current.
                            Case "Sec80P2ai"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2ai"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            ' Only the amount cases advance SNo, so an element order other than
                            ' section-then-amount shifts values onto neighbouring rows.
                            Case "Sec80P2aiAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2aii"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2aii"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2aiiAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2aiii"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2aiii"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2aiiiAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2aiv"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2aiv"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2aivAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2av"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2av"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2avAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2avi"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2avi"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2aviAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2avii"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2avii"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2aviiAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2b"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2b"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2bAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2ci"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2ci"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2ciAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2cii"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2cii"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2ciiAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2d"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2d"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2dAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2e"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2e"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2eAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            Case "Sec80P2f"
                                spr80P_Sheet1.Cells(SNo, 0).Value = "Sec80P2f"
                                spr80P_Sheet1.Cells(SNo, 1).Text = NodeChildList.InnerText

                            Case "Sec80P2fAmt"
                                spr80P_Sheet1.Cells(SNo, 2).Text = NodeChildList.InnerText
                                SNo = SNo + 1
                            ' The two totals go to text boxes instead of the grid and leave SNo
                            ' unchanged.
                            Case "Sec80PTotal" : txt80PTotal.Text = NodeChildList.InnerText
                            Case "Sec80PTotalAmt" : txt80PEligiAmt.Text = NodeChildList.InnerText
                        End Select
                    End If
                    ' Checked after every child, matched or not. Once SNo reaches the last row,
                    ' one row is added so a free row always follows. For example, with RowCount 3
                    ' and SNo 2, RowCount becomes 4. SNo rises by at most one per child, so adding
                    ' a single row each time is enough.
                    If SNo >= spr80P_Sheet1.RowCount - 1 Then
                        spr80P_Sheet1.RowCount += 1

                    End If
                Next

            End If
            ' Runs once after the loop, even when the schedule element had no children. Both
            ' sender and event arguments are passed as Nothing, so the handler must work without
            ' either.
            spr80P_Change(Nothing, Nothing)
        End If
    End Sub
End Class

' Reads the Schedule80G section of a loaded XML return document into the form. Donee rows go into
' four grid sheets, one per donation category, and the category totals and overall totals go into
' text boxes. The method depends on form-level state it does not set itself: XmlDoc must hold the
' parsed document, nsmgr must resolve the prefix, and strVar must hold the prefix text used both
' in the XPath query and when stripping element names. All three must be set before the call. The
' four category branches repeat the same walk, so a change to one column layout usually needs the
' same change in the other three.
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the tree three levels deep. Section children select a category, category children are
    ''' either DoneeDetail rows or total elements, and DoneeDetail children fill single cells. The
    ''' row written is the position of the DoneeDetail among all children of its category. With
    ''' children DoneeDetail, DoneeDetail, TotDon100Percent, the donees land in rows 0 and 1. This
    ''' method never clears cells, so rows and cells the document does not reach keep whatever they
    ''' held before.
    ''' </summary>
    Private Sub ImportSchedule80G()
        ' Any runtime error makes execution continue at the next statement. A malformed or missing
        ' node therefore leaves the import partly done rather than stopping it, and no failure is
        ' reported to the caller.
        On Error Resume Next
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match in document order, so any further Schedule80G elements are ignored.
        Dim Schedule80GNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "Schedule80G", nsmgr)
        ' With no section present, nothing on the form is touched.
        If Schedule80GNode Is Nothing Then Exit Sub
        If Schedule80GNode.HasChildNodes Then
            Dim ChildNode80G As XmlNode
            For intCnt As Integer = 0 To Schedule80GNode.ChildNodes.Count - 1 Step 1
                ChildNode80G = Schedule80GNode.ChildNodes(intCnt)
                If Not ChildNode80G Is Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, so the
                    ' Case labels compare against bare element names; a name matching no label is
                    ' skipped silently.
                    Select Case ChildNode80G.Name.Replace(strVar, "")
                        ' Fills grid 80GA and the boxes txtTotal80GA and txtElgAmtTotal80GA.
                        Case "Don100Percent"
                            If ChildNode80G.HasChildNodes Then
                                For intCnt1 As Integer = 0 To ChildNode80G.ChildNodes.Count - 1 Step 1
                                    ' The check runs for every child, total elements included, and
                                    ' adds one row whenever the index reaches the last row, so the
                                    ' row about to be written exists. For a sheet starting with 1
                                    ' row, index 0 gives 0 >= 0 and RowCount becomes 2, then index
                                    ' 1 gives 1 >= 1 and RowCount becomes 3, leaving one spare
                                    ' row.
                                    If intCnt1 >= spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                                    Select Case ChildNode80G.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            ' A DoneeDetail with no children still uses up its row
                                            ' index, so that row keeps its earlier content.
                                            If ChildNode80G.ChildNodes(intCnt1).HasChildNodes Then
                                                For intCnt2 As Integer = 0 To ChildNode80G.ChildNodes(intCnt1).ChildNodes.Count - 1 Step 1
                                                    ' The child is converted to XmlElement; a child that
                                                    ' is not an element, such as a comment, makes the
                                                    ' conversion fail, and On Error Resume Next skips
                                                    ' that error.
                                                    Dim ChildNode80GA As XmlElement = ChildNode80G.ChildNodes(intCnt1).ChildNodes(intCnt2)
                                                    If Not ChildNode80GA Is Nothing Then
                                                        'Import common schedule data
                                                        Select Case ChildNode80GA.Name.Replace(strVar, "")
                                                            ' Column layout shared by all four sheets: 0 name, 1
                                                            ' to 4 address parts, 5 PAN, 6 donation amount, 7
                                                            ' eligible amount.
                                                            Case "DoneeName"
                                                                spr80GA_Sheet1.Cells(intCnt1, 0).Text = ChildNode80GA.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(intCnt1, 5).Text = ChildNode80GA.InnerText
                                                            Case "AddressDetail"
                                                                ' Address parts are taken by position, not by name,
                                                                ' so the order of AddressDetail's children decides
                                                                ' the column each lands in, and the third part
                                                                ' passes through DecodeState before display. If
                                                                ' fewer than four children exist, the missing
                                                                ' position yields Nothing, and reading its InnerText
                                                                ' raises an error that is skipped, leaving that cell
                                                                ' unchanged.
                                                                spr80GA_Sheet1.Cells(intCnt1, 1).Text = ChildNode80GA.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(intCnt1, 2).Text = ChildNode80GA.ChildNodes(1).InnerText
                                                                spr80GA_Sheet1.Cells(intCnt1, 3).Text = DecodeState(ChildNode80GA.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(intCnt1, 4).Text = ChildNode80GA.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                ' Val reads the leading numeric part of the text and
                                                                ' stops at the first character it cannot use: "2500"
                                                                ' gives 2500, "2,500" gives 2, and empty or
                                                                ' non-numeric text gives 0.
                                                                spr80GA_Sheet1.Cells(intCnt1, 6).Value = Val(ChildNode80GA.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GA_Sheet1.Cells(intCnt1, 7).Value = Val(ChildNode80GA.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Total elements also hold a position among the category's
                                        ' children, so a total placed before the donees shifts
                                        ' every donee down by one row.
                                        Case "TotDon100Percent"
                                            ' The Double from Val is turned back into text for the
                                            ' box, which drops formatting such as leading zeros:
                                            ' "01500" shows as "1500".
                                            txtTotal80GA.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                        ' Both category totals are shown as the document gives
                                        ' them; nothing here recomputes them from the grid rows.
                                        Case "TotElgDon100Percent"
                                            txtElgAmtTotal80GA.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                    End Select
                                Next
                            End If
                        ' Same walk as the first category, writing into grid 80GB and the boxes
                        ' txtTotal80GB and txtElgAmtTotal80GB.
                        Case "Don50PercentNoApprReqd"
                            If ChildNode80G.HasChildNodes Then
                                For intCnt1 As Integer = 0 To ChildNode80G.ChildNodes.Count - 1 Step 1
                                    ' Same growth rule as the first category, applied to the 80GB
                                    ' sheet, so its row count follows this category's own child
                                    ' count.
                                    If intCnt1 >= spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1
                                    Select Case ChildNode80G.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode80G.ChildNodes(intCnt1).HasChildNodes Then
                                                For intCnt2 As Integer = 0 To ChildNode80G.ChildNodes(intCnt1).ChildNodes.Count - 1 Step 1
                                                    Dim ChildNode80GB As XmlElement = ChildNode80G.ChildNodes(intCnt1).ChildNodes(intCnt2)
                                                    If Not ChildNode80GB Is Nothing Then
                                                        'Import common schedule data
                                                        Select Case ChildNode80GB.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GB_Sheet1.Cells(intCnt1, 0).Text = ChildNode80GB.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(intCnt1, 5).Text = ChildNode80GB.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(intCnt1, 1).Text = ChildNode80GB.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(intCnt1, 2).Text = ChildNode80GB.ChildNodes(1).InnerText
                                                                ' As in the first category, the third address part
                                                                ' goes through DecodeState, and a short
                                                                ' AddressDetail leaves the later cells unchanged.
                                                                spr80GB_Sheet1.Cells(intCnt1, 3).Text = DecodeState(ChildNode80GB.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(intCnt1, 4).Text = ChildNode80GB.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(intCnt1, 6).Value = Val(ChildNode80GB.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GB_Sheet1.Cells(intCnt1, 7).Value = Val(ChildNode80GB.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                        Case "TotElgDon50PercentNoApprReqd"
                                            txtElgAmtTotal80GB.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                    End Select
                                Next
                            End If
                        ' Same walk again, writing into grid 80GC and the boxes txtTotal80GC and
                        ' txtElgAmtTotal80GC.
                        Case "Don100PercentApprReqd"
                            If ChildNode80G.HasChildNodes Then
                                For intCnt1 As Integer = 0 To ChildNode80G.ChildNodes.Count - 1 Step 1
                                    ' Grows the 80GC sheet by the same rule, independent of the
                                    ' other three sheets.
                                    If intCnt1 >= spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1
                                    Select Case ChildNode80G.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode80G.ChildNodes(intCnt1).HasChildNodes Then
                                                For intCnt2 As Integer = 0 To ChildNode80G.ChildNodes(intCnt1).ChildNodes.Count - 1 Step 1
                                                    Dim ChildNode80GC As XmlElement = ChildNode80G.ChildNodes(intCnt1).ChildNodes(intCnt2)
                                                    If Not ChildNode80GC Is Nothing Then
                                                        'Import common schedule data
                                                        Select Case ChildNode80GC.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GC_Sheet1.Cells(intCnt1, 0).Text = ChildNode80GC.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(intCnt1, 5).Text = ChildNode80GC.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(intCnt1, 1).Text = ChildNode80GC.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(intCnt1, 2).Text = ChildNode80GC.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(intCnt1, 3).Text = DecodeState(ChildNode80GC.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(intCnt1, 4).Text = ChildNode80GC.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(intCnt1, 6).Value = Val(ChildNode80GC.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GC_Sheet1.Cells(intCnt1, 7).Value = Val(ChildNode80GC.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                        Case "TotElgDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                    End Select
                                Next
                            End If
                        ' Same walk for the last category, writing into grid 80GD and the boxes
                        ' txtTotal80GD and txtElgAmtTotal80GD.
                        Case "Don50PercentApprReqd"
                            If ChildNode80G.HasChildNodes Then
                                For intCnt1 As Integer = 0 To ChildNode80G.ChildNodes.Count - 1 Step 1
                                    If intCnt1 >= spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1
                                    Select Case ChildNode80G.ChildNodes(intCnt1).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode80G.ChildNodes(intCnt1).HasChildNodes Then
                                                For intCnt2 As Integer = 0 To ChildNode80G.ChildNodes(intCnt1).ChildNodes.Count - 1 Step 1
                                                    Dim ChildNode80GD As XmlElement = ChildNode80G.ChildNodes(intCnt1).ChildNodes(intCnt2)
                                                    If Not ChildNode80GD Is Nothing Then
                                                        'Import common schedule data
                                                        Select Case ChildNode80GD.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GD_Sheet1.Cells(intCnt1, 0).Text = ChildNode80GD.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(intCnt1, 5).Text = ChildNode80GD.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(intCnt1, 1).Text = ChildNode80GD.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(intCnt1, 2).Text = ChildNode80GD.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(intCnt1, 3).Text = DecodeState(ChildNode80GD.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(intCnt1, 4).Text = ChildNode80GD.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                ' Amounts go into Value rather than Text, so the
                                                                ' cell holds a number; missing or non-numeric
                                                                ' amounts arrive as 0, not as blanks.
                                                                spr80GD_Sheet1.Cells(intCnt1, 6).Value = Val(ChildNode80GD.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GD_Sheet1.Cells(intCnt1, 7).Value = Val(ChildNode80GD.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                        Case "TotElgDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = Val(ChildNode80G.ChildNodes(intCnt1).InnerText)
                                    End Select
                                Next
                            End If
                        ' Unlike the category totals, the two overall totals are copied as raw
                        ' text without Val: "01500" stays "01500", and non-numeric text is shown
                        ' as it is rather than as 0.
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = ChildNode80G.InnerText
                        ' The overall eligible total is taken from the document as given and is
                        ' not checked against the four category eligible totals filled above.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = ChildNode80G.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class

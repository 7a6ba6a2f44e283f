' Imports the Schedule 80G donation section of the loaded XML document into this form. Four
' donation categories each fill one grid sheet, one row per child element, plus a pair of total
' text boxes. Two overall totals fill their own text boxes. The code reads the form's shared
' XmlDoc, nsmgr and strVar, so these must be set before it runs, and it calls DecodeState for the
' state column. It writes into existing rows without clearing them, so cells that are not
' overwritten keep their earlier contents.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the first Schedule80G node and walks its children in document order. Each child is
    ''' routed by its stripped name either to one of four section blocks with the same shape or to
    ''' an overall total; names not listed are ignored. If an element name appears twice, the later
    ''' one overwrites the text box the earlier one filled.
    ''' </summary>
    Private Sub ImportSchedule80G()
        ' Any exception, such as an address with fewer than four parts, abandons only the failing
        ' statement and runs on from the next one. A malformed entry therefore leaves that cell
        ' unchanged instead of stopping the import, and the caller never sees the error.
        On Error Resume Next
        Dim ndSchedule As XmlNode
        ' The "//" path searches the whole document and returns the first match; strVar is put in
        ' front of the element name and nsmgr resolves it.
        ndSchedule = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80G", nsmgr)
        ' Without a Schedule80G node, every grid and text box is left exactly as it was.
        If ndSchedule Is Nothing Then Exit Sub
        If ndSchedule.HasChildNodes = True Then
            Dim nd As XmlNode
            Dim i As Integer
            With ndSchedule
                For i = 0 To .ChildNodes.Count - 1
                    nd = .ChildNodes.Item(i)
                    If Not nd Is Nothing Then
                        ' Replace removes every occurrence of strVar in the name, not only a
                        ' leading one, before the name is compared with the cases below.
                        Select Case nd.Name.Replace(strVar, "")
                            ' A child's position j among all the children of this section is also
                            ' its grid row. For example, children DoneeDetail, DoneeDetail,
                            ' TotDon100Percent fill rows 0 and 1, and position 2 goes to the
                            ' total. Any other child placed before a donee shifts that donee down
                            ' a row.
                            Case "Don100Percent"
                                ' Declaring j again in each Case is legal because every Case
                                ' branch is its own block scope.
                                Dim j As Integer
                                With nd
                                    If .HasChildNodes = True Then
                                        For j = 0 To .ChildNodes.Count - 1
                                            ' The sheet always keeps at least one row past index
                                            ' j. Starting from RowCount 1, j=0 gives 0>=0 and
                                            ' RowCount becomes 2, then j=1 gives 1>=1 and it
                                            ' becomes 3. Rows are only ever added, including for
                                            ' total positions that write nothing to the grid.
                                            If j >= spr80GA_Sheet1.RowCount - 1 Then
                                                spr80GA_Sheet1.RowCount += 1
                                            End If
                                            ' Only the child's name decides whether it becomes a
                                            ' donee row or a section total.
                                            Select Case .ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "DoneeDetail"
                                                    Dim k As Integer
                                                    With .ChildNodes.Item(j)
                                                        If .HasChildNodes = True Then
                                                            For k = 0 To .ChildNodes.Count - 1
                                                                ' The child node is converted to XmlElement. A child
                                                                ' that is not an element, such as a comment, fails
                                                                ' this conversion, and the error is swallowed by the
                                                                ' handler above.
                                                                Dim xn As XmlElement = .ChildNodes.Item(k)
                                                                If Not xn Is Nothing Then
                                                                    Select Case xn.Name.Replace(strVar, "")
                                                                        Case "DoneeName"
                                                                            ' All four sheets use the same column layout: 0
                                                                            ' name, 1 to 4 address parts, 5 PAN, 6 donation
                                                                            ' amount, 7 eligible amount.
                                                                            spr80GA_Sheet1.Cells(j, 0).Text = xn.InnerText
                                                                        Case "DoneePAN"
                                                                            spr80GA_Sheet1.Cells(j, 5).Text = xn.InnerText
                                                                        Case "AddressDetail"
                                                                            ' Address parts are taken by position, not by name.
                                                                            ' The first four children go to columns 1 to 4 in
                                                                            ' order, so reordered parts land in the wrong
                                                                            ' columns. A missing part throws, and that cell is
                                                                            ' skipped.
                                                                            spr80GA_Sheet1.Cells(j, 1).Text = xn.ChildNodes(0).InnerText
                                                                            spr80GA_Sheet1.Cells(j, 2).Text = xn.ChildNodes(1).InnerText
                                                                            ' Only the third address part is passed through
                                                                            ' DecodeState before it is shown.
                                                                            spr80GA_Sheet1.Cells(j, 3).Text = DecodeState(xn.ChildNodes(2).InnerText)
                                                                            spr80GA_Sheet1.Cells(j, 4).Text = xn.ChildNodes(3).InnerText
                                                                        Case "DonationAmt"
                                                                            ' Val reads the leading number and gives 0 when
                                                                            ' there is none; for example, "2500.50" becomes
                                                                            ' 2500.5 and "abc" becomes 0. The cell gets a
                                                                            ' numeric Value, not Text.
                                                                            spr80GA_Sheet1.Cells(j, 6).Value = Val(xn.InnerText)
                                                                        Case "DonationElgAmt"
                                                                            spr80GA_Sheet1.Cells(j, 7).Value = Val(xn.InnerText)

                                                                    End Select
                                                                End If
                                                            Next k
                                                        End If
                                                    End With
                                                Case "TotDon100Percent"
                                                    ' nd.ChildNodes(j) is the same node whose name was
                                                    ' just matched. Val's Double is turned back into
                                                    ' text, so "1500.00" is shown as "1500".
                                                    txtTotal80GA.Text = Val(nd.ChildNodes(j).InnerText)
                                                Case "TotElgDon100Percent"
                                                    txtElgAmtTotal80GA.Text = Val(nd.ChildNodes(j).InnerText)
                                            End Select
                                        Next j
                                    End If
                                End With
                            ' Same logic as the first section, aimed at spr80GB and the 80GB total
                            ' boxes. A change to any of the four blocks has to be repeated in the
                            ' other three to keep them consistent.
                            Case "Don50PercentNoApprReqd"
                                Dim j As Integer
                                With nd
                                    If .HasChildNodes = True Then
                                        For j = 0 To .ChildNodes.Count - 1
                                            ' The same spare-row rule applies to this sheet, and
                                            ' again it counts every child, totals included.
                                            If j >= spr80GB_Sheet1.RowCount - 1 Then
                                                spr80GB_Sheet1.RowCount += 1
                                            End If
                                            Select Case .ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "DoneeDetail"
                                                    Dim k As Integer
                                                    With .ChildNodes.Item(j)
                                                        If .HasChildNodes = True Then
                                                            For k = 0 To .ChildNodes.Count - 1
                                                                Dim xn As XmlElement = .ChildNodes.Item(k)
                                                                If Not xn Is Nothing Then
                                                                    Select Case xn.Name.Replace(strVar, "")
                                                                        Case "DoneeName"
                                                                            ' Same column layout as the first sheet: name in
                                                                            ' column 0, PAN in column 5.
                                                                            spr80GB_Sheet1.Cells(j, 0).Text = xn.InnerText
                                                                        Case "DoneePAN"
                                                                            spr80GB_Sheet1.Cells(j, 5).Text = xn.InnerText
                                                                        Case "AddressDetail"
                                                                            spr80GB_Sheet1.Cells(j, 1).Text = xn.ChildNodes(0).InnerText
                                                                            spr80GB_Sheet1.Cells(j, 2).Text = xn.ChildNodes(1).InnerText
                                                                            spr80GB_Sheet1.Cells(j, 3).Text = DecodeState(xn.ChildNodes(2).InnerText)
                                                                            spr80GB_Sheet1.Cells(j, 4).Text = xn.ChildNodes(3).InnerText
                                                                        Case "DonationAmt"
                                                                            ' Amounts go through Val, so text that is not
                                                                            ' numeric is stored as 0 in columns 6 and 7.
                                                                            spr80GB_Sheet1.Cells(j, 6).Value = Val(xn.InnerText)
                                                                        Case "DonationElgAmt"
                                                                            spr80GB_Sheet1.Cells(j, 7).Value = Val(xn.InnerText)
                                                                    End Select 'xn.Name
                                                                End If
                                                            Next k
                                                        End If
                                                    End With
                                                Case "TotDon50PercentNoApprReqd"
                                                    ' Section totals are matched by names carrying the
                                                    ' NoApprReqd suffix and go to the 80GB boxes.
                                                    txtTotal80GB.Text = Val(nd.ChildNodes(j).InnerText)
                                                Case "TotElgDon50PercentNoApprReqd"
                                                    txtElgAmtTotal80GB.Text = Val(nd.ChildNodes(j).InnerText)

                                            End Select 'nd.ChildNodes(j).Name
                                        Next j
                                    End If
                                End With
                            ' The third section fills spr80GC. Its totals are recognised by
                            ' TotDon100Percent and TotElgDon100Percent, the same names the first
                            ' section matches, and they are written to the 80GC boxes.
                            Case "Don100PercentApprReqd"
                                Dim j As Integer
                                With nd
                                    If .HasChildNodes = True Then
                                        For j = 0 To .ChildNodes.Count - 1
                                            ' Row growth follows the same rule here; rows that
                                            ' already exist are reused without being cleared.
                                            If j >= spr80GC_Sheet1.RowCount - 1 Then
                                                spr80GC_Sheet1.RowCount += 1
                                            End If
                                            Select Case .ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "DoneeDetail"
                                                    Dim k As Integer
                                                    With .ChildNodes.Item(j)
                                                        If .HasChildNodes = True Then
                                                            For k = 0 To .ChildNodes.Count - 1
                                                                Dim xn As XmlElement = .ChildNodes.Item(k)
                                                                If Not xn Is Nothing Then
                                                                    Select Case xn.Name.Replace(strVar, "")
                                                                        Case "DoneeName"
                                                                            spr80GC_Sheet1.Cells(j, 0).Text = xn.InnerText
                                                                        Case "DoneePAN"
                                                                            spr80GC_Sheet1.Cells(j, 5).Text = xn.InnerText
                                                                        Case "AddressDetail"
                                                                            spr80GC_Sheet1.Cells(j, 1).Text = xn.ChildNodes(0).InnerText
                                                                            spr80GC_Sheet1.Cells(j, 2).Text = xn.ChildNodes(1).InnerText
                                                                            ' As in the other sections, the state value is
                                                                            ' passed through DecodeState before it is shown.
                                                                            spr80GC_Sheet1.Cells(j, 3).Text = DecodeState(xn.ChildNodes(2).InnerText)
                                                                            spr80GC_Sheet1.Cells(j, 4).Text = xn.ChildNodes(3).InnerText
                                                                        Case "DonationAmt"
                                                                            spr80GC_Sheet1.Cells(j, 6).Value = Val(xn.InnerText)
                                                                        Case "DonationElgAmt"
                                                                            spr80GC_Sheet1.Cells(j, 7).Value = Val(xn.InnerText)

                                                                    End Select 'xn.Name
                                                                End If
                                                            Next k
                                                        End If
                                                    End With
                                                ' Because these names are matched only inside this
                                                ' case's Select, a total under the third section
                                                ' never reaches the 80GA boxes.
                                                Case "TotDon100Percent"
                                                    txtTotal80GC.Text = Val(nd.ChildNodes(j).InnerText)
                                                Case "TotElgDon100Percent"
                                                    txtElgAmtTotal80GC.Text = Val(nd.ChildNodes(j).InnerText)

                                            End Select 'nd.ChildNodes(j).Name
                                        Next j
                                    End If
                                End With
                            ' The fourth section fills spr80GD and the 80GD total boxes, matching
                            ' totals whose names end in ApprReqd.
                            Case "Don50PercentApprReqd"
                                Dim j As Integer
                                With nd
                                    If .HasChildNodes = True Then
                                        For j = 0 To .ChildNodes.Count - 1
                                            ' Rows for spr80GD grow under the same rule, keeping
                                            ' one row beyond the current position.
                                            If j >= spr80GD_Sheet1.RowCount - 1 Then
                                                spr80GD_Sheet1.RowCount += 1
                                            End If
                                            Select Case .ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "DoneeDetail"
                                                    Dim k As Integer
                                                    With .ChildNodes.Item(j)
                                                        If .HasChildNodes = True Then
                                                            For k = 0 To .ChildNodes.Count - 1
                                                                Dim xn As XmlElement = .ChildNodes.Item(k)
                                                                If Not xn Is Nothing Then
                                                                    Select Case xn.Name.Replace(strVar, "")
                                                                        Case "DoneeName"
                                                                            spr80GD_Sheet1.Cells(j, 0).Text = xn.InnerText
                                                                        Case "DoneePAN"
                                                                            spr80GD_Sheet1.Cells(j, 5).Text = xn.InnerText
                                                                        Case "AddressDetail"
                                                                            spr80GD_Sheet1.Cells(j, 1).Text = xn.ChildNodes(0).InnerText
                                                                            spr80GD_Sheet1.Cells(j, 2).Text = xn.ChildNodes(1).InnerText
                                                                            ' The third address child goes through DecodeState
                                                                            ' here too; the other parts are copied as plain
                                                                            ' text.
                                                                            spr80GD_Sheet1.Cells(j, 3).Text = DecodeState(xn.ChildNodes(2).InnerText)
                                                                            spr80GD_Sheet1.Cells(j, 4).Text = xn.ChildNodes(3).InnerText
                                                                        Case "DonationAmt"
                                                                            spr80GD_Sheet1.Cells(j, 6).Value = Val(xn.InnerText)
                                                                        Case "DonationElgAmt"
                                                                            spr80GD_Sheet1.Cells(j, 7).Value = Val(xn.InnerText)

                                                                    End Select 'xn.Name
                                                                End If
                                                            Next k
                                                        End If
                                                    End With
                                                Case "TotDon50PercentApprReqd"
                                                    ' The Val result is converted to text, so leading
                                                    ' numeric text is kept and anything without a number
                                                    ' becomes "0".
                                                    txtTotal80GD.Text = Val(nd.ChildNodes(j).InnerText)
                                                Case "TotElgDon50PercentApprReqd"
                                                    txtElgAmtTotal80GD.Text = Val(nd.ChildNodes(j).InnerText)

                                            End Select 'nd.ChildNodes(j).Name
                                        Next j
                                    End If
                                End With

                            ' The overall totals are copied as raw InnerText without Val, so the
                            ' document's formatting, such as trailing decimals, appears unchanged.
                            ' The section totals above are reformatted through Val.
                            Case "TotalDonationsUs80G"
                                txtTotalDonations.Text = nd.InnerText
                            ' Like the line above, this takes the whole inner text of the node,
                            ' including the text of any nested elements.
                            Case "TotalEligibleDonationsUs80G"
                                txtTotalElgDonation.Text = nd.InnerText
                        End Select 'nd.Name
                    End If
                Next i
            End With
        End If
    End Sub
End Class

' Loads two schedules from an XML return document into the form's spreadsheet grids and text
' boxes. One method reads the donation schedule: four donation categories fill four grids, their
' totals fill text boxes, and two overall totals follow. The other method reads a year-wise
' schedule of brought-forward and set-off amounts into a grid and six total text boxes. Both
' methods find their schedule node by a tag name prefixed with strVar. They walk its children,
' strip strVar from each child's name, and choose a target control by the remaining tag. Neither
' method clears controls first, so cells and boxes that no element reaches keep their earlier
' contents.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the donation schedule. Each category element's children map to grid rows by their
    ''' position m, not by a running count of donee entries. For example, children DoneeDetail,
    ''' DoneeDetail, TotElgDon100Percent and TotDon100Percent fill rows 0 and 1 and set two text
    ''' boxes. Positions 2 and 3 write no cells but can still make the grid grow. Grid columns: 0
    ''' name, 1 to 4 the address parts, 5 PAN, 6 donation amount, 7 eligible amount.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' A runtime error, such as indexing a missing child or reading a property of Nothing,
        ' skips only the failing statement and execution carries on, so an irregular element
        ' leaves some cells unset instead of aborting the whole import.
        On Error Resume Next
        Dim ChildNode As System.Xml.XmlNode
        Dim FiChildNode As System.Xml.XmlElement
        Dim m, n, x As Integer
        Dim Selectednode As System.Xml.XmlNode
        ' The "//" XPath returns the first matching element anywhere in the document, and nsmgr
        ' resolves any namespace prefix carried in strVar.
        Selectednode = XmlDoc.SelectSingleNode("//" + strVar + "Schedule80G", nsmgr)
        ' With no schedule element, the method leaves every grid and text box exactly as it was.
        If Selectednode Is Nothing Then Return
        If Selectednode.HasChildNodes Then
            For n = 0 To Selectednode.ChildNodes.Count - 1
                ChildNode = Selectednode.ChildNodes.Item(n)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one, so the Case labels compare against bare tag names.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If ChildNode.HasChildNodes Then
                                For m = 0 To ChildNode.ChildNodes.Count - 1
                                    ' The grid keeps one spare row below the row being written. If
                                    ' RowCount starts at 5, rows 0 to 3 need no growth, and at m =
                                    ' 4 (4 >= 4) RowCount becomes 6. If the grid starts with zero
                                    ' rows, it only reaches m + 1 rows.
                                    If m >= spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes.Item(m).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode.ChildNodes.Item(m).HasChildNodes Then
                                                For x = 0 To ChildNode.ChildNodes.Item(m).ChildNodes.Count - 1
                                                    FiChildNode = ChildNode.ChildNodes.Item(m).ChildNodes.Item(x)
                                                    If FiChildNode IsNot Nothing Then
                                                        Select Case FiChildNode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GA_Sheet1.Cells(m, 0).Text = FiChildNode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(m, 5).Text = FiChildNode.InnerText
                                                            Case "AddressDetail"
                                                                ' The address parts are read by position, not by
                                                                ' tag, so the child order decides the columns. Only
                                                                ' the third part goes through TPITRMod1.DecodeState
                                                                ' before display. With fewer than four children, the
                                                                ' missing ones raise errors that are skipped, and
                                                                ' those cells keep their old text.
                                                                spr80GA_Sheet1.Cells(m, 1).Text = FiChildNode.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(m, 2).Text = FiChildNode.ChildNodes(1).InnerText
                                                                spr80GA_Sheet1.Cells(m, 3).Text = TPITRMod1.DecodeState(FiChildNode.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(m, 4).Text = FiChildNode.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                ' Val reads the leading number and stops at the
                                                                ' first character it cannot use. "1500" gives 1500,
                                                                ' "1,500" gives 1, and "abc" gives 0, so a malformed
                                                                ' amount shows as a smaller number or zero rather
                                                                ' than failing.
                                                                spr80GA_Sheet1.Cells(m, 6).Value = Val(FiChildNode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GA_Sheet1.Cells(m, 7).Value = Val(FiChildNode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon100Percent"
                                            ' The Double from Val is turned back into text for the
                                            ' box, so "00250" is displayed as "250".
                                            txtElgAmtTotal80GA.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                    End Select
                                Next
                            End If
                        ' Same row and column layout as the first category, written to the 80GB
                        ' grid and its two total boxes.
                        Case "Don50PercentNoApprReqd"
                            If ChildNode.HasChildNodes Then
                                For m = 0 To ChildNode.ChildNodes.Count - 1
                                    If m >= spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes.Item(m).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode.ChildNodes.Item(m).HasChildNodes Then
                                                For x = 0 To ChildNode.ChildNodes.Item(m).ChildNodes.Count - 1
                                                    FiChildNode = ChildNode.ChildNodes.Item(m).ChildNodes.Item(x)
                                                    If FiChildNode IsNot Nothing Then
                                                        Select Case FiChildNode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GB_Sheet1.Cells(m, 0).Text = FiChildNode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(m, 5).Text = FiChildNode.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(m, 1).Text = FiChildNode.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(m, 2).Text = FiChildNode.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(m, 3).Text = TPITRMod1.DecodeState(FiChildNode.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(m, 4).Text = FiChildNode.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(m, 6).Value = Val(FiChildNode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GB_Sheet1.Cells(m, 7).Value = Val(FiChildNode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon50PercentNoApprReqd"
                                            txtElgAmtTotal80GB.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                    End Select
                                Next
                            End If
                        ' Same layout again for the 80GC grid. Its totals are recognised under the
                        ' tags TotElgDon100Percent and TotDon100Percent.
                        Case "Don100PercentApprReqd"
                            If ChildNode.HasChildNodes Then
                                For m = 0 To ChildNode.ChildNodes.Count - 1
                                    If m >= spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes.Item(m).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode.ChildNodes.Item(m).HasChildNodes Then
                                                For x = 0 To ChildNode.ChildNodes.Item(m).ChildNodes.Count - 1
                                                    FiChildNode = ChildNode.ChildNodes.Item(m).ChildNodes.Item(x)
                                                    If FiChildNode IsNot Nothing Then
                                                        Select Case FiChildNode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GC_Sheet1.Cells(m, 0).Text = FiChildNode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(m, 5).Text = FiChildNode.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(m, 1).Text = FiChildNode.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(m, 2).Text = FiChildNode.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(m, 3).Text = TPITRMod1.DecodeState(FiChildNode.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(m, 4).Text = FiChildNode.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(m, 6).Value = Val(FiChildNode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GC_Sheet1.Cells(m, 7).Value = Val(FiChildNode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon100Percent"
                                            txtElgAmtTotal80GC.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                        Case "TotDon100Percent"
                                            txtTotal80GC.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                    End Select
                                Next
                            End If
                        ' Same layout for the 80GD grid and its total boxes.
                        Case "Don50PercentApprReqd"
                            If ChildNode.HasChildNodes Then
                                For m = 0 To ChildNode.ChildNodes.Count - 1
                                    If m >= spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes.Item(m).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If ChildNode.ChildNodes.Item(m).HasChildNodes Then
                                                For x = 0 To ChildNode.ChildNodes.Item(m).ChildNodes.Count - 1
                                                    FiChildNode = ChildNode.ChildNodes.Item(m).ChildNodes.Item(x)
                                                    If FiChildNode IsNot Nothing Then
                                                        Select Case FiChildNode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GD_Sheet1.Cells(m, 0).Text = FiChildNode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(m, 5).Text = FiChildNode.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(m, 1).Text = FiChildNode.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(m, 2).Text = FiChildNode.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(m, 3).Text = TPITRMod1.DecodeState(FiChildNode.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(m, 4).Text = FiChildNode.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(m, 6).Value = Val(FiChildNode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GD_Sheet1.Cells(m, 7).Value = Val(FiChildNode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = Val(ChildNode.ChildNodes.Item(m).InnerText)
                                    End Select
                                Next
                            End If
                        ' Unlike the per-category totals, the overall totals are copied as raw
                        ' text without passing through Val, so the boxes show the XML value
                        ' exactly as written.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = ChildNode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the year-wise schedule into sprSchUD. Row 0 holds the current assessment year and its
    ''' two carry-forward balances. Each ScheduleUD entry fills the next row from row 1 down, and
    ''' six total elements fill txtUD1 to txtUD6.
    ''' </summary>
    Private Sub ImportITR6ScheduleUD(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim ChildNode, FiChildNode As System.Xml.XmlNode
        Dim m As Integer
        ' Starts at 1 because row 0 is reserved for the current-year values written by the
        ' CurrAssYr, CurBalCFNY and CurAllowBalCFNY cases.
        Dim iCount As Integer = 1
        Dim Selectednode As System.Xml.XmlNode
        Selectednode = XmlDoc.SelectSingleNode("//" + strVar + "ITRScheduleUD", nsmgr)
        If Selectednode Is Nothing Then Return
        If Selectednode.HasChildNodes Then
            For m = 0 To Selectednode.ChildNodes.Count - 1
                ChildNode = Selectednode.ChildNodes.Item(m)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "CurrAssYr"
                            ' Row 0 uses columns 0, 3 and 6, which line up with the assessment
                            ' year, BalCFNY and AllowBalCFNY columns of the entry rows below it.
                            sprSchUD_Sheet1.Cells(0, 0).Text = ChildNode.InnerText
                        Case "CurBalCFNY"
                            sprSchUD_Sheet1.Cells(0, 3).Text = ChildNode.InnerText
                        Case "CurAllowBalCFNY"
                            sprSchUD_Sheet1.Cells(0, 6).Text = ChildNode.InnerText
                        Case "ScheduleUD"
                            ' An empty ScheduleUD element neither adds a row nor advances iCount,
                            ' so the following entry takes the same row.
                            If ChildNode.HasChildNodes Then
                                ' The check runs once per entry before its fields are written.
                                ' With RowCount 3, entry row 1 needs no growth, and entry row 2
                                ' raises RowCount to 4, keeping a spare row below.
                                If iCount >= sprSchUD_Sheet1.RowCount - 1 Then sprSchUD_Sheet1.RowCount += 1
                                For n As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ' Fields are matched by tag, not position, so their order
                                    ' inside an entry does not matter, and an absent field leaves
                                    ' that cell untouched.
                                    FiChildNode = ChildNode.ChildNodes(n)
                                    If FiChildNode IsNot Nothing Then
                                        Select Case FiChildNode.Name.Replace(strVar, "")
                                            Case "AssYr"
                                                sprSchUD_Sheet1.Cells(iCount, 0).Text = FiChildNode.InnerText
                                            Case "AmtBFUD"
                                                ' Amounts are stored as numeric Double values, not
                                                ' text, after Val parsing. A value such as "12abc"
                                                ' is stored as 12, and a non-numeric value is stored
                                                ' as 0.
                                                sprSchUD_Sheet1.Cells(iCount, 1).Value = CDbl(Val(FiChildNode.InnerText))
                                            Case "AmtDeprSOCY"
                                                sprSchUD_Sheet1.Cells(iCount, 2).Value = CDbl(Val(FiChildNode.InnerText))
                                            Case "BalCFNY"
                                                sprSchUD_Sheet1.Cells(iCount, 3).Value = CDbl(Val(FiChildNode.InnerText))
                                            Case "AmtBFUAllow"
                                                sprSchUD_Sheet1.Cells(iCount, 4).Value = CDbl(Val(FiChildNode.InnerText))
                                            Case "AmtAllowSOCY"
                                                sprSchUD_Sheet1.Cells(iCount, 5).Value = CDbl(Val(FiChildNode.InnerText))
                                            Case "AllowBalCFNY"
                                                sprSchUD_Sheet1.Cells(iCount, 6).Value = CDbl(Val(FiChildNode.InnerText))
                                        End Select
                                    End If
                                Next
                                ' Advances only after a non-empty entry. Three entries fill rows
                                ' 1, 2 and 3 and leave iCount at 4.
                                iCount += 1
                            End If
                        Case "TotBFUDepritAmt"
                            ' The six totals are copied as raw text, with no numeric parsing, in
                            ' the same way as the overall donation totals.
                            txtUD1.Text = ChildNode.InnerText
                        Case "TotCurYrdepritSetoffInc"
                            txtUD2.Text = ChildNode.InnerText
                        Case "TotDepritBalCFNY"
                            txtUD3.Text = ChildNode.InnerText
                        Case "TotBFUAllowAmt"
                            txtUD4.Text = ChildNode.InnerText
                        Case "TotCurYrAllowSetoffInc"
                            txtUD5.Text = ChildNode.InnerText
                        Case "TotalBalCFNY"
                            txtUD6.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub
End Class

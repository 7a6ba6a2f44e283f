' Two import routines copy values from a loaded XML return document into this form's grids and
' controls. Each one finds a section with an XPath "//" search built from the strVar prefix plus
' an element name, walks that section's child elements, and strips strVar from each element name.
' It then matches the remaining name in a Select Case to pick a fixed cell, or a cell on a running
' row. Both run under On Error Resume Next, so a failing statement is skipped and the import
' carries on instead of stopping. In the repeating groups of ScheduleAL the row moves on only when
' a group's last expected element is read, so element order in the XML decides which row each
' value lands in.
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the spouse income grid from the section named strVar &amp; RootNodeName. Rows 0 and 1
    ''' take the spouse name and PAN. Rows 3 to 7 take the five income heads, and columns 2 to 5
    ''' take the four amounts of each head, so BusHeadIncome/AmtTDSDeducted lands in Cells(4, 4). If
    ''' the section is absent, the form is left as it was.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as a failed query or a bad cell index, skips only that
        ' statement, and nothing is reported to the caller.
        On Error Resume Next
        Dim NodeValue As XmlNode

        ' If strVar carries a namespace prefix, nsmgr must define it. If the query throws instead,
        ' the assignment is skipped, NodeValue stays Nothing and the next line exits.
        NodeValue = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no matching section, cboSch5A and the grid keep whatever values they already had.
        If NodeValue Is Nothing Then Exit Sub
        ' The flag below is set as soon as the section has any child at all, even if none of the
        ' child names match a case.
        If NodeValue.HasChildNodes Then
            cboSch5A.Text = "Yes"
            Dim N1 As XmlNode
            ' ChildNodes can include text or comment nodes; their names match no case and they are
            ' ignored. Unknown element names are skipped the same way.
            For j As Integer = 0 To NodeValue.ChildNodes.Count - 1 Step +1
                N1 = NodeValue.ChildNodes(j)
                If N1 Is Nothing Then

                Else
                    'Select Case
                    Select Case N1.Name.Replace(strVar, "")
                        Case "NameOfSpouse"
                            ' Row 2 of the grid is not written by this routine; the income heads
                            ' start at row 3.
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = N1.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = N1.InnerText
                        ' Each head block reads the same four child names and differs only in its
                        ' row. The columns are fixed: 2 for IncRecvdUndHead, 3 for
                        ' AmtApprndOfSpouse, 4 for AmtTDSDeducted and 5 for TDSApprndOfSpouse.
                        Case "HPHeadIncome"
                            If N1.HasChildNodes Then
                                For y As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(y)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = N3.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = N3.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = N3.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = N3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same four-column layout as the block above, written to row 4.
                        Case "BusHeadIncome"
                            If N1.HasChildNodes Then
                                For y As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(y)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(4, 2).Text = N3.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 3).Text = N3.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(4, 4).Text = N3.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 5).Text = N3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same layout, written to row 5.
                        Case "CapGainHeadIncome"
                            If N1.HasChildNodes Then
                                For y As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(y)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = N3.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = N3.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = N3.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = N3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same layout, written to row 6.
                        Case "OtherSourcesHeadIncome"
                            If N1.HasChildNodes Then
                                For y As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(y)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = N3.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = N3.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = N3.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = N3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The total row, row 7, is copied as given in the XML and is not summed
                        ' from rows 3 to 6.
                        Case "TotalHeadIncome"
                            If N1.HasChildNodes Then
                                For y As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(y)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = N3.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = N3.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = N3.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = N3.InnerText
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
    ''' Fills the asset and liability grids from the ScheduleAL section. Immovable assets and
    ''' interests in firms each use a running row counter, because the XML can hold several such
    ''' entries. Movable assets go to fixed rows, and the liability text goes to a text box. The
    ''' RootNodeName argument is not used in the lookup, which always searches for "ScheduleAL".
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' The same XPath query is run again in the loop bound and in each iteration rather than
        ' being kept in a variable. Each call returns the first ScheduleAL element found in
        ' document order.
        If XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).HasChildNodes Then
            Dim N1 As XmlNode
            For i = 0 To XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes.Count - 1 Step +1
                N1 = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes(i)
                If N1 Is Nothing Then

                Else
                    'Select Case
                    Select Case N1.Name.Replace(strVar, "")
                        Case "ImmovableDetails"
                            ' R has no initializer, so under VB block rules it keeps its value
                            ' across iterations of the outer loop. A second ImmovableDetails
                            ' element therefore continues on the next free row instead of starting
                            ' again at row 0.
                            Dim R As Int16
                            If N1.HasChildNodes Then
                                Dim j As Integer
                                ' Description and the address parts are written to row R, and
                                ' Amount then closes the row by advancing R. For two assets given
                                ' as Description, AddressAL, Amount each, R goes 0 to 1 to 2,
                                ' filling rows 0 and 1.
                                For j = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(j)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "Description"
                                                sprImmovableAsset_Sheet1.Cells(R, 0).Text = N3.InnerText
                                            Case "AddressAL"
                                                ' The grid grows when R reaches its last row, which
                                                ' keeps one spare row past the one being filled. For
                                                ' example, with RowCount 1 and R 0, the test 0 >= 0
                                                ' raises RowCount to 2. Growth happens only when an
                                                ' AddressAL element is read.
                                                If R >= sprImmovableAsset_Sheet1.RowCount - 1 Then
                                                    sprImmovableAsset_Sheet1.RowCount += 1
                                                End If
                                                ' The loop runs over N3's children, which are the
                                                ' address parts. If AddressAL has no children, the
                                                ' loop runs zero times.
                                                If N1.HasChildNodes Then
                                                    For y As Integer = 0 To N3.ChildNodes.Count - 1 Step +1
                                                        Dim N4 As XmlNode
                                                        N4 = N3.ChildNodes(y)
                                                        If N4 Is Nothing Then

                                                        Else
                                                            'Select Case
                                                            Select Case N4.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    sprImmovableAsset_Sheet1.Cells(R, 1).Text = N4.InnerText
                                                                Case "ResidenceName"
                                                                    sprImmovableAsset_Sheet1.Cells(R, 2).Text = N4.InnerText
                                                                Case "RoadOrStreet"
                                                                    sprImmovableAsset_Sheet1.Cells(R, 3).Text = N4.InnerText
                                                                Case "LocalityOrArea"
                                                                    sprImmovableAsset_Sheet1.Cells(R, 4).Text = N4.InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    sprImmovableAsset_Sheet1.Cells(R, 5).Text = N4.InnerText
                                                                Case "StateCode"
                                                                    ' The state code is passed through DecodeState
                                                                    ' before display, not stored raw.
                                                                    sprImmovableAsset_Sheet1.Cells(R, 6).Text = DecodeState(N4.InnerText)
                                                                Case "CountryCode"
                                                                    ' The country cell holds the GetCountryName result,
                                                                    ' a hyphen, then the trimmed raw code. A code "91"
                                                                    ' therefore shows as the returned name followed by
                                                                    ' "-91".
                                                                    sprImmovableAsset_Sheet1.Cells(R, 7).Text = GetCountryName(N4.InnerText) & "-" & Trim(N4.InnerText)
                                                                Case "PinCode"
                                                                    sprImmovableAsset_Sheet1.Cells(R, 8).Text = N4.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            Case "Amount"
                                                sprImmovableAsset_Sheet1.Cells(R, 9).Text = N3.InnerText
                                                ' Advancing only here means Amount must come after
                                                ' Description and AddressAL within an entry, or
                                                ' those values go to the wrong row.
                                                R = R + 1
                                        End Select
                                    End If
                                Next
                            End If
                        ' Movable assets map to fixed rows in column 1, so their element order
                        ' does not matter. Rows 1 to 3 and 5 to 9 are written, and rows 0 and 4
                        ' are not touched here.
                        Case "MovableAsset"
                            If N1.HasChildNodes Then
                                For j As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    N3 = N1.ChildNodes(j)
                                    If N3 Is Nothing Then

                                    Else
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            Case "DepositsInBank"
                                                sprSchAlMobable_Sheet1.Cells(5, 1).Text = N3.InnerText
                                            Case "SharesAndSecurities"
                                                sprSchAlMobable_Sheet1.Cells(6, 1).Text = N3.InnerText
                                            Case "InsurancePolicies"
                                                sprSchAlMobable_Sheet1.Cells(7, 1).Text = N3.InnerText
                                            Case "LoansAndAdvancesGiven"
                                                sprSchAlMobable_Sheet1.Cells(8, 1).Text = N3.InnerText
                                            Case "CashInHand"
                                                sprSchAlMobable_Sheet1.Cells(9, 1).Text = N3.InnerText
                                            Case "JewelleryBullionEtc"
                                                sprSchAlMobable_Sheet1.Cells(1, 1).Text = N3.InnerText
                                            Case "ArchCollDrawPaintSulpArt"
                                                sprSchAlMobable_Sheet1.Cells(2, 1).Text = N3.InnerText
                                            Case "VehiclYachtsBoatsAircrafts"
                                                sprSchAlMobable_Sheet1.Cells(3, 1).Text = N3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "InterestHeldInaAsset"
                            ' Like R above, K has no initializer and keeps its value across
                            ' iterations of the outer loop. Repeated InterestHeldInaAsset elements
                            ' therefore fill successive rows of the firm grid.
                            Dim K As Int16
                            If N1.HasChildNodes Then
                                For j As Integer = 0 To N1.ChildNodes.Count - 1 Step +1
                                    Dim N3 As XmlNode
                                    ' This check runs for every child node, before that node is
                                    ' even tested. K advances only on AssesseInvestment while
                                    ' NonEmptyRowCount rises as cells fill, so the condition keeps
                                    ' holding and the grid gains a row for each child processed.
                                    ' With an empty grid, K 0 and NonEmptyRowCount 0, the first
                                    ' child adds a row.
                                    If K <= sprAOPDetails_Sheet1.NonEmptyRowCount Then
                                        sprAOPDetails_Sheet1.RowCount += 1
                                    End If
                                    N3 = N1.ChildNodes(j)
                                    If N3 Is Nothing Then

                                    Else
                                        ' The flag is set once any child node is present, whatever
                                        ' its name, so it becomes "Yes" even if no firm field
                                        ' matches.
                                        cboInterstAOPFlag.Text = "Yes"
                                        'Select Case
                                        Select Case N3.Name.Replace(strVar, "")
                                            ' In the firm grid, column 0 holds the name, column 1
                                            ' the PAN, columns 2 to 9 the address parts and column
                                            ' 10 the investment amount.
                                            Case "NameOfFirm"
                                                sprAOPDetails_Sheet1.Cells(K, 0).Text = N3.InnerText
                                            Case "AddressAL"
                                                ' The address is split into columns 2 to 9 in the
                                                ' same order and with the same state and country
                                                ' conversion as the immovable asset grid, but
                                                ' shifted one column to the right.
                                                If N1.HasChildNodes Then
                                                    For y As Integer = 0 To N3.ChildNodes.Count - 1 Step +1
                                                        Dim N4 As XmlNode
                                                        N4 = N3.ChildNodes(y)
                                                        If N4 Is Nothing Then

                                                        Else
                                                            'Select Case
                                                            Select Case N4.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    sprAOPDetails_Sheet1.Cells(K, 2).Text = N4.InnerText
                                                                Case "ResidenceName"
                                                                    sprAOPDetails_Sheet1.Cells(K, 3).Text = N4.InnerText
                                                                Case "RoadOrStreet"
                                                                    sprAOPDetails_Sheet1.Cells(K, 4).Text = N4.InnerText
                                                                Case "LocalityOrArea"
                                                                    sprAOPDetails_Sheet1.Cells(K, 5).Text = N4.InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    sprAOPDetails_Sheet1.Cells(K, 6).Text = N4.InnerText
                                                                Case "StateCode"
                                                                    sprAOPDetails_Sheet1.Cells(K, 7).Text = DecodeState(N4.InnerText)
                                                                Case "CountryCode"
                                                                    sprAOPDetails_Sheet1.Cells(K, 8).Text = GetCountryName(N4.InnerText) & "-" & Trim(N4.InnerText)
                                                                Case "PinCode"
                                                                    sprAOPDetails_Sheet1.Cells(K, 9).Text = N4.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "PanOfFirm"
                                                sprAOPDetails_Sheet1.Cells(K, 1).Text = N3.InnerText
                                            Case "AssesseInvestment"
                                                sprAOPDetails_Sheet1.Cells(K, 10).Text = N3.InnerText
                                                ' AssesseInvestment closes a firm entry, so it must
                                                ' follow that firm's name, PAN and address, or they
                                                ' shift to the wrong row.
                                                K = K + 1
                                        End Select
                                    End If
                                Next
                            End If

                        Case "LiabilityInRelatAssets"
                            ' InnerText joins the text of every descendant, so if this element has
                            ' child elements their texts run together in the text box.
                            txtScheduleAL.Text = N1.InnerText
                    End Select
                End If
            Next
        End If


    End Sub
End Class

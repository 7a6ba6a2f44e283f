' Loads two return schedules from an imported ITR XML document into the form's grids and text
' boxes: assets and liabilities, and the Chapter VI-A deductions. Both methods locate one schedule
' node with an XPath built from the prefix strVar, which nsmgr must map. They then walk its
' children, strip the prefix from each element name and pick a target cell by that name. In the
' asset schedule, rows for repeating entries come from local counters that advance only when an
' entry's closing field is read, so each entry's fields must appear in the expected order. The
' assessment year in strAY chooses the asset layout, and the deduction import ends by calling the
' grid's change handler.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level loop variable. In the shown code only the 2017-18-and-later branch of
    ''' ImportScheduleAL uses it, and that loop leaves it equal to the child count;
    ''' ImportScheduleVIA declares its own local i instead.
    ''' </summary>
    Private i As Integer

    ''' <summary>
    ''' strAY is compared as a string, which works because years share the fixed "YYYY-YY" shape.
    ''' For "2016-17" the first differing character is '6' against '7', so the flat older layout is
    ''' filled from RootNodeName. "2017-18" and later take the detailed layout, which looks only for
    ''' a ScheduleAL node.
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        If (strAY < "2017-18") Then
            ' The // XPath returns the first matching node anywhere in the document; if none is
            ' found, every control is left as it was.
            Dim ScheduleAL As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
            If ScheduleAL Is Nothing Then
                Exit Sub
            Else
                If ScheduleAL.HasChildNodes Then
                    Dim CurrNodeAL As XmlNode
                    ' Children are matched by name, so their order does not matter in this layout.
                    ' Unknown elements are ignored, and a repeated element overwrites the same
                    ' cell in column 5.
                    For AL As Integer = 0 To ScheduleAL.ChildNodes.Count - 1
                        CurrNodeAL = ScheduleAL.ChildNodes(AL)
                        If Not CurrNodeAL Is Nothing Then
                            ' Replace removes every occurrence of strVar in the name, not only the
                            ' leading one, leaving a plain element name to compare.
                            Select Case CurrNodeAL.Name.Replace(strVar, "")
                                Case "ImmovableAssetLand"
                                    sprSchAL_Sheet1.Cells(2, 5).Text = CurrNodeAL.InnerText
                                Case "ImmovableAssetBuilding"
                                    sprSchAL_Sheet1.Cells(3, 5).Text = CurrNodeAL.InnerText
                                Case "MovableAsset"
                                    ' Movable assets sit one level deeper and fill rows 6 to 14,
                                    ' including their total; rows 4 and 5 are not written here.
                                    If CurrNodeAL.HasChildNodes Then
                                        For AL1 As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                            Dim CurrNodeAL1 As XmlNode = CurrNodeAL.ChildNodes(AL1)
                                            If Not CurrNodeAL1 Is Nothing Then
                                                Select Case CurrNodeAL1.Name.Replace(strVar, "")
                                                    Case "DepositsInBank"
                                                        sprSchAL_Sheet1.Cells(6, 5).Text = CurrNodeAL1.InnerText
                                                    Case "SharesAndSecurities"
                                                        sprSchAL_Sheet1.Cells(7, 5).Text = CurrNodeAL1.InnerText
                                                    Case "InsurancePolicies"
                                                        sprSchAL_Sheet1.Cells(8, 5).Text = CurrNodeAL1.InnerText
                                                    Case "LoansAndAdvancesGiven"
                                                        sprSchAL_Sheet1.Cells(9, 5).Text = CurrNodeAL1.InnerText
                                                    Case "CashInHand"
                                                        sprSchAL_Sheet1.Cells(10, 5).Text = CurrNodeAL1.InnerText
                                                    Case "JewelleryBullionEtc"
                                                        sprSchAL_Sheet1.Cells(11, 5).Text = CurrNodeAL1.InnerText
                                                    Case "ArchCollDrawPaintSulpArt"
                                                        sprSchAL_Sheet1.Cells(12, 5).Text = CurrNodeAL1.InnerText
                                                    Case "VehiclYachtsBoatsAircrafts"
                                                        sprSchAL_Sheet1.Cells(13, 5).Text = CurrNodeAL1.InnerText
                                                    Case "TotalImmovablMovablAssets"
                                                        sprSchAL_Sheet1.Cells(14, 5).Text = CurrNodeAL1.InnerText
                                                End Select
                                            End If
                                        Next
                                    End If
                                ' The liability is a direct child of the schedule and lands in row
                                ' 15, below the asset total.
                                Case "LiabilityInRelatAssets"
                                    sprSchAL_Sheet1.Cells(15, 5).Text = CurrNodeAL.InnerText
                            End Select
                        End If
                    Next
                End If
            End If
        Else
            Dim ScheduleAL As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr)
            ' Next row to fill in the immovable-asset grid and in the firm-interest grid. Both
            ' start at 0 and persist across repeated ImmovableDetails or InterestHeldInaAsset
            ' elements, so each element fills the row after the previous one.
            Dim NoXMLRowsAL99 As Short
            Dim NoXMLRowsAL4 As Short
            If ScheduleAL Is Nothing Then Exit Sub
            If ScheduleAL.HasChildNodes Then
                For i = 0 To ScheduleAL.ChildNodes.Count - 1
                    Dim CurrNodeAL As XmlNode = ScheduleAL.ChildNodes(i)
                    If Not CurrNodeAL Is Nothing Then
                        Select Case CurrNodeAL.Name.Replace(strVar, "")
                            Case "ImmovableFlag"
                                ' Any value other than "Y", including an empty one, shows as "No".
                                cboImmovableFlag.Text = If(CurrNodeAL.InnerText = "Y", "Yes", "No")
                            Case "ImmovableDetails"
                                If CurrNodeAL.HasChildNodes Then
                                    For k As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                        Dim CurrNode99Child As XmlNode = CurrNodeAL.ChildNodes(k)
                                        If Not CurrNode99Child Is Nothing Then
                                            Select Case CurrNode99Child.Name.Replace(strVar, "")
                                                Case "Description"
                                                    ' Description is written to the current row before
                                                    ' any growth check, so that row must already exist;
                                                    ' the previous entry's AddressAL step keeps one
                                                    ' spare row for it.
                                                    sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 0).Text = CurrNode99Child.InnerText
                                                Case "AddressAL"
                                                    ' Adds a row once the current row is the last one,
                                                    ' keeping one spare. With RowCount 3 and the counter
                                                    ' at 2, the test 2 < 2 fails and RowCount becomes 4.
                                                    If Not NoXMLRowsAL99 < sprImmovableAsset_Sheet1.RowCount - 1 Then
                                                        sprImmovableAsset_Sheet1.RowCount += 1
                                                    End If
                                                    If CurrNodeAL.HasChildNodes Then
                                                        For AL1 As Integer = 0 To CurrNode99Child.ChildNodes.Count - 1
                                                            Dim CurrNode99GrandChild As XmlNode = CurrNode99Child.ChildNodes(AL1)
                                                            If Not CurrNode99GrandChild Is Nothing Then
                                                                Select Case CurrNode99GrandChild.Name.Replace(strVar, "")
                                                                    Case "ResidenceNo"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 1).Text = CurrNode99GrandChild.InnerText
                                                                    Case "ResidenceName"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 2).Text = CurrNode99GrandChild.InnerText
                                                                    Case "RoadOrStreet"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 3).Text = CurrNode99GrandChild.InnerText
                                                                    Case "LocalityOrArea"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 4).Text = CurrNode99GrandChild.InnerText
                                                                    Case "CityOrTownOrDistrict"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 5).Text = CurrNode99GrandChild.InnerText
                                                                    Case "StateCode"
                                                                        ' Columns 1 to 8 hold the address parts; the state
                                                                        ' code is turned into display text by DecodeState.
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 6).Text = DecodeState(CurrNode99GrandChild.InnerText)
                                                                    Case "CountryCode"
                                                                        ' Country code 91 gets a fixed label; any other code
                                                                        ' is resolved through GetCountryName.
                                                                        If CurrNode99GrandChild.InnerText = "91" Then
                                                                            sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 7).Text = "INDIA-91"
                                                                        Else
                                                                            sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 7).Text = GetCountryName(CurrNode99GrandChild.InnerText)
                                                                        End If
                                                                    Case "PinCode"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 8).Text = CurrNode99GrandChild.InnerText
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                ' Amount closes an entry: it fills column 9 and
                                                ' advances the row, so any field after Amount in the
                                                ' same element lands on the next row.
                                                Case "Amount"
                                                    sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 9).Text = CurrNode99Child.InnerText
                                                    NoXMLRowsAL99 += 1S
                                            End Select
                                        End If
                                    Next
                                End If

                            ' In this layout movable assets go to column 1 of a separate grid, and
                            ' rows do not follow element order. Jewellery, art and vehicles take
                            ' rows 1 to 3, deposits through cash take rows 5 to 9, and no total is
                            ' read.
                            Case "MovableAsset"
                                If CurrNodeAL.HasChildNodes Then
                                    For AL1 As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                        Dim CurrNode99GrandChild As XmlNode = CurrNodeAL.ChildNodes(AL1)
                                        If Not CurrNode99GrandChild Is Nothing Then
                                            Select Case CurrNode99GrandChild.Name.Replace(strVar, "")
                                                Case "DepositsInBank"
                                                    sprSchAL17_Sheet1.Cells(5, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "SharesAndSecurities"
                                                    sprSchAL17_Sheet1.Cells(6, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "InsurancePolicies"
                                                    sprSchAL17_Sheet1.Cells(7, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "LoansAndAdvancesGiven"
                                                    sprSchAL17_Sheet1.Cells(8, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "CashInHand"
                                                    sprSchAL17_Sheet1.Cells(9, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "JewelleryBullionEtc"
                                                    sprSchAL17_Sheet1.Cells(1, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "ArchCollDrawPaintSulpArt"
                                                    sprSchAL17_Sheet1.Cells(2, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "VehiclYachtsBoatsAircrafts"
                                                    sprSchAL17_Sheet1.Cells(3, 1).Text = CurrNode99GrandChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "InterestHeldInaAsset"
                                If CurrNodeAL.HasChildNodes Then
                                    For k As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                        Dim CurrNode99Child As XmlNode = CurrNodeAL.ChildNodes(k)
                                        ' Growth is checked for every child of the entry, not once
                                        ' per entry. It compares against NonEmptyRowCount, which
                                        ' rises as cells are filled, so a row is appended before
                                        ' each field while the counter is at or below that count.
                                        If Not NoXMLRowsAL4 > sprAOPDetails_Sheet1.NonEmptyRowCount Then
                                            sprAOPDetails_Sheet1.RowCount += 1
                                        End If
                                        If Not CurrNode99Child Is Nothing Then
                                            Select Case CurrNode99Child.Name.Replace(strVar, "")
                                                ' Column layout for a firm: name 0, PAN 1, address
                                                ' parts 2 to 9, investment 10.
                                                Case "NameOfFirm"
                                                    sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 0).Text = CurrNode99Child.InnerText
                                                Case "AddressAL"
                                                    If CurrNodeAL.HasChildNodes Then
                                                        For AL1 As Integer = 0 To CurrNode99Child.ChildNodes.Count - 1
                                                            Dim CurrNode99GrandChild As XmlNode = CurrNode99Child.ChildNodes(AL1)
                                                            If Not CurrNode99GrandChild Is Nothing Then
                                                                Select Case CurrNode99GrandChild.Name.Replace(strVar, "")
                                                                    Case "ResidenceNo"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 2).Text = CurrNode99GrandChild.InnerText
                                                                    Case "ResidenceName"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 3).Text = CurrNode99GrandChild.InnerText
                                                                    Case "RoadOrStreet"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 4).Text = CurrNode99GrandChild.InnerText
                                                                    Case "LocalityOrArea"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 5).Text = CurrNode99GrandChild.InnerText
                                                                    Case "CityOrTownOrDistrict"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 6).Text = CurrNode99GrandChild.InnerText
                                                                    Case "StateCode"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 7).Text = DecodeState(CurrNode99GrandChild.InnerText)
                                                                    Case "CountryCode"
                                                                        If CurrNode99GrandChild.InnerText = "91" Then
                                                                            sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 8).Text = "INDIA-91"
                                                                        Else
                                                                            sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 8).Text = GetCountryName(CurrNode99GrandChild.InnerText)
                                                                        End If
                                                                    Case "PinCode"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 9).Text = CurrNode99GrandChild.InnerText
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                Case "PanOfFirm"
                                                    sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 1).Text = CurrNode99Child.InnerText
                                                ' AssesseInvestment closes the entry and moves to
                                                ' the next row, as Amount does for immovable assets.
                                                Case "AssesseInvestment"
                                                    sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 10).Text = CurrNode99Child.InnerText
                                                    NoXMLRowsAL4 += 1S
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "LiabilityInRelatAssets"
                                ' In this layout the liability goes to a text box instead of a
                                ' grid cell.
                                txtScheduleAL.Text = CurrNodeAL.InnerText

                        End Select
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the deduction grid from the Chapter VI-A schedule: claimed amounts in column 1 from
    ''' UsrDeductUndChapVIA, allowable amounts in column 2 from DeductUndChapVIA, and each block's
    ''' total in its own text box. Each block restarts j at 0 and writes rows in document order.
    ''' Claimed and allowable values therefore line up only when both blocks list their non-empty
    ''' sections in the same order, and the later block rewrites column 0.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim ScheduleVIA As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim j As Short
        ' Holds the 80D user type until the Section80D element is reached. The type element must
        ' come earlier in the XML, or Nothing is passed to get80DUserTypeText.
        Dim USERTYPE80D As String
        If ScheduleVIA Is Nothing Then Exit Sub

        If ScheduleVIA.HasChildNodes Then
            For i As Integer = 0 To ScheduleVIA.ChildNodes.Count - 1
                Dim CurrNode As XmlNode = ScheduleVIA.ChildNodes(i)
                If Not CurrNode Is Nothing Then
                    Select Case CurrNode.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            j = 0
                            If CurrNode.HasChildNodes Then
                                For k As Integer = 0 To CurrNode.ChildNodes.Count - 1
                                    ' Totals go to text boxes rather than rows; the part subtotals
                                    ' in the next test are skipped and produce no row.
                                    If CurrNode.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then
                                        txtTotalDeduction.Text = CurrNode.ChildNodes(k).InnerText
                                    ElseIf CurrNode.ChildNodes(k).Name = strVar & "TotPartBchapterVIA" Or CurrNode.ChildNodes(k).Name = strVar & "TotPartCchapterVIA" Or CurrNode.ChildNodes(k).Name = strVar & "TotPartCAandDchapterVIA" Then
                                    ElseIf CurrNode.ChildNodes(k).Name = "ITRForm:Section80DUsrType" Then
                                        ' Matched on the literal ITRForm: prefix rather than on
                                        ' strVar.
                                        USERTYPE80D = CurrNode.ChildNodes(k).InnerText
                                    ElseIf CurrNode.ChildNodes(k).Name = "ITRForm:Section80D" Then
                                        ' Unlike the other sections, the 80D row is added even
                                        ' when its value is empty. The grid grows one row at a
                                        ' time whenever j reaches RowCount.
                                        If Not j < sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' Column 0 shows the section code: "ITRForm:Section80D"
                                        ' becomes "80D".
                                        sprDeduction_Sheet1.Cells(j, 0).Text = CurrNode.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(j, 1).Text = CurrNode.ChildNodes(k).InnerText

                                        ' Uses the same string comparison of years as
                                        ' ImportScheduleAL. From 2017-18 on, the 80D row also gets
                                        ' its own cell type and the user type label in column 3.
                                        If strAY >= "2017-18" Then
                                            Set80DCellTypeText(j, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(j, 3).Text = get80DUserTypeText(USERTYPE80D)
                                        End If
                                        j = j + 1S
                                    Else
                                        ' Empty sections are skipped, so they take no row and do
                                        ' not advance j.
                                        If CurrNode.ChildNodes(k).InnerText <> "" Then
                                            If Not j < sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                            sprDeduction_Sheet1.Cells(j, 0).Text = CurrNode.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                            sprDeduction_Sheet1.Cells(j, 1).Text = CurrNode.ChildNodes(k).InnerText
                                            j = j + 1S
                                        End If
                                    End If
                                Next
                            End If
                        Case "DeductUndChapVIA"
                            ' Restarts at row 0 so allowable amounts are written beside the
                            ' claimed ones from the block above.
                            j = 0
                            If CurrNode.HasChildNodes Then
                                For k As Integer = 0 To CurrNode.ChildNodes.Count - 1
                                    If CurrNode.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then
                                        txtTotalDeductionAllowable.Text = CurrNode.ChildNodes(k).InnerText
                                    ElseIf CurrNode.ChildNodes(k).Name = strVar & "TotPartBchapterVIA" Or CurrNode.ChildNodes(k).Name = strVar & "TotPartCchapterVIA" Or CurrNode.ChildNodes(k).Name = strVar & "TotPartCAandDchapterVIA" Then
                                    ElseIf CurrNode.ChildNodes(k).InnerText <> "" Then
                                        ' 80D has no special case here: like any other section it
                                        ' takes a row only when it has text.
                                        If Not j < sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        sprDeduction_Sheet1.Cells(j, 0).Text = CurrNode.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(j, 2).Text = CurrNode.ChildNodes(k).InnerText
                                        j = j + 1S
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Calls the grid's change handler directly, as if cell (0, 0) of a new view on
        ' sprDeduction had changed, so its follow-up work runs once after all rows are loaded. It
        ' runs even when the schedule has no children, but not when the schedule node is missing.
        sprDeduction_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), 0, 0))
    End Sub

End Class

' Loads the house-property and capital-gains schedules of an income-tax return XML document into
' the form's spreadsheet grids and text boxes. Each import method finds its schedule element with
' an XPath query that uses the namespace prefix passed in as strVar. It walks the child elements
' in document order, strips that prefix from each element name and dispatches on the remaining
' name to a fixed cell or text box. Values go to hard-coded row and column positions, and several
' elements are read by child position rather than by tag name, so the XML order must match what
' these grids expect. ImportScheduleHP ends by calling HPCalculation(1), while ImportScheduleCG
' calls no recalculation.
Imports FarPoint.Win.Spread
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Schema

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the raw inner text of the RentOfEarlierYrSec25AandAA element, without numeric
    ''' conversion.
    ''' </summary>
    Friend WithEvents txtRentEarlierYear As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the raw inner text of TotalIncomeChargeableUnHP during the house-property import,
    ''' before HPCalculation(1) runs.
    ''' </summary>
    Friend WithEvents txtHousePropIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Capital-gains grid; the import writes amounts into column 6, plus column 5 text for the two
    ''' exemption rows, at fixed rows between 2 and 57.
    ''' </summary>
    Friend WithEvents sprCG_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Set from Val of IncChargeableHeadCapGain, so it shows the numeric form of that text rather
    ''' than the original string.
    ''' </summary>
    Friend WithEvents txtTotalCG As System.Windows.Forms.TextBox
    ''' <summary>
    ''' House-property grid with one column per property: the import never writes column 0, and the
    ''' property found at child position i of the schedule goes into column i + 1, rows 0 to 17.
    ''' </summary>
    Friend WithEvents sprHouseProperty_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Rows are appended one per TenantDetails element across all properties; column 0 holds the
    ''' HPSNo of the property the row came from.
    ''' </summary>
    Friend WithEvents sprTenantDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Rows are appended one per CoOwners element across all properties, tagged in column 0 with
    ''' the HPSNo of the property the row came from.
    ''' </summary>
    Friend WithEvents sprITR2CoOwnerProp_Sheet1 As FarPoint.Win.Spread.SheetView

#Region "Import Declarations - Xml"
    ''' <summary>
    ''' strVar is the element-name prefix: it is prepended for the XPath lookup and also removed
    ''' from every child name, so with strVar "ITR:" a child named "ITR:PropertyDetails" matches the
    ''' "PropertyDetails" case. The method returns without touching the form or recalculating when
    ''' the schedule element is absent. Grid cells are overwritten one by one and are not cleared
    ''' first, so cells that the XML does not mention keep their earlier contents.
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim chldNodes As XmlNode
        ' The "//" axis searches the whole document, so the first matching element at any depth is
        ' used; when strVar carries a prefix, nsmgr must map it or SelectSingleNode raises an
        ' XPath exception.
        Dim nodesHP As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim i, j, k, icntSH, icntOP As Integer
        Dim strCheck As String
        ' icntSH and icntOP are the next free rows in the co-owner and tenant grids; they are
        ' reset once per call, so rows from every property are appended one after another instead
        ' of per column.
        icntSH = 0 : icntOP = 0
        If nodesHP Is Nothing Then Exit Sub
        If nodesHP.HasChildNodes Then
            ' i counts every child of the schedule, not just the PropertyDetails elements, so a
            ' property's column depends on its position among all siblings; a PropertyDetails
            ' preceded by one other element lands in column 2.
            For i = 0 To nodesHP.ChildNodes.Count - 1
                chldNodes = nodesHP.ChildNodes(i)
                If chldNodes IsNot Nothing Then
                    strCheck = chldNodes.Name.Replace(strVar, "")
                    Select Case strCheck
                        Case "PropertyDetails"
                            ' Fires when column i + 1 does not yet exist (i + 1 >= ColumnCount),
                            ' before any cell of this property is written; with a three-column
                            ' grid, i = 2 triggers it and i = 1 does not.
                            If i >= sprHouseProperty_Sheet1.ColumnCount - 1 Then HPAdvanceNext()
                            If chldNodes.HasChildNodes Then
                                ' Holds this property's HPSNo for tagging its co-owner and tenant
                                ' rows; it restarts at 0 for each property, so HPSNo must come
                                ' before CoOwners and TenantDetails in element order or those rows
                                ' get 0.
                                Dim TenantCount As Integer = 0
                                For j = 0 To chldNodes.ChildNodes.Count - 1
                                    Dim currDto As XmlNode = chldNodes.ChildNodes(j)
                                    If currDto IsNot Nothing Then
                                        strCheck = currDto.Name.Replace(strVar, "")
                                        Select Case strCheck
                                            Case "HPSNo"
                                                ' CInt throws on text that cannot be read as a
                                                ' number, such as an empty HPSNo; it does not fall
                                                ' back to 0 the way Val does.
                                                TenantCount = CInt(currDto.ChildNodes(0).InnerText)
                                            Case "AddressDetail"
                                                ' Address parts are taken by position, not by tag:
                                                ' children 0 to 3 fill rows 0 to 3, and the third
                                                ' child is passed through DecodeState before
                                                ' display.
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = currDto.ChildNodes(0).InnerText   ' Flat /  Door / Block
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = currDto.ChildNodes(1).InnerText     ' Name App Building/ Village
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = TPITRMod1.DecodeState(currDto.ChildNodes(2).InnerText)      ' State
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = currDto.ChildNodes(3).InnerText   ' PIN
                                            Case "AddressDetailWithZipCode"
                                                ' Same layout as AddressDetail, except the PIN row
                                                ' is filled from child 4, so the child at position 3
                                                ' of this variant is not imported.
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = currDto.ChildNodes(0).InnerText   ' Flat /  Door / Block
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = currDto.ChildNodes(1).InnerText     ' Name App Building/ Village
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = TPITRMod1.DecodeState(currDto.ChildNodes(2).InnerText)      ' State
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = currDto.ChildNodes(4).InnerText   ' PIN
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" sets the flag; "Yes",
                                                ' "Y" or any other value stores False.
                                                If currDto.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If
                                            Case "AssessePercentShareProp"
                                                ' The text is divided by 100 through late-bound
                                                ' numeric conversion, turning a percentage into a
                                                ' fraction: "50" becomes 0.5 in row 5. Unlike the
                                                ' Val calls elsewhere, non-numeric text raises a
                                                ' conversion error here.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = currDto.ChildNodes(0).InnerText / 100

                                                If currDto.HasChildNodes Then
                                                    For k = 0 To currDto.ChildNodes.Count - 1
                                                        strCheck = currDto.ChildNodes(k).Name.Replace(strVar, "")

                                                    Next
                                                End If
                                            Case "CoOwners"
                                                ' Child 0 of CoOwners is not read: column 0 gets the
                                                ' property's HPSNo, columns 1 and 2 get the second
                                                ' and third children as text, and column 3 gets the
                                                ' fourth child as a fraction, so "25" becomes 0.25.
                                                sprITR2CoOwnerProp_Sheet1.Cells(icntSH, 0).Text = TenantCount
                                                sprITR2CoOwnerProp_Sheet1.Cells(icntSH, 1).Text = currDto.ChildNodes(1).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(icntSH, 2).Text = currDto.ChildNodes(2).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(icntSH, 3).Text = currDto.ChildNodes(3).InnerText / 100
                                                ' The counter is shared by all properties, so the
                                                ' next co-owner of any property goes on the
                                                ' following row.
                                                icntSH = icntSH + 1
                                            Case "ifLetOut"
                                                ' Only the codes Y, N and D are mapped; any other
                                                ' code leaves row 6 of this column unchanged.
                                                Select Case currDto.InnerText
                                                    Case "Y"
                                                        sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                    Case "N"
                                                        sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                    Case "D"
                                                        sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                End Select
                                            Case "TenantDetails"
                                                ' Same pattern as the co-owner rows: column 0 is the
                                                ' HPSNo, columns 1 and 2 come from the second and
                                                ' third children, and child 0 is ignored.
                                                sprTenantDetails_Sheet1.Cells(icntOP, 0).Text = TenantCount
                                                sprTenantDetails_Sheet1.Cells(icntOP, 1).Text = IIf(currDto.ChildNodes(1) Is Nothing, "", currDto.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(icntOP, 2).Text = IIf(currDto.ChildNodes(2) Is Nothing, "", currDto.ChildNodes(2).InnerText)
                                                icntOP = icntOP + 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = currDto.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = currDto.InnerText
                                            Case "Rentdetails"
                                                ' The nine rent figures are read purely by position
                                                ' into rows 9 to 17. Val reads the leading number
                                                ' and gives 0 for empty or non-numeric text, so
                                                ' "12500" stores 12500 and "" stores 0.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = Val(currDto.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Value = Val(currDto.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = Val(currDto.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Value = Val(currDto.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Value = Val(currDto.ChildNodes(4).InnerText)

                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Value = Val(currDto.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Value = Val(currDto.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = Val(currDto.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Value = Val(currDto.ChildNodes(8).InnerText)
                                        End Select

                                    End If
                                Next
                            End If
                        Case "RentOfEarlierYrSec25AandAA"
                            ' Both schedule-level totals are copied as raw text into their boxes,
                            ' with no numeric conversion.
                            txtRentEarlierYear.Text = chldNodes.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = chldNodes.InnerText
                    End Select
                End If
            Next
        End If
        ' Recalculation runs once, after every property has been loaded, even when the schedule
        ' element has no children; it is skipped only by the early exit for a missing schedule.
        HPCalculation(1)
    End Sub
    ''' <summary>
    ''' The RootNodeName argument is not used, because the lookup always targets strVar &amp;
    ''' "ScheduleCG". The walk has three levels: the short-term and long-term sections, their asset
    ''' blocks, and the individual amounts, each matched by name after strVar is stripped. Unmatched
    ''' elements are ignored, and no recalculation follows.
    ''' </summary>
    Private Sub ImportScheduleCG(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim childNodes, subChldNodes, childNodeLvl4 As XmlNode
        ' As in ImportScheduleHP, the first ScheduleCG element anywhere in the document is used.
        Dim nodesCG As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCG", nsmgr)
        Dim i, j, k As Integer
        Dim strCheck As String
        If nodesCG Is Nothing Then Exit Sub
        If nodesCG.HasChildNodes Then
            For i = 0 To nodesCG.ChildNodes.Count - 1
                childNodeLvl4 = nodesCG.ChildNodes(i)
                If childNodeLvl4 IsNot Nothing Then
                    strCheck = childNodeLvl4.Name.Replace(strVar, "")
                    Select Case strCheck
                        ' The short-term section fills rows 2 to 29 of column 6, plus column 5 of
                        ' row 28.
                        Case "ShortTermCapGain"
                            If childNodeLvl4.HasChildNodes Then
                                For j = 0 To childNodeLvl4.ChildNodes.Count - 1
                                    childNodes = childNodeLvl4.ChildNodes(j)
                                    If childNodes IsNot Nothing Then
                                        strCheck = childNodes.Name.Replace(strVar, "")
                                        Select Case strCheck
                                            ' This block fills rows 2 and 4 to 10.
                                            Case "OtherAsset111AApplicable"
                                                If childNodes.HasChildNodes Then
                                                    For k = 0 To childNodes.ChildNodes.Count - 1
                                                        subChldNodes = childNodes.ChildNodes(k)
                                                        If subChldNodes IsNot Nothing Then
                                                            strCheck = subChldNodes.Name.Replace(strVar, "")
                                                            Select Case strCheck
                                                                Case "FullConsideration"
                                                                    ' Val stops at the first character it cannot read,
                                                                    ' so "1,250" stores 1 and "" stores 0; amounts need
                                                                    ' to be plain digits to import whole.
                                                                    sprCG_Sheet1.Cells(2, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "DeductSec48"
                                                                    ' The four deduction children are read by position
                                                                    ' into rows 4 to 7 without checking their names, so
                                                                    ' their XML order decides which row each lands in;
                                                                    ' at least four children are required.
                                                                    sprCG_Sheet1.Cells(4, 6).Value = Val(subChldNodes.ChildNodes(0).InnerText)
                                                                    sprCG_Sheet1.Cells(5, 6).Value = Val(subChldNodes.ChildNodes(1).InnerText)
                                                                    sprCG_Sheet1.Cells(6, 6).Value = Val(subChldNodes.ChildNodes(2).InnerText)
                                                                    sprCG_Sheet1.Cells(7, 6).Value = Val(subChldNodes.ChildNodes(3).InnerText)
                                                                Case "BalanceCG"
                                                                    sprCG_Sheet1.Cells(8, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "LossSec94of7Or94of8"
                                                                    sprCG_Sheet1.Cells(9, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "BalCG"
                                                                    sprCG_Sheet1.Cells(10, 6).Value = Val(subChldNodes.InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Same pattern shifted to rows 13 to 25, with four
                                            ' extra amounts in rows 13 to 16 before the
                                            ' consideration in row 17. FullConsideration and
                                            ' DeductSec48 reach different rows than above because
                                            ' matching happens inside each block.
                                            Case "OtherAsset"
                                                If childNodes.HasChildNodes Then
                                                    For k = 0 To childNodes.ChildNodes.Count - 1
                                                        subChldNodes = childNodes.ChildNodes(k)
                                                        If subChldNodes IsNot Nothing Then
                                                            strCheck = subChldNodes.Name.Replace(strVar, "")
                                                            Select Case strCheck
                                                                Case "FullValueConsdRecvUnqshr"
                                                                    sprCG_Sheet1.Cells(13, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FairMrktValueUnqshr"
                                                                    sprCG_Sheet1.Cells(14, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FullValueConsdSec50CA"
                                                                    sprCG_Sheet1.Cells(15, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FullValueConsdOthUnqshr"
                                                                    sprCG_Sheet1.Cells(16, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FullConsideration"
                                                                    sprCG_Sheet1.Cells(17, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "DeductSec48"
                                                                    sprCG_Sheet1.Cells(19, 6).Value = Val(subChldNodes.ChildNodes(0).InnerText)
                                                                    sprCG_Sheet1.Cells(20, 6).Value = Val(subChldNodes.ChildNodes(1).InnerText)
                                                                    sprCG_Sheet1.Cells(21, 6).Value = Val(subChldNodes.ChildNodes(2).InnerText)
                                                                    sprCG_Sheet1.Cells(22, 6).Value = Val(subChldNodes.ChildNodes(3).InnerText)
                                                                Case "BalanceCG"
                                                                    sprCG_Sheet1.Cells(23, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "LossSec94of7Or94of8"
                                                                    sprCG_Sheet1.Cells(24, 6).Value = Val(subChldNodes.InnerText)
                                                                ' This block's final balance is named BalSCG, not
                                                                ' BalCG as in the block above.
                                                                Case "BalSCG"
                                                                    sprCG_Sheet1.Cells(25, 6).Value = Val(subChldNodes.InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' These single-value elements sit directly under
                                            ' ShortTermCapGain rather than inside an asset block.
                                            Case "DeemedSTCGDeprAsset"
                                                sprCG_Sheet1.Cells(26, 6).Value = Val(childNodes.InnerText)
                                            Case "ExemptionUs111A"
                                                ' Reads the first two grandchildren of the first
                                                ' child into columns 5 and 6 of row 28, so only the
                                                ' first exemption entry is imported, and column 6
                                                ' receives text rather than a number.
                                                sprCG_Sheet1.Cells(28, 5).Text = childNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                sprCG_Sheet1.Cells(28, 6).Text = childNodes.ChildNodes(0).ChildNodes(1).InnerText
                                            Case "TotalSTCG"
                                                ' The total is imported as given and is not
                                                ' recomputed from the rows above.
                                                sprCG_Sheet1.Cells(29, 6).Value = Val(childNodes.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The long-term section follows the same pattern, filling rows 33 to 57.
                        Case "LongTermCapGain"
                            If childNodeLvl4.HasChildNodes Then
                                For j = 0 To childNodeLvl4.ChildNodes.Count - 1
                                    childNodes = childNodeLvl4.ChildNodes(j)
                                    If childNodes IsNot Nothing Then
                                        strCheck = childNodes.Name.Replace(strVar, "")
                                        Select Case strCheck
                                            ' This block fills rows 33 to 37 and 39 to 45, with
                                            ' the same four extra amounts as the short-term
                                            ' OtherAsset block.
                                            Case "OtherAssetNoProviso112"
                                                If childNodes.HasChildNodes Then
                                                    For k = 0 To childNodes.ChildNodes.Count - 1
                                                        subChldNodes = childNodes.ChildNodes(k)
                                                        If subChldNodes IsNot Nothing Then
                                                            strCheck = subChldNodes.Name.Replace(strVar, "")
                                                            Select Case strCheck
                                                                Case "FullValueConsdRecvUnqshr"
                                                                    sprCG_Sheet1.Cells(33, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FairMrktValueUnqshr"
                                                                    sprCG_Sheet1.Cells(34, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FullValueConsdSec50CA"
                                                                    sprCG_Sheet1.Cells(35, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FullValueConsdOthUnqshr"
                                                                    sprCG_Sheet1.Cells(36, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "FullConsideration"
                                                                    sprCG_Sheet1.Cells(37, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "DeductSec48"
                                                                    ' As in the short-term blocks, the four deductions
                                                                    ' are read by position into rows 39 to 42.
                                                                    sprCG_Sheet1.Cells(39, 6).Value = Val(subChldNodes.ChildNodes(0).InnerText)
                                                                    sprCG_Sheet1.Cells(40, 6).Value = Val(subChldNodes.ChildNodes(1).InnerText)
                                                                    sprCG_Sheet1.Cells(41, 6).Value = Val(subChldNodes.ChildNodes(2).InnerText)
                                                                    sprCG_Sheet1.Cells(42, 6).Value = Val(subChldNodes.ChildNodes(3).InnerText)
                                                                Case "BalanceCG"
                                                                    sprCG_Sheet1.Cells(43, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "ExemptionUs11_1A"
                                                                    sprCG_Sheet1.Cells(44, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "BalLTCGNo112"
                                                                    sprCG_Sheet1.Cells(45, 6).Value = Val(subChldNodes.InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' This block has no extra amounts: the consideration
                                            ' goes to row 47, the deductions to rows 49 to 52, and
                                            ' the balance to row 53.
                                            Case "OtherAssetProviso112"
                                                If childNodes.HasChildNodes Then
                                                    For k = 0 To childNodes.ChildNodes.Count - 1
                                                        subChldNodes = childNodes.ChildNodes(k)
                                                        If subChldNodes IsNot Nothing Then
                                                            strCheck = subChldNodes.Name.Replace(strVar, "")
                                                            Select Case strCheck
                                                                Case "FullConsideration"
                                                                    sprCG_Sheet1.Cells(47, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "DeductSec48"
                                                                    sprCG_Sheet1.Cells(49, 6).Value = Val(subChldNodes.ChildNodes(0).InnerText)
                                                                    sprCG_Sheet1.Cells(50, 6).Value = Val(subChldNodes.ChildNodes(1).InnerText)
                                                                    sprCG_Sheet1.Cells(51, 6).Value = Val(subChldNodes.ChildNodes(2).InnerText)
                                                                    sprCG_Sheet1.Cells(52, 6).Value = Val(subChldNodes.ChildNodes(3).InnerText)
                                                                Case "BalanceCG"
                                                                    sprCG_Sheet1.Cells(53, 6).Value = Val(subChldNodes.InnerText)
                                                                Case "ExemptionUs111A"
                                                                    ' Mirrors row 28: only the first exemption entry is
                                                                    ' read, as text into columns 5 and 6 of row 55.
                                                                    sprCG_Sheet1.Cells(55, 5).Text = subChldNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                                    sprCG_Sheet1.Cells(55, 6).Text = subChldNodes.ChildNodes(0).ChildNodes(1).InnerText
                                                                Case "BalLTCG112"
                                                                    sprCG_Sheet1.Cells(56, 6).Value = Val(subChldNodes.InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "TotalLTCG"
                                                ' The long-term total is copied as given into row
                                                ' 57, with no recomputation.
                                                sprCG_Sheet1.Cells(57, 6).Value = Val(childNodes.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncChargeableHeadCapGain"
                            ' Val returns a Double that is turned back into text for the box, so
                            ' "004500" shows as "4500" and "12.50" as "12.5".
                            txtTotalCG.Text = Val(childNodeLvl4.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class

' Two import routines on the frmITR3 form read parts of an XML return document and copy element
' values into spreadsheet cells, combo boxes and a text box on the form. Each one takes the
' document, a prefix string strVar and a namespace manager. The prefix is added in front of the
' element name in the XPath query, and it is removed from each child's Name before that name is
' matched. Both routines walk child elements through nested Select Case blocks and skip any
' element name they do not list. They run under On Error Resume Next, so a failing statement is
' passed over and the rest of the import goes on. ImportScheduleAL keeps running row counters so
' that repeated detail groups fill successive grid rows, and it adds rows to the grids as it goes.
Imports System.Xml
Imports Microsoft.Office.Interop
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the spouse-apportionment grid from one element. The query is "//" + strVar +
    ''' RootNodeName: with strVar "p:" and RootNodeName "Schedule5A" it becomes "//p:Schedule5A",
    ''' which matches the first such element anywhere in the document, resolved through nsmgr.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as an out-of-range cell, moves on to the next statement. A
        ' malformed document can therefore leave the grid partly filled and raise no error to the
        ' caller.
        On Error Resume Next
        Dim nodes As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        ' A missing element leaves the combo box and grid exactly as they were.
        If nodes Is Nothing Then
            Exit Sub
        End If
        ' The combo box is set to "Yes" only when the element has child nodes. An empty element
        ' that is present still leaves the combo box unchanged.
        If nodes.HasChildNodes Then
            cboSch5A.Text = "Yes"
            Dim subnode As XmlNode
            ' Loops by index over every child node, including text or comment nodes. Their names,
            ' such as "#text", match no case and are ignored.
            For n = 0 To nodes.ChildNodes.Count - 1
                subnode = nodes.ChildNodes(n)
                If subnode IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix, not only a leading one, so
                    ' "p:NameOfSpouse" with strVar "p:" becomes "NameOfSpouse" before matching.
                    Select Case subnode.Name.Replace(strVar, "")
                        Case "NameOfSpouse"
                            ' Spouse name goes to row 0 and spouse PAN to row 1, both in column 2.
                            ' Row 2 is not written by this routine.
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = subnode.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = subnode.InnerText
                        ' Each head-of-income element fills one grid row, and its four child
                        ' values always land in columns 2 to 5 in the same order. The rows are 3
                        ' for HPHeadIncome, 4 for BusHeadIncome, 5 for CapGainHeadIncome, 6 for
                        ' OtherSourcesHeadIncome and 7 for TotalHeadIncome. For example,
                        ' TDSApprndOfSpouse under CapGainHeadIncome ends up in Cells(5, 5).
                        Case "HPHeadIncome"
                            If subnode.HasChildNodes Then
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    Dim subnode1 As XmlNode = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                ' InnerText is copied as raw text, with no numeric
                                                ' parsing or validation at this point.
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = subnode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = subnode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = subnode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = subnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "BusHeadIncome"
                            If subnode.HasChildNodes Then
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    Dim subnode1 As XmlNode = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(4, 2).Text = subnode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 3).Text = subnode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(4, 4).Text = subnode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 5).Text = subnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "CapGainHeadIncome"
                            If subnode.HasChildNodes Then
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    Dim subnode1 As XmlNode = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = subnode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = subnode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = subnode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = subnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "OtherSourcesHeadIncome"
                            If subnode.HasChildNodes Then
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    Dim subnode1 As XmlNode = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = subnode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = subnode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = subnode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = subnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The totals row is taken from the XML as given and is not added up from
                        ' rows 3 to 6 here.
                        Case "TotalHeadIncome"
                            If subnode.HasChildNodes Then
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    Dim subnode1 As XmlNode = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = subnode1.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = subnode1.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = subnode1.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = subnode1.InnerText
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
    ''' Fills the immovable asset grid, the movable asset grid, the firm-interest grid and the
    ''' liability text box from the element "//" + strVar + "ScheduleAL". Only the fixed name
    ''' "ScheduleAL" is used in the query.
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim subnode As XmlNode
        ' RowNo is the next row of sprImmovableAsset_Sheet1 to write. ColNo is used as the row
        ' index into sprAOPDetails_Sheet1. Both start at 0 and only move forward while the import
        ' runs.
        Dim RowNo As Int16
        Dim ColNo As Int16
        ' Error handling starts after the declarations, so any error from the queries and cell
        ' writes below is skipped over.
        On Error Resume Next
        ' The same XPath query runs again for the loop bound and for each child fetched, so the
        ' ScheduleAL element is located anew on every pass.
        If XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAL", nsmgr).HasChildNodes Then
            For i = 0 To XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAL", nsmgr).ChildNodes.Count - 1
                subnode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAL", nsmgr).ChildNodes(i)
                If subnode IsNot Nothing Then
                    Select Case subnode.Name.Replace(strVar, "")
                        Case "ImmovableFlag"
                            ' Only the exact text "Y" shows "Yes". Any other value, including an
                            ' empty one, shows "No".
                            cboImmovableFlag.Text = If(subnode.InnerText = "Y", "Yes", "No")
                        Case "ImmovableDetails"
                            If subnode.HasChildNodes Then
                                Dim subnode1 As XmlNode
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    subnode1 = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "Description"
                                                ' The description is written to the current RowNo
                                                ' before any check grows the grid, so this write
                                                ' relies on a row already being there.
                                                sprImmovableAsset_Sheet1.Cells(RowNo, 0).Text = subnode1.InnerText
                                            Case "AddressAL"
                                                ' Once RowNo reaches the last row, one row is added
                                                ' so a spare row stays below the current entry. For
                                                ' example, with RowCount 3 and RowNo 2, the test 2
                                                ' >= 2 holds and RowCount becomes 4.
                                                If RowNo >= sprImmovableAsset_Sheet1.RowCount - 1 Then
                                                    sprImmovableAsset_Sheet1.RowCount += 1
                                                End If
                                                If subnode.HasChildNodes Then
                                                    Dim subnode11 As XmlNode
                                                    ' Address parts fill columns 1 to 8 of the current
                                                    ' row, in whatever order they appear inside
                                                    ' AddressAL.
                                                    For k = 0 To subnode1.ChildNodes.Count - 1
                                                        subnode11 = subnode1.ChildNodes(k)
                                                        If subnode11 IsNot Nothing Then
                                                            Select Case subnode11.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 1).Text = subnode11.InnerText
                                                                Case "ResidenceName"
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 2).Text = subnode11.InnerText
                                                                Case "RoadOrStreet"
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 3).Text = subnode11.InnerText
                                                                Case "LocalityOrArea"
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 4).Text = subnode11.InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 5).Text = subnode11.InnerText
                                                                Case "StateCode"
                                                                    ' The raw state code goes through DecodeState before
                                                                    ' it is displayed.
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 6).Text = DecodeState(subnode11.InnerText)
                                                                Case "CountryCode"
                                                                    ' The cell shows the country name, a hyphen and the
                                                                    ' trimmed code. For example, code " XX" is shown as
                                                                    ' the name from GetCountryName followed by "-XX".
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 7).Text = GetCountryName(subnode11.InnerText) & "-" & Trim(subnode11.InnerText)
                                                                Case "PinCode"
                                                                    sprImmovableAsset_Sheet1.Cells(RowNo, 8).Text = subnode11.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Amount closes one immovable entry: it writes column
                                            ' 9 and then advances RowNo. If an entry has no
                                            ' Amount, the next entry's fields overwrite the same
                                            ' row.
                                            Case "Amount"
                                                sprImmovableAsset_Sheet1.Cells(RowNo, 9).Text = subnode1.InnerText
                                                RowNo += 1
                                        End Select
                                    End If
                                Next

                            End If
                        ' Movable asset totals go to fixed rows of column 1. Jewellery, art and
                        ' vehicles use rows 1 to 3, and bank deposits, shares, insurance, loans
                        ' and cash use rows 5 to 9. Rows 0 and 4 are not written here.
                        Case "MovableAsset"
                            If subnode.HasChildNodes Then
                                Dim subnode1 As XmlNode
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    subnode1 = subnode.ChildNodes(j)
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "DepositsInBank"
                                                sprSchAlMobable_Sheet1.Cells(5, 1).Text = subnode1.InnerText
                                            Case "SharesAndSecurities"
                                                sprSchAlMobable_Sheet1.Cells(6, 1).Text = subnode1.InnerText
                                            Case "InsurancePolicies"
                                                sprSchAlMobable_Sheet1.Cells(7, 1).Text = subnode1.InnerText
                                            Case "LoansAndAdvancesGiven"
                                                sprSchAlMobable_Sheet1.Cells(8, 1).Text = subnode1.InnerText
                                            Case "CashInHand"
                                                sprSchAlMobable_Sheet1.Cells(9, 1).Text = subnode1.InnerText
                                            Case "JewelleryBullionEtc"
                                                sprSchAlMobable_Sheet1.Cells(1, 1).Text = subnode1.InnerText
                                            Case "ArchCollDrawPaintSulpArt"
                                                sprSchAlMobable_Sheet1.Cells(2, 1).Text = subnode1.InnerText
                                            Case "VehiclYachtsBoatsAircrafts"
                                                sprSchAlMobable_Sheet1.Cells(3, 1).Text = subnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Firm-interest entries fill one sprAOPDetails_Sheet1 row each, using the
                        ' same address columns shifted one to the right after the firm name and
                        ' PAN.
                        Case "InterestHeldInaAsset"
                            If subnode.HasChildNodes Then
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    Dim subnode1 As XmlNode = subnode.ChildNodes(j)
                                    ' The row-count check runs for every child element, before the
                                    ' null test, not once per entry. While ColNo is at or below
                                    ' NonEmptyRowCount, a row is added for each child, so the grid
                                    ' can gain several rows for a single entry.
                                    If ColNo <= sprAOPDetails_Sheet1.NonEmptyRowCount Then
                                        sprAOPDetails_Sheet1.RowCount += 1
                                    End If
                                    If subnode1 IsNot Nothing Then
                                        Select Case subnode1.Name.Replace(strVar, "")
                                            Case "NameOfFirm"
                                                sprAOPDetails_Sheet1.Cells(ColNo, 0).Text = subnode1.InnerText
                                            Case "AddressAL"
                                                If subnode.HasChildNodes Then
                                                    Dim subnode11 As XmlNode
                                                    For k = 0 To subnode1.ChildNodes.Count - 1
                                                        subnode11 = subnode1.ChildNodes(k)
                                                        If subnode11 IsNot Nothing Then
                                                            Select Case subnode11.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 2).Text = subnode11.InnerText
                                                                Case "ResidenceName"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 3).Text = subnode11.InnerText
                                                                Case "RoadOrStreet"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 4).Text = subnode11.InnerText
                                                                Case "LocalityOrArea"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 5).Text = subnode11.InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 6).Text = subnode11.InnerText
                                                                Case "StateCode"
                                                                    ' The state code is decoded the same way as for
                                                                    ' immovable assets. The country cell below uses the
                                                                    ' same name-hyphen-code format.
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 7).Text = DecodeState(subnode11.InnerText)
                                                                Case "CountryCode"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 8).Text = GetCountryName(subnode11.InnerText) & "-" & Trim(subnode11.InnerText)
                                                                Case "PinCode"
                                                                    sprAOPDetails_Sheet1.Cells(ColNo, 9).Text = subnode11.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' The PAN goes to column 1, between the firm name in
                                            ' column 0 and the address in columns 2 to 9.
                                            Case "PanOfFirm"
                                                sprAOPDetails_Sheet1.Cells(ColNo, 1).Text = subnode1.InnerText
                                            ' AssesseInvestment closes a firm entry: it writes
                                            ' column 10 and advances ColNo, so the next firm's
                                            ' fields go to the next row.
                                            Case "AssesseInvestment"
                                                sprAOPDetails_Sheet1.Cells(ColNo, 10).Text = subnode1.InnerText
                                                ColNo += 1
                                        End Select
                                    End If
                                Next
                            End If
                        ' The liability figure is copied as text straight into txtScheduleAL, with
                        ' no conversion.
                        Case "LiabilityInRelatAssets"
                            txtScheduleAL.Text = subnode.InnerText


                    End Select
                End If
            Next
        End If
    End Sub
End Class

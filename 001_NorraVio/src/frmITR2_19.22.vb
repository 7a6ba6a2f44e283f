' Fills an assets-and-liabilities schedule on the form from an XML return document. The method
' finds the schedule element by XPath, walks its children and dispatches on each child's local
' name after stripping the caller's prefix. Immovable property details go row by row into one
' grid, movable asset totals go into fixed cells of a second grid, and the liability figure goes
' into a text box. Each immovable row is closed by its Amount element, which advances a row
' counter that the description and address columns share.
Imports System.Xml

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the full inner text of the liability element.
    ''' </summary>
    Friend WithEvents txtScheduleAL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Grid with one row per immovable property; columns 0 to 9 hold description, address parts,
    ''' state, country, postal code and amount.
    ''' </summary>
    Friend WithEvents sprImmovableAsset_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Grid whose column 1 receives movable asset totals at fixed row positions.
    ''' </summary>
    Friend WithEvents sprSchAL17_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' strVar is the element prefix, such as "ITR2:", and nsmgr must map that prefix so the XPath
    ''' below resolves.
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' iTemp1 starts at 0 and is the immovable grid row being filled.
        Dim iTemp1, i As Int16, j As Integer
        ' A statement that raises an error is skipped, and execution carries on with the statement
        ' after it instead of leaving the method.
        On Error Resume Next
        ' With strVar "ITR2:" the query is "//ITR2:ScheduleAL", which matches the first such
        ' element anywhere in the document.
        If XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).HasChildNodes = True Then
            For i = 0 To XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes.Count - 1
                Dim xmlN As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes(i)
                If Not xmlN Is Nothing Then
                    ' Replace removes every occurrence of the prefix, so "ITR2:ImmovableDetails"
                    ' compares as "ImmovableDetails".
                    Select Case xmlN.Name.Replace(strVar, "")
                        Case "ImmovableDetails"
                            If xmlN.HasChildNodes = True Then
                                For j = 0 To xmlN.ChildNodes.Count - 1
                                    Dim xmlNN As XmlNode = xmlN.ChildNodes.Item(j)
                                    If Not xmlNN Is Nothing Then
                                        Select Case xmlNN.Name.Replace(strVar, "")
                                            Case "Description"
                                                ' Writes to the current row, which Amount has not
                                                ' yet advanced, so it pairs with the address and
                                                ' amount that follow.
                                                sprImmovableAsset_Sheet1.Cells(iTemp1, 0).Text = xmlNN.InnerText
                                            Case "AddressAL"
                                                ' Adds a row when the counter reaches the last row,
                                                ' keeping one spare row. For example, RowCount 1
                                                ' with iTemp1 0 becomes RowCount 2.
                                                If iTemp1 >= sprImmovableAsset_Sheet1.RowCount - 1 Then sprImmovableAsset_Sheet1.RowCount += 1
                                                If xmlN.HasChildNodes = True Then
                                                    Dim xmlNNN As XmlNode
                                                    Dim iCnt As Integer
                                                    ' Each address part maps to its own column, from 1
                                                    ' through 8.
                                                    For iCnt = 0 To xmlNN.ChildNodes.Count - 1
                                                        xmlNNN = xmlNN.ChildNodes.Item(iCnt)
                                                        If Not xmlNNN Is Nothing Then
                                                            Select Case xmlNNN.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 1).Text = xmlNNN.InnerText
                                                                Case "ResidenceName"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 2).Text = xmlNNN.InnerText
                                                                Case "RoadOrStreet"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 3).Text = xmlNNN.InnerText
                                                                Case "LocalityOrArea"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 4).Text = xmlNNN.InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 5).Text = xmlNNN.InnerText
                                                                Case "StateCode"
                                                                    ' The state code is converted to display text by
                                                                    ' DecodeState rather than copied raw.
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 6).Text = DecodeState(xmlNNN.InnerText)
                                                                Case "CountryCode"
                                                                    ' Code "91" gets a fixed label. Any other code is
                                                                    ' looked up by GetCountryName.
                                                                    If xmlNNN.InnerText = "91" Then
                                                                        sprImmovableAsset_Sheet1.Cells(iTemp1, 7).Text = "INDIA-91"
                                                                    Else
                                                                        sprImmovableAsset_Sheet1.Cells(iTemp1, 7).Text = GetCountryName(xmlNNN.InnerText)
                                                                    End If
                                                                ' PinCode and ZipCode share column 8, so whichever
                                                                ' element comes later in the address overwrites the
                                                                ' other.
                                                                Case "PinCode"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 8).Text = xmlNNN.InnerText
                                                                Case "ZipCode"
                                                                    sprImmovableAsset_Sheet1.Cells(iTemp1, 8).Text = xmlNNN.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Amount finishes a property. It fills column 9 and
                                            ' then moves the counter, so any element after it
                                            ' starts the next row.
                                            Case "Amount"
                                                sprImmovableAsset_Sheet1.Cells(iTemp1, 9).Text = xmlNN.InnerText
                                                iTemp1 += 1
                                        End Select
                                    End If
                                Next
                            End If

                        ' Rows are fixed by element name, not by element order. Jewellery, art and
                        ' vehicles go to rows 1 to 3, and deposits through cash go to rows 5 to 9.
                        ' Rows 0 and 4 are not written here.
                        Case "MovableAsset"
                            If xmlN.HasChildNodes = True Then
                                Dim xmlNN As XmlNode
                                Dim iCnt As Integer
                                For iCnt = 0 To xmlN.ChildNodes.Count - 1
                                    xmlNN = xmlN.ChildNodes.Item(iCnt)
                                    If Not xmlNN Is Nothing Then
                                        Select Case xmlNN.Name.Replace(strVar, "")
                                            Case "DepositsInBank"
                                                sprSchAL17_Sheet1.Cells(5, 1).Text = xmlNN.InnerText
                                            Case "SharesAndSecurities"
                                                sprSchAL17_Sheet1.Cells(6, 1).Text = xmlNN.InnerText
                                            Case "InsurancePolicies"
                                                sprSchAL17_Sheet1.Cells(7, 1).Text = xmlNN.InnerText
                                            Case "LoansAndAdvancesGiven"
                                                sprSchAL17_Sheet1.Cells(8, 1).Text = xmlNN.InnerText
                                            Case "CashInHand"
                                                sprSchAL17_Sheet1.Cells(9, 1).Text = xmlNN.InnerText
                                            Case "JewelleryBullionEtc"
                                                sprSchAL17_Sheet1.Cells(1, 1).Text = xmlNN.InnerText
                                            Case "ArchCollDrawPaintSulpArt"
                                                sprSchAL17_Sheet1.Cells(2, 1).Text = xmlNN.InnerText
                                            Case "VehiclYachtsBoatsAircrafts"
                                                sprSchAL17_Sheet1.Cells(3, 1).Text = xmlNN.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' InnerText joins the text of all descendants, so a nested element's text
                        ' would be appended into the box.
                        Case "LiabilityInRelatAssets"
                            txtScheduleAL.Text = xmlN.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

End Class

' Reads the ScheduleAL element of an ITR2 XML return and copies its values into this form's
' controls: a flag combo box, the immovable-asset grid, fixed cells of the movable-asset grid, and
' a liability text box. The method walks the schedule's children by name after removing the strVar
' prefix, so one set of name checks serves whatever prefix the caller's XPath and namespace
' manager use. Immovable properties are written one grid row at a time, with a row counter that
' advances only when an Amount element is met. Errors are suppressed, so a missing node or failing
' call is skipped rather than aborting the import.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Math
Imports FarPoint.Win.Spread
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This function imports Schedule AL of ITR2 from XML
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim xmlNodeName As String
        Dim xmlChildNode As XmlNode
        Dim xmlGrandChildNode As XmlNode
        ' row is the next row to fill in the immovable-asset sheet; it starts at 0 and carries
        ' across every ImmovableDetails element, so each property lands on its own row.
        Dim row As Short

        ' With errors resumed, a failing lookup, conversion or cell write moves on to the next
        ' statement instead of raising, and the import skips what it cannot read.
        On Error Resume Next

        ' The '//' XPath finds the first ScheduleAL anywhere in the document, and strVar is the
        ' same prefix that is stripped from each child name below.
        If XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).HasChildNodes Then
            For i = 0 To XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes().Count - 1
                xmlChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr).ChildNodes(i)
                If Not xmlChildNode Is Nothing Then
                    ' Names are matched after strVar is removed, so prefixed and bare element
                    ' names both match; names with no Case are ignored.
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        Case "ImmovableFlag"
                            ' Only the exact text Y gives Yes; any other value, including an empty
                            ' one, gives No.
                            cboImmovableFlag.Text = If(xmlChildNode.InnerText = "Y", "Yes", "No")
                        Case "ImmovableDetails"
                            If xmlChildNode.HasChildNodes Then
                                For j As Integer = 0 To xmlChildNode.ChildNodes().Count - 1
                                    xmlGrandChildNode = xmlChildNode.ChildNodes(j)
                                    If Not xmlGrandChildNode Is Nothing Then
                                        Select Case xmlGrandChildNode.Name.Replace(strVar, "")
                                            Case "Description"
                                                ' Description is written before any growth check, so
                                                ' it relies on the previous AddressAL having already
                                                ' added a spare row.
                                                sprImmovableAsset_Sheet1.Cells(row, 0).Text = xmlGrandChildNode.InnerText
                                            Case "AddressAL"
                                                ' Keeps one empty row beyond the current one: with
                                                ' RowCount 1 and row 0, 0 >= 0 adds a row, giving
                                                ' RowCount 2, so the next property's Description at
                                                ' row 1 has a target.
                                                If row >= sprImmovableAsset_Sheet1.RowCount - 1 Then
                                                    sprImmovableAsset_Sheet1.RowCount += 1
                                                End If

                                                If xmlChildNode.HasChildNodes Then
                                                    ' Each address part goes to its own column, 1 to 8,
                                                    ' of the current row.
                                                    For k As Integer = 0 To xmlGrandChildNode.ChildNodes().Count - 1
                                                        Dim xmlAddress As XmlNode = xmlGrandChildNode.ChildNodes(k)
                                                        If Not xmlAddress Is Nothing Then
                                                            Select Case xmlAddress.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 1).Text = xmlAddress.InnerText
                                                                Case "ResidenceName"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 2).Text = xmlAddress.InnerText
                                                                Case "RoadOrStreet"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 3).Text = xmlAddress.InnerText
                                                                Case "LocalityOrArea"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 4).Text = xmlAddress.InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 5).Text = xmlAddress.InnerText
                                                                Case "StateCode"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 6).Text = DecodeState(xmlAddress.InnerText)
                                                                Case "CountryCode"
                                                                    ' Code 91 is shown with the fixed label INDIA-91
                                                                    ' without a lookup; any other code is passed to
                                                                    ' GetCountryName.
                                                                    If xmlAddress.InnerText = "91" Then
                                                                        sprImmovableAsset_Sheet1.Cells(row, 7).Text = "INDIA-91"
                                                                    Else
                                                                        sprImmovableAsset_Sheet1.Cells(row, 7).Text = GetCountryName(xmlAddress.InnerText)
                                                                    End If
                                                                Case "PinCode"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 8).Text = xmlAddress.InnerText
                                                                ' PinCode and ZipCode share column 8, so if both are
                                                                ' present the one later in document order wins.
                                                                Case "ZipCode"
                                                                    sprImmovableAsset_Sheet1.Cells(row, 8).Text = xmlAddress.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            Case "Amount"
                                                ' Amount closes a property: its value fills column 9
                                                ' and row advances. Each property is therefore
                                                ' expected in the order Description, AddressAL,
                                                ' Amount, and any field after Amount goes to the
                                                ' next row.
                                                sprImmovableAsset_Sheet1.Cells(row, 9).Text = xmlGrandChildNode.InnerText
                                                row += 1
                                        End Select
                                    End If
                                Next
                            End If
                        Case "MovableAsset"
                            If xmlChildNode.HasChildNodes Then
                                For j As Integer = 0 To xmlChildNode.ChildNodes().Count - 1
                                    xmlGrandChildNode = xmlChildNode.ChildNodes(j)
                                    If Not xmlGrandChildNode Is Nothing Then
                                        ' Movable assets map to fixed rows of column 1: rows 1 to
                                        ' 3 take jewellery, art and vehicles, and rows 5 to 9 take
                                        ' deposits, shares, insurance, loans and cash. Rows 0 and
                                        ' 4 are not set here.
                                        Select Case xmlGrandChildNode.Name.Replace(strVar, "")
                                            Case "DepositsInBank"
                                                sprSchAL17_Sheet1.Cells(5, 1).Text = xmlGrandChildNode.InnerText
                                            Case "SharesAndSecurities"
                                                sprSchAL17_Sheet1.Cells(6, 1).Text = xmlGrandChildNode.InnerText
                                            Case "InsurancePolicies"
                                                sprSchAL17_Sheet1.Cells(7, 1).Text = xmlGrandChildNode.InnerText
                                            Case "LoansAndAdvancesGiven"
                                                sprSchAL17_Sheet1.Cells(8, 1).Text = xmlGrandChildNode.InnerText
                                            Case "CashInHand"
                                                sprSchAL17_Sheet1.Cells(9, 1).Text = xmlGrandChildNode.InnerText
                                            Case "JewelleryBullionEtc"
                                                sprSchAL17_Sheet1.Cells(1, 1).Text = xmlGrandChildNode.InnerText
                                            Case "ArchCollDrawPaintSulpArt"
                                                sprSchAL17_Sheet1.Cells(2, 1).Text = xmlGrandChildNode.InnerText
                                            Case "VehiclYachtsBoatsAircrafts"
                                                sprSchAL17_Sheet1.Cells(3, 1).Text = xmlGrandChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "LiabilityInRelatAssets"
                            ' InnerText joins the text of all descendants, so the whole liability
                            ' element's text goes into the text box.
                            txtScheduleAL.Text = xmlChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class

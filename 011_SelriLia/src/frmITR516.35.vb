' Loads two foreign-income schedules from the XML held in XmlDoc into the form's grid sheets and
' text boxes. Each routine finds its section anywhere in the document by a name prefixed with
' strVar and resolved through nsmgr. It then walks the section's children, strips strVar from each
' element name and picks the target cell or control with Select Case. XmlDoc, nsmgr and strVar
' must be set before either routine is called. The two routines write to different sheets and
' controls, so their relative order does not matter, and both run under On Error Resume Next.
Imports System.Data.OleDb
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out one group of rows per country in sprITR2SchdFSI_Sheet1. The house-property row
    ''' shares the row that already holds the country name, code and TIN. The business, capital-gain
    ''' and other-source rows each start a new row and repeat the country fields. TotalCountryWise
    ''' then moves to a fresh row, so the next country starts on its own row. For example, the first
    ''' country fills rows 0 to 3 and the second country begins at row 4.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014()
        ' These hold the current country's identity so that each later income row of the same
        ' country can copy it into columns 0 to 2.
        Dim _ForeignSourceCountryName As String, _ForeignSourceCountryCode As String, _ForeignSourceCountryTIN As String
        ' Any runtime error skips only the failing statement and carries on. A malformed entry can
        ' therefore leave some cells blank without stopping the import.
        On Error Resume Next
        ' The leading "//" searches the whole document, and only the first matching element is
        ' used.
        Dim ItrScheduleFsiAy2014_Node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ItrScheduleFsiAy2014", nsmgr)
        Dim countryNode As XmlNode
        Dim intRow As Integer = 0
        ' When the section is absent, the sheet is left exactly as it was.
        If ItrScheduleFsiAy2014_Node Is Nothing Then Exit Sub

        If ItrScheduleFsiAy2014_Node.HasChildNodes Then
            ' The row count is pre-sized from the number of top-level children only when there are
            ' more than three. Otherwise the current size is kept. Either way, the later per-row
            ' checks add one row whenever intRow reaches the end.
            If ItrScheduleFsiAy2014_Node.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = ItrScheduleFsiAy2014_Node.ChildNodes.Count
            End If
            For i As Integer = 0 To ItrScheduleFsiAy2014_Node.ChildNodes.Count - 1
                countryNode = ItrScheduleFsiAy2014_Node.ChildNodes(i)

                If Not countryNode Is Nothing Then
                    ' Only ScheduleFsiAy2014 children are processed. Any other sibling under the
                    ' section is ignored.
                    Select Case countryNode.Name.Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If countryNode.HasChildNodes Then
                                For j As Integer = 0 To countryNode.ChildNodes.Count - 1
                                    Dim childNodes As XmlNode = countryNode.ChildNodes(j)

                                    If Not childNodes Is Nothing Then
                                        Select Case childNodes.Name.Replace(strVar, "")
                                            ' Country fields are written to the current row before
                                            ' any income row for that country exists, so they land
                                            ' on the row that IncFromHP fills next.
                                            Case "CountryName" 'String
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = childNodes.InnerText
                                                _ForeignSourceCountryName = childNodes.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = childNodes.InnerText
                                                _ForeignSourceCountryCode = childNodes.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = childNodes.InnerText
                                                _ForeignSourceCountryTIN = childNodes.InnerText
                                            ' IncFromHP does not advance intRow, unlike the other
                                            ' income cases. This keeps house property on the same
                                            ' row as the country fields.
                                            Case "IncFromHP"
                                                ' Grows the sheet by one row when intRow has reached
                                                ' the current row count. One row is enough because
                                                ' intRow advances by at most one per element.
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "House Property"
                                                ' The first four children are read by position, not
                                                ' by name, into columns 4 to 7. Val keeps only the
                                                ' leading numeric part, so "1200abc" gives 1200 and
                                                ' non-numeric text gives 0.
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(childNodes.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(childNodes.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(childNodes.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(childNodes.ChildNodes(3).InnerText)
                                                ' XmlNodeList returns Nothing for an index past its
                                                ' end, so a missing fifth child clears column 8
                                                ' instead of leaving an older value.
                                                If Not childNodes.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = childNodes.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            ' Business income goes on the row after house
                                            ' property. The country fields are copied in because
                                            ' this row is new.
                                            Case "IncFromBusiness"
                                                ' intRow is incremented before the capacity check,
                                                ' so the check covers the row about to be written.
                                                intRow += 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1

                                                ' Uses the values remembered from the CountryName,
                                                ' CountryCode and TaxIdentificationNo elements. If
                                                ' those elements come after this one in the XML, the
                                                ' previous country's values are copied instead.
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = _ForeignSourceCountryName
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = _ForeignSourceCountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = _ForeignSourceCountryTIN

                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(childNodes.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(childNodes.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(childNodes.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(childNodes.ChildNodes(3).InnerText)
                                                If Not childNodes.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = childNodes.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            ' Same layout as the business row, on the next row,
                                            ' labelled Capital Gain.
                                            Case "IncCapGain"
                                                intRow += 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1

                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = _ForeignSourceCountryName
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = _ForeignSourceCountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = _ForeignSourceCountryTIN

                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(childNodes.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(childNodes.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(childNodes.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(childNodes.ChildNodes(3).InnerText)
                                                If Not childNodes.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = childNodes.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            ' Same layout again, labelled Other Sources. This is
                                            ' the last income row written for a country.
                                            Case "IncOthSrc"
                                                intRow += 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1

                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = _ForeignSourceCountryName
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = _ForeignSourceCountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = _ForeignSourceCountryTIN

                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(childNodes.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(childNodes.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(childNodes.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(childNodes.ChildNodes(3).InnerText)
                                                If Not childNodes.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = childNodes.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If

                                            ' No totals are written. The element only advances
                                            ' intRow, leaving an empty separator row and moving
                                            ' the next country's fields below it.
                                            Case "TotalCountryWise"
                                                intRow += 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1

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
    ''' Fills sprITR2SchdTR_Sheet1 with one row per ScheduleTR element and copies the section-level
    ''' totals into text boxes and the combo box. Each schedule cell takes the raw element text.
    ''' </summary>
    Private Sub ImportScheduleTR1()
        On Error Resume Next
        ' As in the FSI import, this searches the whole document for the first element with this
        ' prefixed name and exits without changes if none exists.
        Dim sche_node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        If sche_node Is Nothing Then Exit Sub
        If sche_node.HasChildNodes Then
            Dim schild_node As XmlNode
            Dim i_row As Integer = 0
            ' Schedule rows and total fields are mixed among the same children, so one pass
            ' handles both kinds.
            For i As Integer = 0 To sche_node.ChildNodes.Count - 1
                schild_node = sche_node.ChildNodes(i)
                If Not schild_node Is Nothing Then
                    Select Case schild_node.Name.Replace(strVar, "")
                        ' An empty ScheduleTR element neither adds a row nor advances i_row.
                        Case "ScheduleTR"
                            If schild_node.HasChildNodes Then
                                ' Adds at most one row, before any cell of the new entry is
                                ' written, because i_row grows by one per entry.
                                If i_row >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1
                                For at_Row As Integer = 0 To schild_node.ChildNodes.Count - 1
                                    Dim at_Node As XmlNode = schild_node.ChildNodes(at_Row)
                                    If Not at_Node Is Nothing Then
                                        Select Case at_Node.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(i_row, 0).Text = at_Node.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(i_row, 1).Text = at_Node.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(i_row, 2).Text = at_Node.InnerText
                                            ' Tax amounts are copied as text without Val, so
                                            ' non-numeric content appears unchanged in the grid.
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(i_row, 3).Text = at_Node.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(i_row, 4).Text = at_Node.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(i_row, 5).Text = at_Node.InnerText
                                        End Select
                                    End If
                                Next
                                ' The row advances only after all fields of this entry are placed.
                                ' Field order inside an entry therefore does not matter.
                                i_row += 1
                            End If
                        ' Val is used for this field, DTAA relief and the refund amount, but the
                        ' non-DTAA relief and assessment-year fields keep their raw text.
                        Case "TotalIncomeOutIndia"
                            txtTotTaxOnFSI.Text = Val(schild_node.InnerText)
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = Val(schild_node.InnerText)
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = schild_node.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' Assigns the flag text directly to cboTR.Text instead of choosing an
                            ' item by index.
                            cboTR.Text = schild_node.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = Val(schild_node.InnerText)
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = schild_node.InnerText
                    End Select
                End If
            Next
            ' Calls the sheet's change handler once after every row and total is loaded, passing
            ' the sheet as sender and Nothing as the event arguments. It runs only when the
            ' section had child nodes.
            sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, Nothing)
        End If

    End Sub

End Class

' Reads two sections of a loaded XML document into the form, one into a foreign-income grid and
' one into a tax-relief grid plus a set of total fields. Each routine finds its section with an
' XPath search for the first matching element anywhere in the document, using the caller's
' namespace manager. It then walks the children and matches each name after removing the strVar
' prefix, so the caller must pass the same prefix that the element names carry. Both routines run
' under On Error Resume Next, so a missing child or a failed cell write only skips that one
' statement, and the import carries on with whatever data it can read.
Imports Microsoft.Win32
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flattens each ScheduleFSIDtls element into grid rows, one row per income category, with
    ''' columns 0 to 2 holding country name, country code and tax identification number and column 3
    ''' holding a category label. Example: a detail holding CountryName, CountryCode,
    ''' TaxIdentificationNo, IncFromSal, IncFromHP and TotalCountryWise fills row 0 with the country
    ''' and Salary and row 1 with the same country and House Property. TotalCountryWise then moves
    ''' lCount to 2, so the next detail starts on a clean row.
    ''' </summary>
    Private Sub ImportScheduleFSI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' These hold the last country values read, so each later category row can repeat them.
        ' They are declared once for the whole method and never reset, so a detail that lacks one
        ' of these fields reuses the previous detail's value.
        Dim CouName, CouCode, taxidentityNo As String
        ' With this in force, an error such as reading InnerText from a category that has fewer
        ' than four children leaves that cell unchanged, and execution moves to the next
        ' statement.
        On Error Resume Next
        Dim ScheduleFSINode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim xNode As XmlNode
        ' Current grid row. The Salary category writes to this row without advancing it, and every
        ' other category advances it first.
        Dim lCount As Integer = 0
        If ScheduleFSINode Is Nothing Then Exit Sub
        If ScheduleFSINode.HasChildNodes Then
            ' Pre-sizes the grid only when the section has more than three children, and sets it
            ' to that child count. This can also shrink a grid that already had more rows. Below
            ' that size, rows are added one at a time as categories need them.
            If ScheduleFSINode.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = ScheduleFSINode.ChildNodes.Count
            End If
            For i As Integer = 0 To ScheduleFSINode.ChildNodes.Count - 1
                xNode = ScheduleFSINode.ChildNodes(i)
                If Not xNode Is Nothing Then
                    ' Children with any name other than ScheduleFSIDtls are skipped, so totals or
                    ' other siblings of the details are ignored here.
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "ScheduleFSIDtls"
                            If xNode.HasChildNodes Then
                                For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim xChildNode As XmlNode = xNode.ChildNodes(j)
                                    If Not xChildNode Is Nothing Then
                                        Select Case xChildNode.Name.Replace(strVar, "")
                                            ' Country fields go into whatever row lCount points at
                                            ' now. They are also remembered so that later category
                                            ' rows can copy them.
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 0).Text = xChildNode.InnerText
                                                CouName = xChildNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 1).Text = xChildNode.InnerText
                                                CouCode = xChildNode.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 2).Text = xChildNode.InnerText
                                                taxidentityNo = xChildNode.InnerText
                                            ' Salary shares the row with the country fields.
                                            ' Columns 4 to 8 come from the first five children by
                                            ' position, not by name, so the element order inside
                                            ' the category decides which column gets each value.
                                            Case "IncFromSal"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 3).Text = "Salary"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 4).Text = xChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 5).Text = xChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 6).Text = xChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 7).Text = xChildNode.ChildNodes(3).InnerText
                                                ' XmlNodeList returns Nothing for an index past its
                                                ' end, so a category with only four children gets an
                                                ' empty column 8 rather than raising an error.
                                                If Not xChildNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = xChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = ""
                                                End If
                                            ' When a detail has no IncFromSal, the row holding its
                                            ' country fields is left with no category, and this
                                            ' row below it gets the country repeated.
                                            Case "IncFromHP"
                                                lCount = lCount + 1
                                                ' Adds exactly one row when the advanced index
                                                ' reaches the current row count, which keeps the
                                                ' Cells write below inside the grid.
                                                If lCount >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 0).Text = CouName
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 1).Text = CouCode
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 2).Text = taxidentityNo
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 3).Text = "House Property"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 4).Text = xChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 5).Text = xChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 6).Text = xChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 7).Text = xChildNode.ChildNodes(3).InnerText
                                                If Not xChildNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = xChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = ""
                                                End If
                                            ' Same layout as the other non-salary categories; only
                                            ' the label in column 3 differs.
                                            Case "IncFromBusiness"
                                                lCount = lCount + 1
                                                If lCount >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 0).Text = CouName
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 1).Text = CouCode
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 2).Text = taxidentityNo
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 4).Text = xChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 5).Text = xChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 6).Text = xChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 7).Text = xChildNode.ChildNodes(3).InnerText
                                                If Not xChildNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = xChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = ""
                                                End If
                                            ' Capital gains rows follow the same positional
                                            ' mapping of the first five children into columns 4 to
                                            ' 8.
                                            Case "IncCapGain"
                                                lCount = lCount + 1
                                                If lCount >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 0).Text = CouName
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 1).Text = CouCode
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 2).Text = taxidentityNo
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 4).Text = xChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 5).Text = xChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 6).Text = xChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 7).Text = xChildNode.ChildNodes(3).InnerText
                                                If Not xChildNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = xChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = ""
                                                End If
                                            ' Other-sources rows use the same advance, grow and
                                            ' copy steps as the categories above.
                                            Case "IncOthSrc"
                                                lCount = lCount + 1
                                                If lCount >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 0).Text = CouName
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 1).Text = CouCode
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 2).Text = taxidentityNo
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 4).Text = xChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 5).Text = xChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 6).Text = xChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(lCount, 7).Text = xChildNode.ChildNodes(3).InnerText
                                                If Not xChildNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = xChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(lCount, 8).Text = ""
                                                End If
                                            ' Writes no values and only advances the row. If a
                                            ' detail lacks this element, the next detail's country
                                            ' fields and Salary overwrite the last category row of
                                            ' the previous detail.
                                            Case "TotalCountryWise" '' total IncFrom All Sources
                                                lCount = lCount + 1
                                                If lCount >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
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
    ''' Writes one grid row per ScheduleTR element, mapping country, tax identification number, tax
    ''' paid, relief and the claimed section into columns 0 to 5. Sibling total and flag elements go
    ''' into separate text boxes and a combo box on the form.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' As in the foreign-income import, an error skips only the statement that failed, and the
        ' rest of the section is still read.
        On Error Resume Next
        Dim ScheduleTRNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ScheduleTRNode Is Nothing Then Exit Sub
        If ScheduleTRNode.HasChildNodes Then

            Dim xNode As XmlNode
            ' Next row to fill. Unlike ImportScheduleFSI, nothing pre-sizes the grid here; rows
            ' are added only as they are needed.
            Dim lCount As Integer = 0
            For i As Integer = 0 To ScheduleTRNode.ChildNodes.Count - 1
                xNode = ScheduleTRNode.ChildNodes(i)
                If Not xNode Is Nothing Then
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If xNode.HasChildNodes Then
                                ' Grows the grid by one row before the first write, so a
                                ' ScheduleTR element beyond the designed rows still has a row to
                                ' land in.
                                If lCount >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim xChildNode As XmlNode = xNode.ChildNodes(j)
                                    If Not xChildNode Is Nothing Then
                                        ' Fields are matched by name, so the child order inside
                                        ' ScheduleTR does not matter here, unlike the positional
                                        ' category values in the foreign-income import. Unmatched
                                        ' names are ignored.
                                        Select Case xChildNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(lCount, 0).Text = xChildNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(lCount, 1).Text = xChildNode.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(lCount, 2).Text = xChildNode.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(lCount, 3).Text = xChildNode.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(lCount, 4).Text = xChildNode.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(lCount, 5).Text = xChildNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Advancing after the loop gives each ScheduleTR element with
                                ' children exactly one row. A childless element takes no row.
                                lCount = lCount + 1
                            End If
                        ' Totals are copied as raw InnerText with no number check. If an element
                        ' name repeats, the last occurrence wins.
                        Case "TotalTaxPaidOutsideIndia"
                            txtTotTaxOnFSI.Text = xNode.InnerText
                        Case "TotalTaxReliefOutsideIndia"
                            txtTxReliefUS90A.Text = xNode.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = xNode.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = xNode.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The flag is assigned to the combo box as plain text rather than
                            ' chosen by index.
                            cboTR.Text = xNode.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = xNode.InnerText
                        ' As with the other totals, this is the element's full inner text,
                        ' including the text of any nested children.
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = xNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

End Class

' Copies two foreign-income schedules from a loaded XML return into the form's spreadsheet grids
' and text boxes. Both methods find their root element with an XPath descendant search built from
' the prefix in strVar plus RootNodeName, resolved through nsmgr. They compare element names only
' after removing that prefix, so the same code serves prefixed and unprefixed documents. They
' share no state except the form controls they write. The caller must have loaded XmlDoc and
' registered the prefix in nsmgr first.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports DITServices
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.Data.SqlClient
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Import ITR3 ScheduleFSI"
    ''' <summary>
    ''' Lays out each country block as several grid rows, one per income head, each carrying country
    ''' name, code and tax identification number in columns 0 to 2. The head label goes in column 3
    ''' and the block's first five child values in columns 4 to 8.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' Any runtime error moves on to the next statement. A missing or malformed element
        ' therefore leaves that cell unchanged and the import carries on, with no error reported
        ' to the caller.
        On Error Resume Next
        ' The leading "//" matches the root element at any depth. Only the first match in document
        ' order is used.
        Dim CcNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim SlrNode As Xml.XmlNode
        ' Holds the last country name, code and identification number read. Every row after the
        ' salary row repeats these values, because those rows' XML holds only amounts.
        Dim celyr As String, celctry As String, celctCode As String
        ' Row cursor shared by all country blocks. It is never reset between blocks, so each block
        ' continues below the previous one.
        Dim iRow As Integer = 0
        ' With no matching root, the grid is left exactly as it was.
        If CcNode Is Nothing Then Exit Sub
        If CcNode.HasChildNodes Then
            ' Initial sizing uses the count of all direct children of the root. A root with three
            ' or fewer children keeps the grid's current row count, which then grows one row at a
            ' time below.
            If CcNode.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = CcNode.ChildNodes.Count
            End If
            For Each SlrNode In CcNode.ChildNodes
                If Not (SlrNode Is Nothing) Then
                    ' Only children named ScheduleFsiAy2014 (after prefix removal) are imported.
                    ' Any other sibling under the root is ignored.
                    Select Case SlrNode.Name.Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If SlrNode.HasChildNodes Then
                                For Each XmlChildNode As Xml.XmlNode In SlrNode.ChildNodes
                                    If Not (XmlChildNode Is Nothing) Then
                                        ' Child order matters. The identification elements must
                                        ' come before the income heads so that the carried country
                                        ' values are set when the later rows copy them.
                                        Select Case XmlChildNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = XmlChildNode.InnerText
                                                ' Written to the current row, which the salary row
                                                ' also uses, so the salary row gets its country
                                                ' columns directly. The later heads copy them from
                                                ' the saved variables.
                                                celctry = XmlChildNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = XmlChildNode.InnerText
                                                celctCode = XmlChildNode.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = XmlChildNode.InnerText
                                                celyr = XmlChildNode.InnerText
                                            ' Salary is the only head that does not advance the
                                            ' cursor, so it shares a row with the country's
                                            ' identification cells.
                                            Case "IncFromSal"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Salary"
                                                ' Columns 4 to 7 take the first four child elements
                                                ' by position, not by name. The element order in the
                                                ' XML decides which amount lands in which column.
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = XmlChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = XmlChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = XmlChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = XmlChildNode.ChildNodes(3).InnerText
                                                ' A node list returns Nothing for an index past its
                                                ' end, so this test lets a head with only four
                                                ' children blank column 8 instead of keeping old
                                                ' text.
                                                If Not (XmlChildNode.ChildNodes(4) Is Nothing) Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XmlChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                                End If
                                            ' Each non-salary head starts a new row. Trace for a
                                            ' block with all five heads, starting at iRow 0:
                                            ' salary 0, house property 1, business 2, capital gain
                                            ' 3, other sources 4.
                                            Case "IncFromHP"
                                                iRow += 1
                                                ' Grows the grid by exactly one row when the cursor
                                                ' passes the end. One row is always enough because
                                                ' the cursor moves by one at a time.
                                                If (iRow >= sprITR2SchdFSI_Sheet1.RowCount) Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                ' Repeats the carried identification values. If a
                                                ' country block has no identification elements,
                                                ' these hold the previous block's values.
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = celctry
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = celctCode
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = celyr
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "House Property"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = XmlChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = XmlChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = XmlChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = XmlChildNode.ChildNodes(3).InnerText
                                                If Not (XmlChildNode.ChildNodes(4) Is Nothing) Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XmlChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                                End If
                                            ' Same row pattern as house property, labelled as
                                            ' business income.
                                            Case "IncFromBusiness"
                                                iRow += 1
                                                If (iRow >= sprITR2SchdFSI_Sheet1.RowCount) Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = celctry
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = celctCode
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = celyr
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = XmlChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = XmlChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = XmlChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = XmlChildNode.ChildNodes(3).InnerText
                                                If Not (XmlChildNode.ChildNodes(4) Is Nothing) Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XmlChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                                End If
                                            ' Same row pattern, labelled as capital gain.
                                            Case "IncCapGain"
                                                iRow += 1
                                                If (iRow >= sprITR2SchdFSI_Sheet1.RowCount) Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = celctry
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = celctCode
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = celyr
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = XmlChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = XmlChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = XmlChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = XmlChildNode.ChildNodes(3).InnerText
                                                If Not (XmlChildNode.ChildNodes(4) Is Nothing) Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XmlChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                                End If
                                            ' Same row pattern, labelled as other-source income.
                                            Case "IncOthSrc"
                                                iRow += 1
                                                If (iRow >= sprITR2SchdFSI_Sheet1.RowCount) Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 0).Text = celctry
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 1).Text = celctCode
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 2).Text = celyr
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 4).Text = XmlChildNode.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 5).Text = XmlChildNode.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 6).Text = XmlChildNode.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(iRow, 7).Text = XmlChildNode.ChildNodes(3).InnerText
                                                If Not (XmlChildNode.ChildNodes(4) Is Nothing) Then
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = XmlChildNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(iRow, 8).Text = ""
                                                End If
                                            ' Writes no cells. It only moves the cursor so the
                                            ' next country starts on a fresh row. In the trace
                                            ' above, iRow becomes 5 and the next block's
                                            ' identification and salary cells fill row 5.
                                            Case "TotalCountryWise"
                                                iRow += 1
                                                If (iRow >= sprITR2SchdFSI_Sheet1.RowCount) Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                        End Select
                                    End If
                                Next XmlChildNode
                            End If
                    End Select
                End If
            Next SlrNode
        End If
    End Sub
#End Region
#Region "Import ITR3 ScheduleTR"
    ''' <summary>
    ''' Fills one grid row per ScheduleTR element with tax paid and relief figures. Summary amounts
    ''' and the outside-India flag found as direct children of the same root go into separate text
    ''' boxes and the combo box.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' Errors are skipped here in the same way, so a bad value leaves its control unchanged.
        On Error Resume Next
        Dim CcNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim SlrNode As Xml.XmlNode
        If CcNode Is Nothing Then Exit Sub
        If CcNode.HasChildNodes Then
            ' The row cursor is local to this call. Rows are written from 0 on each import, and
            ' rows beyond those written keep their previous contents.
            Dim iRow As Integer = 0
            For Each SlrNode In CcNode.ChildNodes
                If Not (SlrNode Is Nothing) Then
                    ' Both the repeating ScheduleTR rows and the single summary values are direct
                    ' children of the root, so one loop handles both, in whatever order they
                    ' appear.
                    Select Case SlrNode.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If SlrNode.HasChildNodes Then
                                ' Adds a row only when the cursor is at the end. Row 0 must
                                ' already exist, or become one through this check, before its
                                ' cells are written.
                                If (iRow >= sprITR2SchdTR_Sheet1.RowCount) Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                ' Columns are matched by element name, so the order of children
                                ' inside a ScheduleTR element does not matter. Unknown children
                                ' are ignored.
                                For Each XmlChildNode As Xml.XmlNode In SlrNode.ChildNodes
                                    If Not (XmlChildNode Is Nothing) Then
                                        Select Case XmlChildNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(iRow, 0).Text = XmlChildNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(iRow, 1).Text = XmlChildNode.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(iRow, 2).Text = XmlChildNode.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(iRow, 3).Text = XmlChildNode.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(iRow, 4).Text = XmlChildNode.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(iRow, 5).Text = XmlChildNode.InnerText
                                        End Select
                                    End If
                                Next XmlChildNode
                                ' Advances only after a ScheduleTR that has children. An empty
                                ' ScheduleTR element uses no row.
                                iRow += 1
                            End If
                        ' Summary values take the element's whole inner text. If one appears more
                        ' than once, the last occurrence wins.
                        Case "TotalTaxPaidOutsideIndia"
                            txtTotTaxOnFSI.Text = SlrNode.InnerText
                        Case "TotalTaxReliefOutsideIndia"
                            txtTxReliefUS90A.Text = SlrNode.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = SlrNode.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = SlrNode.InnerText
                        ' Sets the combo box's text directly, so a value that is not among its
                        ' items is still shown as typed in the XML.
                        Case "TaxPaidOutsideIndFlg"
                            cboTR.Text = SlrNode.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = SlrNode.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = SlrNode.InnerText
                    End Select
                End If
            Next SlrNode
        End If
    End Sub
#End Region
End Class

' Reads two schedules from a loaded XML return document into this form's grids and text boxes.
' Each importer finds its root element with an XPath search for the prefix string `strVar` joined
' to `RootNodeName`. It then walks the children, strips that prefix from each element name and
' matches the rest against fixed names. The foreign-income importer spreads each country block
' over several grid rows, one per income head. The relief importer writes one row per country
' element and sends the summary fields to separate controls. Both run under On Error Resume Next,
' so a failing statement is skipped and the import carries on with the next one.
Imports System.Xml

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "Schedule FSI"
    ''' <summary>
    ''' Fills the foreign-income grid, using `I` as the current row. Country name, code and TIN go
    ''' into row `I`, and so does a salary head. Each later head first moves to a new row and copies
    ''' the saved country fields into it. `TotalCountryWise` only advances the row so the next
    ''' country starts fresh. Example: a block with CountryName, IncFromSal, IncFromHP and
    ''' TotalCountryWise fills row 0 with country and salary, row 1 with country and house property,
    ''' and leaves `I` at 2.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim strCountryName As String
        Dim strCountryCode As String
        Dim strTaxIdentificationNo As String
        Dim I As Integer
        Dim SchdFsiCtrlList As XmlNode
        Dim SchdFsiNode As XmlNode
        On Error Resume Next
        ' The leading "//" matches the root element at any depth. Because `strVar` is joined
        ' directly to the root name, it must carry any separator the element names use.
        SchdFsiCtrlList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        I = 0
        ' Without this exit, a missing root would leave every later statement to fail silently one
        ' by one.
        If SchdFsiCtrlList Is Nothing Then Exit Sub
        If SchdFsiCtrlList.HasChildNodes Then
            ' The root's child count is only a first estimate of the rows needed. Small counts
            ' keep the sheet's existing row count, and the head cases below add rows one at a time
            ' as `I` passes the end.
            If SchdFsiCtrlList.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = SchdFsiCtrlList.ChildNodes.Count
            End If
            For k = 0 To SchdFsiCtrlList.ChildNodes.Count - 1
                SchdFsiNode = SchdFsiCtrlList.ChildNodes(k)
                If SchdFsiNode Is Nothing Then Continue For

                ' Replace removes `strVar` wherever it occurs in the name, not only at the start.
                ' Only `ScheduleFsiAy2014` children are processed; any other child of the root is
                ' ignored.
                Select Case SchdFsiNode.Name.Replace(strVar, "")
                    Case "ScheduleFsiAy2014"
                        If SchdFsiNode.HasChildNodes Then
                            For l = 0 To SchdFsiNode.ChildNodes.Count - 1
                                Dim GrSchdCtrlNode As XmlNode = SchdFsiNode.ChildNodes(l)
                                If GrSchdCtrlNode Is Nothing Then Continue For

                                Select Case GrSchdCtrlNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        ' Column layout is 0 country name, 1 country code, 2 TIN,
                                        ' 3 income-head label, 4 to 8 the head's values.
                                        sprITR2SchdFSI_Sheet1.Cells(I, 0).Text = GrSchdCtrlNode.InnerText
                                        ' The saved country values are copied onto every later
                                        ' head row. They are not reset between country blocks, so
                                        ' they keep a value until a later element overwrites it.
                                        strCountryName = GrSchdCtrlNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 1).Text = GrSchdCtrlNode.InnerText
                                        strCountryCode = GrSchdCtrlNode.InnerText
                                    Case "TaxIdentificationNo"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 2).Text = GrSchdCtrlNode.InnerText
                                        strTaxIdentificationNo = GrSchdCtrlNode.InnerText

                                    Case "IncFromSal"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 3).Text = "Salary"
                                        ' Values are taken by position, not by element name, so
                                        ' the children's order decides which column each lands in.
                                        ' If a head has fewer than four children, the missing
                                        ' index returns Nothing and reading InnerText fails. That
                                        ' cell is then skipped by the error handler.
                                        sprITR2SchdFSI_Sheet1.Cells(I, 4).Text = GrSchdCtrlNode.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 5).Text = GrSchdCtrlNode.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 6).Text = GrSchdCtrlNode.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 7).Text = GrSchdCtrlNode.ChildNodes(3).InnerText
                                        ' The fifth child is optional, and the XmlNodeList indexer
                                        ' returns Nothing for an index past the end. A four-child
                                        ' head therefore gets an empty last column instead of
                                        ' keeping whatever text was there before.
                                        If GrSchdCtrlNode.ChildNodes(4) IsNot Nothing Then
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = GrSchdCtrlNode.ChildNodes(4).InnerText
                                        Else
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = ""
                                        End If
                                    Case "IncFromHP"
                                        ' Moving to the next row before writing keeps the salary
                                        ' row for the country's own fields. Example: with `I` at 0
                                        ' after salary, house property goes to row 1. If the sheet
                                        ' has only one row, it grows to two first.
                                        I = I + 1
                                        If I >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                        sprITR2SchdFSI_Sheet1.Cells(I, 0).Text = strCountryName
                                        sprITR2SchdFSI_Sheet1.Cells(I, 1).Text = strCountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(I, 2).Text = strTaxIdentificationNo
                                        ' The head label in column 3 is fixed text chosen by the
                                        ' element name; the XML does not supply it.
                                        sprITR2SchdFSI_Sheet1.Cells(I, 3).Text = "House Property"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 4).Text = GrSchdCtrlNode.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 5).Text = GrSchdCtrlNode.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 6).Text = GrSchdCtrlNode.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 7).Text = GrSchdCtrlNode.ChildNodes(3).InnerText
                                        If GrSchdCtrlNode.ChildNodes(4) IsNot Nothing Then
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = GrSchdCtrlNode.ChildNodes(4).InnerText
                                        Else
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = ""
                                        End If
                                    Case "IncFromBusiness"
                                        ' Same row-advance-and-copy pattern as house property,
                                        ' with its own label.
                                        I = I + 1
                                        If I >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                        sprITR2SchdFSI_Sheet1.Cells(I, 0).Text = strCountryName
                                        sprITR2SchdFSI_Sheet1.Cells(I, 1).Text = strCountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(I, 2).Text = strTaxIdentificationNo
                                        sprITR2SchdFSI_Sheet1.Cells(I, 3).Text = "Business or Profession"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 4).Text = GrSchdCtrlNode.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 5).Text = GrSchdCtrlNode.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 6).Text = GrSchdCtrlNode.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 7).Text = GrSchdCtrlNode.ChildNodes(3).InnerText
                                        If GrSchdCtrlNode.ChildNodes(4) IsNot Nothing Then
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = GrSchdCtrlNode.ChildNodes(4).InnerText
                                        Else
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = ""
                                        End If
                                    Case "IncCapGain"
                                        ' Capital gains follow the same positional layout, columns
                                        ' 4 to 8.
                                        I = I + 1
                                        If I >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                        sprITR2SchdFSI_Sheet1.Cells(I, 0).Text = strCountryName
                                        sprITR2SchdFSI_Sheet1.Cells(I, 1).Text = strCountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(I, 2).Text = strTaxIdentificationNo
                                        sprITR2SchdFSI_Sheet1.Cells(I, 3).Text = "Capital Gain"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 4).Text = GrSchdCtrlNode.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 5).Text = GrSchdCtrlNode.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 6).Text = GrSchdCtrlNode.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 7).Text = GrSchdCtrlNode.ChildNodes(3).InnerText
                                        If GrSchdCtrlNode.ChildNodes(4) IsNot Nothing Then
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = GrSchdCtrlNode.ChildNodes(4).InnerText
                                        Else
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = ""
                                        End If
                                    Case "IncOthSrc"
                                        ' Other-source income follows the same layout.
                                        I = I + 1
                                        If I >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                        sprITR2SchdFSI_Sheet1.Cells(I, 0).Text = strCountryName
                                        sprITR2SchdFSI_Sheet1.Cells(I, 1).Text = strCountryCode
                                        sprITR2SchdFSI_Sheet1.Cells(I, 2).Text = strTaxIdentificationNo
                                        sprITR2SchdFSI_Sheet1.Cells(I, 3).Text = "Other Sources"
                                        sprITR2SchdFSI_Sheet1.Cells(I, 4).Text = GrSchdCtrlNode.ChildNodes(0).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 5).Text = GrSchdCtrlNode.ChildNodes(1).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 6).Text = GrSchdCtrlNode.ChildNodes(2).InnerText
                                        sprITR2SchdFSI_Sheet1.Cells(I, 7).Text = GrSchdCtrlNode.ChildNodes(3).InnerText
                                        If GrSchdCtrlNode.ChildNodes(4) IsNot Nothing Then
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = GrSchdCtrlNode.ChildNodes(4).InnerText
                                        Else
                                            sprITR2SchdFSI_Sheet1.Cells(I, 8).Text = ""
                                        End If
                                    ' The total element's own values are never read. It only
                                    ' advances the row, so the next country's name, code and TIN
                                    ' land on an unused row. If a block has no total, the next
                                    ' country's fields overwrite the last head row's columns 0 to
                                    ' 2.
                                    Case "TotalCountryWise"
                                        I = I + 1
                                        If I >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                End Select

                            Next
                        End If
                End Select
            Next
        End If
    End Sub

#End Region

#Region "Schedule TR"
    ''' <summary>
    ''' Fills the tax-relief grid. `ScheduleTRCount` is the next free row, and each repeated
    ''' `ScheduleTR` child fills one row. The summary elements that sit beside those children at the
    ''' same level are written straight into the form's text boxes and combo box.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ScheduleTR As XmlNode
        On Error Resume Next
        ScheduleTR = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim SchdTRNode As XmlNode
        If ScheduleTR Is Nothing Then Exit Sub
        ' The row counter starts at the top of the sheet, so rows already present are overwritten
        ' from row 0 down.
        Dim ScheduleTRCount As Integer = 0
        If ScheduleTR.HasChildNodes Then
            For j = 0 To ScheduleTR.ChildNodes.Count - 1
                SchdTRNode = ScheduleTR.ChildNodes(j)
                If SchdTRNode Is Nothing Then Continue For
                Select Case SchdTRNode.Name.Replace(strVar, "")
                    Case "ScheduleTR"
                        If SchdTRNode.HasChildNodes Then
                            ' The row must exist before the inner loop writes cells into it, so
                            ' the sheet grows by one only when the counter has reached its current
                            ' row count.
                            If ScheduleTRCount >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1
                            For k = 0 To SchdTRNode.ChildNodes.Count - 1
                                Dim SchdTRCtrlNode As XmlNode = SchdTRNode.ChildNodes(k)
                                If SchdTRCtrlNode Is Nothing Then Continue For
                                ' Matching by name rather than position lets these fields come in
                                ' any order. Unknown names are ignored, and a field missing from
                                ' the element leaves that cell as it was.
                                Select Case SchdTRCtrlNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchdTR_Sheet1.Cells(ScheduleTRCount, 0).Text = SchdTRCtrlNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchdTR_Sheet1.Cells(ScheduleTRCount, 1).Text = SchdTRCtrlNode.InnerText
                                    Case "TaxIdentificationNo"
                                        sprITR2SchdTR_Sheet1.Cells(ScheduleTRCount, 2).Text = SchdTRCtrlNode.InnerText
                                    Case "TaxPaidOutsideIndia"
                                        sprITR2SchdTR_Sheet1.Cells(ScheduleTRCount, 3).Text = SchdTRCtrlNode.InnerText
                                    Case "TaxReliefOutsideIndia"
                                        sprITR2SchdTR_Sheet1.Cells(ScheduleTRCount, 4).Text = SchdTRCtrlNode.InnerText
                                    Case "ReliefClaimedUsSection"
                                        sprITR2SchdTR_Sheet1.Cells(ScheduleTRCount, 5).Text = SchdTRCtrlNode.InnerText
                                End Select
                            Next
                            ' The counter advances only after an element that had children, so an
                            ' empty `ScheduleTR` uses no row. Example: children "ScheduleTR,
                            ' ScheduleTR, TotalTaxPaidOutsideIndia" fill rows 0 and 1 and leave
                            ' the counter at 2.
                            ScheduleTRCount += 1
                        End If
                    ' The total is copied as raw text; it is not recomputed from the grid rows
                    ' above.
                    Case "TotalTaxPaidOutsideIndia"
                        txtTotTaxOnFSI.Text = SchdTRNode.InnerText
                    Case "TaxReliefOutsideIndiaDTAA"
                        txtTotIncDTAAppl.Text = SchdTRNode.InnerText
                    Case "TaxReliefOutsideIndiaNotDTAA"
                        txtTotIncDTANotAppl.Text = SchdTRNode.InnerText
                    ' The flag's raw text is assigned to the combo box's Text as it appears in the
                    ' document.
                    Case "TaxPaidOutsideIndFlg"
                        cboTR.Text = SchdTRNode.InnerText
                    Case "AmtTaxRefunded"
                        txtTotalTaxRefund.Text = SchdTRNode.InnerText
                    ' The remaining summary fields also go straight to their text boxes. If one
                    ' appears more than once, the last occurrence wins.
                    Case "AssmtYrTaxRelief"
                        txtTaxReliefAY.Text = SchdTRNode.InnerText
                End Select
            Next
        End If
    End Sub

#End Region

End Class

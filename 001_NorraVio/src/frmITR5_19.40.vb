' Copies two foreign-income schedules from the form's loaded XML return into spreadsheet grids and
' text boxes, using the shared XmlDoc, namespace manager nsmgr and element prefix strVar.
' ImportScheduleFSI turns each country detail block into one grid row per income head, and carries
' the country name, code and tax number forward onto the later rows. ImportScheduleTR1 writes one
' grid row per relief entry and fills summary boxes from sibling elements. It then calls the
' grid's change handler once so that dependent values are worked out again. Both methods run under
' On Error Resume Next, so a failing statement is skipped and the import carries on.
Imports FarPoint.Win.Spread

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "Schedule-FSI imports"

    ''' <summary>
    ''' Fills sprITR2SchdFSI_Sheet1 from ScheduleFSI, with columns 0–2 for country name, code and
    ''' tax number, column 3 for the income head label and columns 4–8 for the head's values. The
    ''' intRow counter advances as heads are read, not once per element.
    ''' </summary>
    Private Sub ImportScheduleFSI()

        ' These hold the last country fields seen, so the business, capital gain and other source
        ' rows can repeat them. They keep their values from one detail block to the next.
        Dim strCounterpartyCtryName, strCounterpartyCtryCode, strTaxPayerIdentifcationNo As String
        ' Any error, such as reading InnerText from a missing child of an income head, skips just
        ' that statement. The cell is left as it was and the loop goes on.
        On Error Resume Next

        ' The "//" path finds the first ScheduleFSI element anywhere in the document, and nsmgr
        ' resolves the strVar prefix.
        Dim Node As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFSI", nsmgr)
        Dim Node1 As System.Xml.XmlNode
        Dim intRow As Integer = 0
        If Node Is Nothing Then
            Exit Sub
        End If
        If Node.HasChildNodes Then
            ' The grid is resized to the number of child elements only when there are more than
            ' three. One row per element is too few when a block has several heads, so the
            ' per-head checks below add rows one at a time as needed.
            If Node.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = Node.ChildNodes.Count
            End If
            For count = 0 To Node.ChildNodes.Count - 1
                Node1 = Node.ChildNodes(count)
                If Node1 IsNot Nothing Then
                    ' Removing strVar from the element name lets the cases match bare names.
                    ' Replace removes every occurrence, not only a leading one.
                    Select Case Node1.Name.Replace(strVar, "")
                        ' Only detail blocks are read, and any other child of ScheduleFSI is
                        ' ignored.
                        Case "ScheduleFSIDtls"
                            If Node1.HasChildNodes Then
                                For detailsCount = 0 To Node1.ChildNodes.Count - 1
                                    Dim Node2 As System.Xml.XmlNode = Node1.ChildNodes(detailsCount)
                                    If (Node2 IsNot Nothing) Then
                                        Select Case Node2.Name.Replace(strVar, "")
                                            ' The country fields go straight into the current row,
                                            ' which the house property head also uses. They are
                                            ' also kept for the rows that follow.
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = Node2.InnerText
                                                strCounterpartyCtryName = Node2.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = Node2.InnerText
                                                strCounterpartyCtryCode = Node2.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = Node2.InnerText
                                                strTaxPayerIdentifcationNo = Node2.InnerText
                                            ' House property does not advance intRow, so it shares
                                            ' the row that holds the country columns. This assumes
                                            ' the country fields come before the heads in each
                                            ' block.
                                            Case "IncFromHP"
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "House Property"
                                                ' The values are read by position, so the first four
                                                ' children must come in this order. Val turns
                                                ' non-numeric or empty text into 0.
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(Node2.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(Node2.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(Node2.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(Node2.ChildNodes(3).InnerText)
                                                ' The fifth child is optional, and when it is absent
                                                ' the cell is cleared rather than left with old
                                                ' text.
                                                If Node2.ChildNodes(4) IsNot Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = Node2.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            ' Each later head moves down one row and copies in the
                                            ' saved country fields. For example, a block with
                                            ' country fields and all four heads fills rows 0 to 3.
                                            Case "IncFromBusiness"
                                                intRow = intRow + 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = strCounterpartyCtryName
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = strCounterpartyCtryCode
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = strTaxPayerIdentifcationNo
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(Node2.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(Node2.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(Node2.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(Node2.ChildNodes(3).InnerText)
                                                If Node2.ChildNodes(4) IsNot Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = Node2.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            Case "IncCapGain"
                                                intRow = intRow + 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = strCounterpartyCtryName
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = strCounterpartyCtryCode
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = strTaxPayerIdentifcationNo
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(Node2.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(Node2.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(Node2.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(Node2.ChildNodes(3).InnerText)
                                                If Node2.ChildNodes(4) IsNot Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = Node2.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            Case "IncOthSrc"
                                                intRow = intRow + 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then
                                                    sprITR2SchdFSI_Sheet1.RowCount += 1
                                                End If
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = strCounterpartyCtryName
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = strCounterpartyCtryCode
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = strTaxPayerIdentifcationNo
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = Val(Node2.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = Val(Node2.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = Val(Node2.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = Val(Node2.ChildNodes(3).InnerText)
                                                If Node2.ChildNodes(4) IsNot Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = Node2.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = ""
                                                End If
                                            ' The country total writes no cells and only moves
                                            ' intRow to a fresh row. Continuing the example, the
                                            ' next block starts at row 4, so two full blocks use
                                            ' rows 0 to 7.
                                            Case "TotalCountryWise"
                                                intRow = intRow + 1
                                                If intRow >= sprITR2SchdFSI_Sheet1.RowCount Then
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
#End Region
    ''' <summary>
    ''' Fills sprITR2SchdTR_Sheet1 from ScheduleTR1, with one row per ScheduleTR block, and loads
    ''' the schedule's totals and flags into the form's controls.
    ''' </summary>
    Private Sub ImportScheduleTR1()
        Dim chgArgs As FarPoint.Win.Spread.ChangeEventArgs
        On Error Resume Next

        ' This works like the ScheduleFSI lookup, taking the first ScheduleTR1 element anywhere in
        ' the document.
        Dim Node As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        If Node Is Nothing Then
            Exit Sub
        End If
        If Node.HasChildNodes Then
            Dim Node1 As System.Xml.XmlNode
            Dim intRow As Integer = 0

            For count = 0 To Node.ChildNodes.Count - 1
                Node1 = Node.ChildNodes(count)
                If Node1 IsNot Nothing Then
                    Select Case Node1.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If Node1.HasChildNodes Then
                                ' The grid gets one extra row only when intRow has reached the
                                ' current row count. Rows that already exist are written over in
                                ' place.
                                If intRow >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                ' The child elements can come in any order, because each one is
                                ' matched by name to a fixed column.
                                For detailsCount = 0 To Node1.ChildNodes.Count - 1
                                    Dim Node2 As System.Xml.XmlNode = Node1.ChildNodes(detailsCount)
                                    If (Node2 IsNot Nothing) Then
                                        Select Case Node2.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(intRow, 0).Text = Node2.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(intRow, 1).Text = Node2.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(intRow, 2).Text = Node2.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(intRow, 3).Text = Node2.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(intRow, 4).Text = Node2.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = Node2.InnerText
                                        End Select
                                    End If
                                Next
                                ' The row moves on only after a whole ScheduleTR block, so each
                                ' block fills exactly one row. A block with no children uses no
                                ' row.
                                intRow = intRow + 1
                            End If
                        Case "TotalTaxOutsideIndia"
                            ' Val stores the text as a number, so a missing or non-numeric value
                            ' shows as 0.
                            txtTotTaxOnFSI.Text = Val(Node1.InnerText)
                        Case "TotalTaxReliefOutsideIndia"
                            ' Both this case and TaxReliefOutsideIndiaDTAA write to
                            ' txtTotIncDTAAppl, so whichever element comes later in the XML sets
                            ' the box. This one is stored through Val, and the other is stored as
                            ' raw text.
                            txtTotIncDTAAppl.Text = Val(Node1.InnerText)
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = Node1.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = Node1.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The combo box gets the flag's raw text, so the text must match one
                            ' of its items for an item to be selected.
                            cboTR.Text = Node1.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = Val(Node1.InnerText)
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = Node1.InnerText
                    End Select
                End If
            Next
            ' The change handler runs once, after all rows are filled, so whatever it works out
            ' sees the full grid. It runs only when ScheduleTR1 has children, and chgArgs has
            ' never been assigned, so the handler receives Nothing as its arguments.
            Call sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, chgArgs)
        End If
    End Sub
End Class

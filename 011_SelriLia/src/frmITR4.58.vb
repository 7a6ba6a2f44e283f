' Copies two schedules from a loaded XML return document into this form's controls: one fills the
' foreign-income grid, and the other fills the tax-relief grid plus several summary text boxes and
' a combo box. Both methods find their root element with a prefixed XPath lookup, walk its
' children in document order and match each element name after removing the prefix. Both keep a
' running row index that only moves forward, so grid rows follow the order in which elements
' appear in the XML. Both run under On Error Resume Next, so a missing child node or a failed cell
' write skips that one statement and the import goes on.
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the root to hold repeated ScheduleFsiAy2014 blocks, each with country identity
    ''' fields followed by income-head elements, and turns every block into several grid rows. Each
    ''' income head gets its own row, and columns 4 to 8 take that head's first five child elements
    ''' by position rather than by name, so the child order in the XML decides which column receives
    ''' which value.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument,
                                       ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim ItrSchedule As XmlNode
        Dim ItrScheduleNodes As XmlNode
        ' Row index into sprITR2SchdFSI_Sheet1 that is shared across all country blocks; only the
        ' income heads after salary and the TotalCountryWise marker move it forward.
        Dim RowCount As Integer = 0
        ' These three hold the latest country identity values so they can be copied onto the later
        ' income rows of the same block. They are never reset, so a block that leaves one out
        ' repeats the previous block's value on its house-property and later rows.
        Dim CountryName As String
        Dim CountryCode As String
        Dim TaxIdentificationNo As String

        Dim OutsideIndiaIncome As XmlNode
        ' A statement that fails, such as reading InnerText from a missing ChildNodes(0..3), is
        ' skipped and execution continues with the next statement, so a short income node leaves
        ' some cells unwritten without stopping the import.
        On Error Resume Next
        ' The "//" path matches the first element with this prefixed name anywhere in the
        ' document, and nsmgr must map strVar's prefix or the lookup fails.
        ItrSchedule = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If ItrSchedule Is Nothing Then
            Exit Sub
        End If
        If ItrSchedule.HasChildNodes = True Then
            ' Sets the sheet size in advance from the number of root children, but only when there
            ' are more than 3. The per-row growth checks below still add rows as needed, because
            ' each country block uses several rows.
            If ItrSchedule.ChildNodes.Count > 3 Then sprITR2SchdFSI_Sheet1.RowCount = ItrSchedule.ChildNodes.Count
            For chldCnt = 0 To ItrSchedule.ChildNodes.Count - 1
                ItrScheduleNodes = ItrSchedule.ChildNodes(chldCnt)
                If ItrScheduleNodes IsNot Nothing Then
                    ' Stripping strVar turns a prefixed name such as "x:ScheduleFsiAy2014" into
                    ' the plain name that the Case labels compare against.
                    Select Case ItrScheduleNodes.Name.Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If ItrScheduleNodes.HasChildNodes Then
                                For chldCnt1 = 0 To ItrScheduleNodes.ChildNodes.Count - 1
                                    OutsideIndiaIncome = ItrScheduleNodes.ChildNodes(chldCnt1)
                                    If OutsideIndiaIncome IsNot Nothing Then
                                        ' Children are handled in document order, so the identity
                                        ' fields must come before the income heads for those
                                        ' heads' rows to carry the right country.
                                        Select Case OutsideIndiaIncome.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                ' Country name, code and identification number are
                                                ' written straight to the current row. That row is
                                                ' also the salary row, because IncFromSal does not
                                                ' advance the index.
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 0).Text = OutsideIndiaIncome.InnerText
                                                CountryName = OutsideIndiaIncome.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 1).Text = OutsideIndiaIncome.InnerText
                                                CountryCode = OutsideIndiaIncome.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 2).Text = OutsideIndiaIncome.InnerText
                                                TaxIdentificationNo = OutsideIndiaIncome.InnerText
                                            ' Salary shares the row that already holds the
                                            ' identity columns. If a block has no IncFromSal, that
                                            ' first row keeps only the identity columns, and the
                                            ' house-property row still goes one row below it.
                                            Case "IncFromSal"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 3).Text = "Salary"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 4).Text = OutsideIndiaIncome.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 5).Text = OutsideIndiaIncome.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 6).Text = OutsideIndiaIncome.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 7).Text = OutsideIndiaIncome.ChildNodes(3).InnerText
                                                ' Asking ChildNodes for an index past the end
                                                ' returns Nothing instead of failing, so a node with
                                                ' only four children gets an empty column 8.
                                                If Not OutsideIndiaIncome.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = OutsideIndiaIncome.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = ""
                                                End If
                                            ' Each later head first advances to a new row and then
                                            ' repeats the stored identity values. Worked example
                                            ' for a block with all heads starting at row 0: salary
                                            ' goes in row 0, house property in 1, business in 2,
                                            ' capital gain in 3 and other sources in 4, and
                                            ' TotalCountryWise moves the index to 5, where the
                                            ' next country's identity lands.
                                            Case "IncFromHP"
                                                RowCount += 1
                                                ' Adds one row when the index reaches the current
                                                ' sheet size. Because the index only ever grows by
                                                ' one, a single added row is always enough.
                                                If RowCount >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 0).Text = CountryName
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 2).Text = TaxIdentificationNo
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 3).Text = "House Property"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 4).Text = OutsideIndiaIncome.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 5).Text = OutsideIndiaIncome.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 6).Text = OutsideIndiaIncome.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 7).Text = OutsideIndiaIncome.ChildNodes(3).InnerText
                                                If Not OutsideIndiaIncome.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = OutsideIndiaIncome.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = ""
                                                End If
                                            Case "IncFromBusiness"
                                                RowCount += 1
                                                If RowCount >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 0).Text = CountryName
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 2).Text = TaxIdentificationNo
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 4).Text = OutsideIndiaIncome.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 5).Text = OutsideIndiaIncome.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 6).Text = OutsideIndiaIncome.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 7).Text = OutsideIndiaIncome.ChildNodes(3).InnerText
                                                If Not OutsideIndiaIncome.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = OutsideIndiaIncome.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = ""
                                                End If
                                            Case "IncCapGain"
                                                RowCount += 1
                                                If RowCount >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 0).Text = CountryName
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 2).Text = TaxIdentificationNo
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 4).Text = OutsideIndiaIncome.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 5).Text = OutsideIndiaIncome.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 6).Text = OutsideIndiaIncome.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 7).Text = OutsideIndiaIncome.ChildNodes(3).InnerText
                                                If Not OutsideIndiaIncome.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = OutsideIndiaIncome.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = ""
                                                End If
                                            Case "IncOthSrc"
                                                RowCount += 1
                                                If RowCount >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 0).Text = CountryName
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 1).Text = CountryCode
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 2).Text = TaxIdentificationNo
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 4).Text = OutsideIndiaIncome.ChildNodes(0).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 5).Text = OutsideIndiaIncome.ChildNodes(1).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 6).Text = OutsideIndiaIncome.ChildNodes(2).InnerText
                                                sprITR2SchdFSI_Sheet1.Cells(RowCount, 7).Text = OutsideIndiaIncome.ChildNodes(3).InnerText
                                                If Not OutsideIndiaIncome.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = OutsideIndiaIncome.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(RowCount, 8).Text = ""
                                                End If
                                            ' The country total is not shown in the grid. Its only
                                            ' effect is to start a fresh row so that the next
                                            ' block does not overwrite the other-sources row.
                                            Case "TotalCountryWise"
                                                RowCount += 1
                                                If RowCount >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                        End Select
                                    End If
                                Next
                            End If
                        ' Any other root child, for example a schedule-level total, is ignored by
                        ' this import.
                        Case Else
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills one sprITR2SchdTR_Sheet1 row for each ScheduleTR element that has children, with six
    ''' columns matched by child name. The schedule-level summary elements go into text boxes and
    ''' the combo box instead.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim ItrSchedule As XmlNode
        Dim ItrScheduleNodes As XmlNode
        Dim RowCount As Integer = 0
        ' With errors resumed, a ScheduleTR child whose name has no Case is simply passed over,
        ' and a failing write skips only that cell.
        On Error Resume Next
        ' The same prefixed XPath lookup as the foreign-income import is used. A missing root
        ' leaves every grid row and control untouched.
        ItrSchedule = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If ItrSchedule Is Nothing Then
            Exit Sub
        End If
        If ItrSchedule.HasChildNodes = True Then
            For chldCnt = 0 To ItrSchedule.ChildNodes.Count - 1
                ItrScheduleNodes = ItrSchedule.ChildNodes(chldCnt)
                If ItrScheduleNodes IsNot Nothing Then
                    ' Root children are matched by their unprefixed names. Repeated ScheduleTR
                    ' elements each add a row, while each summary element just overwrites its
                    ' control, so if a summary name appears twice the last one wins.
                    Select Case ItrScheduleNodes.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If ItrScheduleNodes.HasChildNodes Then
                                ' Grows the sheet by one row before the fields are written, so the
                                ' current index always points at an existing row. Example: with a
                                ' 1-row sheet, the first ScheduleTR uses row 0 and the second adds
                                ' row 1.
                                If RowCount >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1

                                ' Columns are chosen by child name, not by position, so the order
                                ' of children inside a ScheduleTR element does not affect where
                                ' its values go.
                                For chldCnt1 = 0 To ItrScheduleNodes.ChildNodes.Count - 1
                                    Dim ScheduleTR As XmlNode = ItrScheduleNodes.ChildNodes(chldCnt1)
                                    If ScheduleTR IsNot Nothing Then
                                        Select Case ScheduleTR.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(RowCount, 0).Text = ScheduleTR.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(RowCount, 1).Text = ScheduleTR.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(RowCount, 2).Text = ScheduleTR.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(RowCount, 3).Text = ScheduleTR.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(RowCount, 4).Text = ScheduleTR.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(RowCount, 5).Text = ScheduleTR.InnerText
                                            Case Else
                                        End Select
                                    End If
                                Next
                                ' The index moves forward only after a ScheduleTR element with
                                ' children, so an empty ScheduleTR element takes no row.
                                RowCount += 1
                            End If
                        Case "TotalTaxPaidOutsideIndia"
                            txtTotTaxOnFSI.Text = ItrScheduleNodes.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = ItrScheduleNodes.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = ItrScheduleNodes.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' Writes the raw element text into the combo box's Text, so the
                            ' displayed value is exactly what the XML contains.
                            cboTR.Text = ItrScheduleNodes.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = ItrScheduleNodes.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = ItrScheduleNodes.InnerText
                        Case Else
                    End Select
                End If
            Next
        End If
    End Sub
End Class

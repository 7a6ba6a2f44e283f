' Imports several schedules of an XML return document into this form's controls: GST entries and
' foreign-income (FSI) entries go into grid rows, FD payments and receipts go into text boxes, and
' TR1 relief entries go into grid rows plus total fields. Each importer finds its schedule node
' anywhere in the document with "//" plus the prefix strVar plus the schedule name. It returns
' quietly when that node is absent. Otherwise it matches each child element by its name with
' strVar removed. The GST and TR1 importers end by calling their grid's change handler so that
' values depending on the grid are refreshed.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the GST grid with one row per child of the schedule, reading each row's fields from
    ''' that child's own children.
    ''' </summary>
    Private Sub ImportScheduleGST(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Schedule GST
        Dim FindNode As XmlNode
        ' Only the first matching node in the document is used; any later ScheduleGST elements are
        ' ignored.
        FindNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleGST", nsmgr)
        If FindNode Is Nothing Then
            Exit Sub
        End If

        If FindNode.HasChildNodes = True Then
            ' Int16 limits the row index, so a schedule with more than 32767 entries would
            ' overflow this counter.
            Dim i As Int16
            For i = 0 To FindNode.ChildNodes.Count - 1
                Dim ChildNode As XmlNode = FindNode.ChildNodes(i)
                If ChildNode.HasChildNodes = True Then
                    For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                        ' The check runs once per field, not once per entry. It compares the entry
                        ' index with one less than the count of rows already holding data, and
                        ' adds a row whenever the current entry sits at or past that point.
                        If i >= sprGST_Sheet1.NonEmptyRowCount - 1 Then
                            sprGST_Sheet1.RowCount += 1
                        End If

                        ' Removing strVar from the qualified name leaves the bare field name.
                        ' Fields other than the two listed below are skipped.
                        Select Case ChildNode.ChildNodes(j).Name.Replace(strVar, "")
                            Case "GSTINNo"
                                ' The GSTIN goes into column 0 as text. The amount goes into
                                ' column 1 as the raw element text, without Val.
                                sprGST_Sheet1.Cells(i, 0).Text = ChildNode.ChildNodes(j).InnerText
                            Case "AmtTurnGrossRcptGSTIN"
                                sprGST_Sheet1.Cells(i, 1).Value = ChildNode.ChildNodes(j).InnerText
                        End Select
                    Next
                End If
            Next i
        End If

        ' Recalculates whatever depends on the GST grid once all rows are written. It is reached
        ' only when the schedule node exists, even if that node has no children.
        sprGST_Change(Nothing, Nothing)

    End Sub
    
    ''' <summary>
    ''' Copies four scalar amounts from the FD schedule into their text boxes. Child elements with
    ''' any other name are skipped.
    ''' </summary>
    Private Sub ImportScheduleFD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Schedule FD
        Dim FindNode As XmlNode
        Dim ChildNode As XmlNode
        Dim i As Integer = 0

        FindNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFD", nsmgr)
        If FindNode Is Nothing Then
            Exit Sub
        End If

        If FindNode.HasChildNodes = True Then
            For i = 0 To FindNode.ChildNodes.Count - 1
                ChildNode = FindNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "PaymntMadeOnCapitalAcc"
                            ' Val turns the element text into a number, so "12abc" becomes 12 and
                            ' non-numeric text becomes 0. Assigning that Double to Text depends on
                            ' Option Strict Off for the implicit conversion.
                            Me.txtCapitalPayments.Text = Val(ChildNode.InnerText)
                        Case "PaymntMadeOnRevenueAcc"
                            Me.txtRevenuePayments.Text = Val(ChildNode.InnerText)
                        Case "ReceiptsOnCapitalAcc"
                            Me.txtCapitalReceipts.Text = Val(ChildNode.InnerText)
                        Case "ReceiptsOnRevenueAcc"
                            Me.txtRevenueReceipts.Text = Val(ChildNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
    
    ''' <summary>
    ''' Turns each country block of the FSI schedule into a grid row holding the country identity,
    ''' the income head, four amounts and a trailing text field.
    ''' </summary>
    Private Sub ImportScheduleFSI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Schedule FSI
        Dim FindNode As XmlNode
        Dim ChildNode As XmlNode
        ' i is the grid row being filled. It is kept apart from nodeIndex because it advances only
        ' at the end of each country block.
        Dim i As Integer = 0

        ' Any runtime error in the rest of this method skips the failing statement and continues.
        ' A malformed entry therefore does not stop the import of the others.
        On Error Resume Next

        FindNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFSI", nsmgr)
        If FindNode Is Nothing Then
            Exit Sub
        End If


        ' These hold the current country's name, code and tax number. The Business, Capital Gain
        ' and Other Sources branches rewrite them into the row.
        Dim CountryName As String, GeoCode As String, TINFrgnCnty As String

        If FindNode.HasChildNodes = True Then

            ' With more than three child entries, the grid is sized to the entry count up front.
            ' Otherwise the grid keeps its current row count.
            If FindNode.ChildNodes.Count > 3 Then
                Me.sprITR2SchdFSI_Sheet1.RowCount = FindNode.ChildNodes.Count
            End If

            For nodeIndex As Integer = 0 To FindNode.ChildNodes.Count - 1
                ChildNode = FindNode.ChildNodes(nodeIndex)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' Only ScheduleFSIDtls children are read; other direct children of the
                        ' schedule are ignored.
                        Case "ScheduleFSIDtls"
                            If ChildNode.HasChildNodes = True Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim NewChildNode = ChildNode.ChildNodes(j)
                                    If NewChildNode IsNot Nothing Then
                                        Select Case NewChildNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                ' The country name is written straight into row i
                                                ' and also saved, so later heads in the same block
                                                ' can repeat it.
                                                Me.sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = NewChildNode.InnerText
                                                CountryName = NewChildNode.InnerText
                                            Case "CountryCode"
                                                Me.sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = NewChildNode.InnerText
                                                GeoCode = NewChildNode.InnerText
                                            Case "TaxIdentificationNo"
                                                Me.sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = NewChildNode.InnerText
                                                TINFrgnCnty = NewChildNode.InnerText
                                            Case "IncFromHP"
                                                ' A head is written only when at least one of its
                                                ' first four values is positive. For example, values
                                                ' "0", "1500", "0", "0" give Val 1500 > 0, so the
                                                ' row gets House Property with 0, 1500, 0, 0 in
                                                ' columns 4 to 7.
                                                If (Val(NewChildNode.ChildNodes(0).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(1).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(2).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(3).InnerText) > 0) Then
                                                    ' Adds a row when row i lies past the end of the
                                                    ' grid.
                                                    If i >= Me.sprITR2SchdFSI_Sheet1.RowCount Then
                                                        Me.sprITR2SchdFSI_Sheet1.RowCount += 1
                                                    End If
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "House Property"
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(NewChildNode.ChildNodes(0).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(NewChildNode.ChildNodes(1).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(NewChildNode.ChildNodes(2).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(NewChildNode.ChildNodes(3).InnerText)
                                                    ' XmlNodeList returns Nothing for an index past its
                                                    ' end. A head without a fifth child therefore leaves
                                                    ' column 8 empty instead of failing.
                                                    If NewChildNode.ChildNodes(4) IsNot Nothing Then Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = NewChildNode.ChildNodes(4).InnerText Else Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            Case "IncFromBusiness"
                                                If (Val(NewChildNode.ChildNodes(0).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(1).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(2).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(3).InnerText) > 0) Then
                                                 
                                                    ' Columns 0 to 2 are refilled from the saved country
                                                    ' values, so this head's row carries the country
                                                    ' identity.
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = CountryName
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = GeoCode
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = TINFrgnCnty
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Business or Profession"
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(NewChildNode.ChildNodes(0).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(NewChildNode.ChildNodes(1).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(NewChildNode.ChildNodes(2).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(NewChildNode.ChildNodes(3).InnerText)
                                                    If NewChildNode.ChildNodes(4) IsNot Nothing Then Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = NewChildNode.ChildNodes(4).InnerText Else Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            Case "IncCapGain"
                                                If (Val(NewChildNode.ChildNodes(0).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(1).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(2).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(3).InnerText) > 0) Then
                                              
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = CountryName
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = GeoCode
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = TINFrgnCnty
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Capital Gain"
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(NewChildNode.ChildNodes(0).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(NewChildNode.ChildNodes(1).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(NewChildNode.ChildNodes(2).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(NewChildNode.ChildNodes(3).InnerText)
                                                    If NewChildNode.ChildNodes(4) IsNot Nothing Then Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = NewChildNode.ChildNodes(4).InnerText Else Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            Case "IncOthSrc"
                                                If (Val(NewChildNode.ChildNodes(0).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(1).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(2).InnerText) > 0) Or (Val(NewChildNode.ChildNodes(3).InnerText) > 0) Then

                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = CountryName
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = GeoCode
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = TINFrgnCnty
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Other Sources"
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(NewChildNode.ChildNodes(0).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(NewChildNode.ChildNodes(1).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(NewChildNode.ChildNodes(2).InnerText)
                                                    Me.sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(NewChildNode.ChildNodes(3).InnerText)
                                                    If NewChildNode.ChildNodes(4) IsNot Nothing Then Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = NewChildNode.ChildNodes(4).InnerText Else Me.sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            ' TotalCountryWise closes a country block, and its own
                                            ' content is not copied. With two country blocks,
                                            ' fields go to rows 0 and 1 and i ends at 2.
                                            Case "TotalCountryWise"
                                                i += 1
                                                ' Keeps a row available for the next block, which
                                                ' can leave one extra empty row after the last
                                                ' country.
                                                If i >= Me.sprITR2SchdFSI_Sheet1.RowCount Then
                                                    Me.sprITR2SchdFSI_Sheet1.RowCount += 1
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
    ''' Fills the tax relief grid with one row per ScheduleTR entry and copies the schedule's totals
    ''' and flag into their fields.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Schedule TR
        Dim FindNode As XmlNode

        ' Errors skip the failing statement, so one bad element does not abort the rest of the
        ' import.
        On Error Resume Next

        FindNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        If FindNode Is Nothing Then
            Exit Sub
        End If


        If FindNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            ' Row counter for ScheduleTR entries. It moves on only after an entry with children
            ' has been written.
            Dim i As Integer = 0
            For nodeIndex As Integer = 0 To FindNode.ChildNodes.Count - 1
                ChildNode = FindNode.ChildNodes(nodeIndex)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If ChildNode.HasChildNodes = True Then
                                ' Adds at most one row per entry. The grid grows only when the
                                ' next entry would fall past its last row.
                                If i >= Me.sprITR2SchdTR_Sheet1.RowCount Then
                                    Me.sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim NewChildNode As XmlNode = ChildNode.ChildNodes(j)
                                    If NewChildNode IsNot Nothing Then
                                        Select Case NewChildNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                Me.sprITR2SchdTR_Sheet1.Cells(i, 0).Text = NewChildNode.InnerText
                                            Case "CountryCode"
                                                Me.sprITR2SchdTR_Sheet1.Cells(i, 1).Text = NewChildNode.InnerText
                                            Case "TaxIdentificationNo"
                                                Me.sprITR2SchdTR_Sheet1.Cells(i, 2).Text = NewChildNode.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                ' The two relief amounts are stored as numeric
                                                ' values through Val. The section claimed is kept as
                                                ' plain text.
                                                Me.sprITR2SchdTR_Sheet1.Cells(i, 3).Value = Val(NewChildNode.InnerText)
                                            Case "TaxReliefOutsideIndia"
                                                Me.sprITR2SchdTR_Sheet1.Cells(i, 4).Value = Val(NewChildNode.InnerText)
                                            Case "ReliefClaimedUsSection"
                                                Me.sprITR2SchdTR_Sheet1.Cells(i, 5).Text = NewChildNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Entries without children neither take a row nor advance the
                                ' counter.
                                i += 1
                            End If
                        ' The totals are copied as raw text with no numeric conversion, unlike the
                        ' amounts in the grid.
                        Case "TotalTaxOutsideIndia"
                            Me.txtTotTaxOnFSI.Text = ChildNode.InnerText
                        Case "TotalTaxReliefOutsideIndia"
                            Me.txtTxReliefUS90A.Text = ChildNode.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            Me.txtTotIncDTAAppl.Text = ChildNode.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            Me.txtTotIncDTANotAppl.Text = ChildNode.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The flag is placed in the combo box through its Text property, so
                            ' the element text is used exactly as it appears.
                            Me.cboTR.Text = ChildNode.InnerText
                        Case "AmtTaxRefunded"
                            Me.txtTotalTaxRefund.Text = ChildNode.InnerText
                        Case "AssmtYrTaxRelief"
                            Me.txtTaxReliefAY.Text = ChildNode.InnerText
                    End Select
                End If
            Next
            ' Runs the grid's change handler with the sheet as sender so that dependent totals are
            ' recomputed. It runs only when the schedule has children.
            Call sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, Nothing)
        End If
    End Sub

End Class

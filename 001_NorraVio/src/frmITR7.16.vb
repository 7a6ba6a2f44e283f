' Loads schedule data from an XML document into this form's FarPoint Spread grids, text boxes and
' combo box. Both routines find a schedule element anywhere in the document with a "//" XPath
' query. The query puts the prefix in strVar before the element name and resolves it through
' nsmgr. Each routine then strips that prefix from child names and picks a case by the bare name.
' ItrScheduleFsiAy2014 entries fill the FSI grid with one row per country. ScheduleTR1 fills the
' TR grid and the total fields. When strAY is not below "2016-17", SchedulePTI fills the PTI grid
' with one row per income item, and the TR and PTI imports each call their grid's change handler
' once after filling it.
Imports System.Xml
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the raw text of the TaxPaidOutsideIndFlg element during the ScheduleTR1 import.
    ''' </summary>
    Friend WithEvents cboTR As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Receives AmtTaxRefunded from ScheduleTR1 as raw text, with no numeric parsing.
    ''' </summary>
    Friend WithEvents txtTotalTaxRefund As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives AssmtYrTaxRelief from ScheduleTR1 as raw text.
    ''' </summary>
    Friend WithEvents txtTaxReliefAY As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the raw text of TotalIncomeOutIndia from ScheduleTR1; nothing here computes it.
    ''' </summary>
    Friend WithEvents txtTotTaxOnFSI As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives TaxReliefOutsideIndiaNotDTAA from ScheduleTR1.
    ''' </summary>
    Friend WithEvents txtTotIncDTANotAppl As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives TaxReliefOutsideIndiaDTAA from ScheduleTR1.
    ''' </summary>
    Friend WithEvents txtTotIncDTAAppl As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PTI grid sheet, written only by the SchedulePTI part of ImportScheduleTR1: columns 0-1 hold
    ''' BusinessName and BusinessPAN, column 2 an income label, column 3 an optional detail and
    ''' columns 4-5 two values.
    ''' </summary>
    Friend WithEvents sprPTI_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Fills the FSI grid from the first ItrScheduleFsiAy2014 element in XmlDoc. Each
    ''' ScheduleFsiAy2014 child writes into the current row. Its identifiers go to columns 0-2. An
    ''' income head's label goes to column 3, its first four amounts to columns 4-7 and an optional
    ''' fifth child to column 8.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as reading InnerText of a child that Item returns as Nothing, is
        ' ignored and execution resumes at the next statement, so a malformed entry leaves partly
        ' filled cells instead of ending the import.
        On Error Resume Next
        Dim xmlNodeofITR As XmlNode
        Dim xmlNodeOfNode As XmlNode
        Dim i As Integer = 0
        ' Row of the country being read; it starts at the top of the sheet and changes only when a
        ' TotalCountryWise element is met.
        Dim RowIndexFSI As Integer = 0
        Dim strCountryName As String
        Dim strCountryCode As String
        Dim strTaxIdentificationNo As String


        ' The prefix is joined straight onto the name, e.g. "p:" gives //p:ItrScheduleFsiAy2014,
        ' which nsmgr must be able to resolve; the first match in document order is used.
        xmlNodeofITR = XmlDoc.SelectSingleNode("//" & strVar & "ItrScheduleFsiAy2014", nsmgr)
        ' With no schedule element the grid is left exactly as it was.
        If xmlNodeofITR Is Nothing Then Exit Sub
        If xmlNodeofITR.HasChildNodes Then
            ' More than three children resize the grid to the child count, e.g. 5 children give 5
            ' rows; three or fewer keep the current row count.
            If xmlNodeofITR.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = xmlNodeofITR.ChildNodes.Count
            End If
            For i = 0 To xmlNodeofITR.ChildNodes.Count - 1
                xmlNodeOfNode = xmlNodeofITR.ChildNodes.Item(i)
                If xmlNodeOfNode Is Nothing Then
                Else
                    ' Replace removes every occurrence of strVar from the name so the cases
                    ' compare bare names, e.g. "p:ScheduleFsiAy2014" becomes "ScheduleFsiAy2014";
                    ' children with other names are skipped.
                    Select Case (xmlNodeOfNode.Name).Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If (xmlNodeOfNode.HasChildNodes) Then
                                For j As Integer = 0 To xmlNodeOfNode.ChildNodes.Count - 1
                                    Dim XMLAsset As System.Xml.XmlNode = xmlNodeOfNode.ChildNodes(j)
                                    If XMLAsset Is Nothing Then
                                    Else
                                        Select Case (XMLAsset.Name).Replace(strVar, "")
                                            ' Identifiers are written to the current row and also
                                            ' kept in locals, which the later income heads write
                                            ' back into columns 0-2 of that same row.
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 0).Text = XMLAsset.InnerText
                                                strCountryName = XMLAsset.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 1).Text = XMLAsset.InnerText
                                                strCountryCode = XMLAsset.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 2).Text = XMLAsset.InnerText
                                                strTaxIdentificationNo = XMLAsset.InnerText

                                            Case "IncFromHP"
                                                ' Val yields 0 for empty or non-numeric text, so a
                                                ' head is shown only when one of its first four
                                                ' amounts is positive, e.g. "0","0","250","0" passes
                                                ' and four zeros skip the head; the amounts must be
                                                ' the first four child nodes in order.
                                                If Val(XMLAsset.ChildNodes.Item(0).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(1).InnerText) > 0 _
                                                    Or Val(XMLAsset.ChildNodes.Item(2).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(3).InnerText) > 0 Then
                                                    ' Grows the grid by one row when the current index
                                                    ' is past the end; the other heads below write
                                                    ' without this check.
                                                    If RowIndexFSI >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 3).Text = "House Property"
                                                    ' Amounts are stored as Val's numeric result turned
                                                    ' back into text, so "007" shows as 7 and "12.50" as
                                                    ' 12.5.
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 4).Text = Val(XMLAsset.ChildNodes.Item(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 5).Text = Val(XMLAsset.ChildNodes.Item(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 6).Text = Val(XMLAsset.ChildNodes.Item(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 7).Text = Val(XMLAsset.ChildNodes.Item(3).InnerText)
                                                    ' The fifth child is optional: Item returns Nothing
                                                    ' when it is absent, and column 8 is then cleared
                                                    ' instead of keeping earlier text.
                                                    If Not XMLAsset.ChildNodes.Item(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = XMLAsset.ChildNodes.Item(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = ""
                                                    End If
                                                End If
                                            Case "IncFromBusiness"
                                                If Val(XMLAsset.ChildNodes.Item(0).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(1).InnerText) > 0 _
                                                    Or Val(XMLAsset.ChildNodes.Item(2).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(3).InnerText) > 0 Then
                                                    ' All heads of one country target the same row, so
                                                    ' when several heads have positive amounts each
                                                    ' overwrites columns 3-8 and the last one in
                                                    ' document order remains.
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 0).Text = strCountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 1).Text = strCountryCode
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 2).Text = strTaxIdentificationNo
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 3).Text = "Business or Profession"
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 4).Text = Val(XMLAsset.ChildNodes.Item(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 5).Text = Val(XMLAsset.ChildNodes.Item(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 6).Text = Val(XMLAsset.ChildNodes.Item(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 7).Text = Val(XMLAsset.ChildNodes.Item(3).InnerText)
                                                    If Not XMLAsset.ChildNodes.Item(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = XMLAsset.ChildNodes.Item(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = ""
                                                    End If
                                                End If
                                            Case "IncCapGain"
                                                If Val(XMLAsset.ChildNodes.Item(0).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(1).InnerText) > 0 _
                                                    Or Val(XMLAsset.ChildNodes.Item(2).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 0).Text = strCountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 1).Text = strCountryCode
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 2).Text = strTaxIdentificationNo
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 3).Text = "Capital Gain"
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 4).Text = Val(XMLAsset.ChildNodes.Item(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 5).Text = Val(XMLAsset.ChildNodes.Item(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 6).Text = Val(XMLAsset.ChildNodes.Item(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 7).Text = Val(XMLAsset.ChildNodes.Item(3).InnerText)
                                                    If Not XMLAsset.ChildNodes.Item(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = XMLAsset.ChildNodes.Item(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = ""
                                                    End If
                                                End If
                                            Case "IncOthSrc"
                                                If Val(XMLAsset.ChildNodes.Item(0).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(1).InnerText) > 0 _
                                                    Or Val(XMLAsset.ChildNodes.Item(2).InnerText) > 0 Or Val(XMLAsset.ChildNodes.Item(3).InnerText) > 0 Then
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 0).Text = strCountryName
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 1).Text = strCountryCode
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 2).Text = strTaxIdentificationNo
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 3).Text = "Other Sources"
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 4).Text = Val(XMLAsset.ChildNodes.Item(0).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 5).Text = Val(XMLAsset.ChildNodes.Item(1).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 6).Text = Val(XMLAsset.ChildNodes.Item(2).InnerText)
                                                    sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 7).Text = Val(XMLAsset.ChildNodes.Item(3).InnerText)
                                                    If Not XMLAsset.ChildNodes.Item(4) Is Nothing Then
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = XMLAsset.ChildNodes.Item(4).InnerText
                                                    Else
                                                        sprITR2SchdFSI_Sheet1.Cells(RowIndexFSI, 8).Text = ""
                                                    End If
                                                End If
                                            ' TotalCountryWise closes a country so the next one
                                            ' goes to the following row, adding a row when needed,
                                            ' e.g. RowCount 3 and new index 3 give 4 rows.
                                            Case "TotalCountryWise"
                                                RowIndexFSI = RowIndexFSI + 1
                                                If RowIndexFSI >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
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
    ''' Fills the TR grid and total fields from ScheduleTR1, then fills the PTI grid from
    ''' SchedulePTI when strAY allows. There is no error handler, so exceptions from missing child
    ''' nodes reach the caller. RootNodeName is passed ByVal, so reassigning it below leaves the
    ''' caller's value unchanged.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim xmlNodeofITR As XmlNode
        Dim xmlNodeOfNode As XmlNode
        Dim i As Integer
        Dim RowIndexTR As Integer = 0

        xmlNodeofITR = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        ' A missing ScheduleTR1 skips only the TR part; the PTI part below still runs.
        If xmlNodeofITR Is Nothing Then
        ElseIf xmlNodeofITR.HasChildNodes Then
            RowIndexTR = 0
            For i = 0 To xmlNodeofITR.ChildNodes.Count - 1
                xmlNodeOfNode = xmlNodeofITR.ChildNodes.Item(i)
                If xmlNodeOfNode Is Nothing Then
                Else
                    ' Each ScheduleTR child becomes one grid row; the other cases are single
                    ' totals copied as raw text into the form's controls.
                    Select Case (xmlNodeOfNode.Name).Replace(strVar, "")
                        Case "ScheduleTR"
                            If xmlNodeOfNode.HasChildNodes Then
                                ' The grid grows by one row only when the index has reached
                                ' RowCount, e.g. 2 existing rows and a third entry give 3 rows.
                                If RowIndexTR >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1
                                For j As Integer = 0 To xmlNodeOfNode.ChildNodes.Count - 1
                                    Dim XMLAsset As System.Xml.XmlNode = xmlNodeOfNode.ChildNodes(j)
                                    If XMLAsset Is Nothing Then
                                    Else
                                        ' Fields are matched by element name, so their order
                                        ' inside an entry does not matter; elements with other
                                        ' names are skipped.
                                        Select Case (XMLAsset.Name).Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(RowIndexTR, 0).Text = XMLAsset.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(RowIndexTR, 1).Text = XMLAsset.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(RowIndexTR, 2).Text = XMLAsset.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(RowIndexTR, 3).Text = XMLAsset.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(RowIndexTR, 4).Text = XMLAsset.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(RowIndexTR, 5).Text = XMLAsset.InnerText
                                        End Select
                                    End If
                                Next
                                ' The row advances once for each ScheduleTR entry that has
                                ' children, however many of its fields matched.
                                RowIndexTR = RowIndexTR + 1
                            End If
                        Case "TotalIncomeOutIndia" : txtTotTaxOnFSI.Text = xmlNodeOfNode.InnerText
                        Case "TaxReliefOutsideIndiaDTAA" : txtTotIncDTAAppl.Text = xmlNodeOfNode.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA" : txtTotIncDTANotAppl.Text = xmlNodeOfNode.InnerText
                        Case "TaxPaidOutsideIndFlg" : cboTR.Text = xmlNodeOfNode.InnerText
                        Case "AmtTaxRefunded" : txtTotalTaxRefund.Text = xmlNodeOfNode.InnerText
                        Case "AssmtYrTaxRelief" : txtTaxReliefAY.Text = xmlNodeOfNode.InnerText
                    End Select
                End If

            Next
            ' Called once, after every TR row and total is in place, with the sheet as sender and
            ' no event data.
            sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, Nothing)
        End If


        ' strAY is compared as a string, e.g. "2015-16" exits here and "2017-18" continues to the
        ' PTI import.
        If strAY < "2016-17" Then Exit Sub
        RootNodeName = "SchedulePTI"
        ' Business name and BusinessPAN carry over between SchedulePTIDtls blocks, so they must
        ' come before the income elements of a block; a block without them reuses the previous
        ' block's values.
        Dim strBusinessName As String
        Dim strBusinessPAN As String
        xmlNodeofITR = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlNodeofITR Is Nothing Then
            Exit Sub
        End If
        ' PTI rows are counted separately from the TR rows and start from the top of the PTI
        ' sheet.
        Dim RowIndexPTI As Integer = 0

        If xmlNodeofITR.HasChildNodes Then
            For i = 0 To xmlNodeofITR.ChildNodes.Count - 1
                xmlNodeOfNode = xmlNodeofITR.ChildNodes.Item(i)
                If xmlNodeOfNode Is Nothing Then
                Else
                    Select Case (xmlNodeOfNode.Name).Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            If xmlNodeOfNode.HasChildNodes Then
                                ' Each block checks once on entry, then every row below checks
                                ' against RowCount - 1, which keeps one spare row beyond the row
                                ' being filled, e.g. RowCount 3 and index 2 give 4 rows.
                                If RowIndexPTI >= sprPTI_Sheet1.RowCount Then sprPTI_Sheet1.RowCount += 1
                                For j As Integer = 0 To xmlNodeOfNode.ChildNodes.Count - 1
                                    Dim XMLAsset As System.Xml.XmlNode = xmlNodeOfNode.ChildNodes(j)
                                    If XMLAsset Is Nothing Then
                                    Else
                                        Select Case (XMLAsset.Name).Replace(strVar, "")
                                            Case "BusinessName"
                                                strBusinessName = XMLAsset.InnerText
                                            Case "BusinessPAN"
                                                strBusinessPAN = XMLAsset.InnerText
                                            ' Each income element gets its own row. Columns 0-1
                                            ' repeat the business identifiers and column 2 holds a
                                            ' label. Columns 4-5 take the first two child values
                                            ' as raw text, and column 3 stays empty in this case.
                                            Case "IncFromHP"
                                                If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "House Property"
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset.ChildNodes.Item(0).InnerText
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset.ChildNodes.Item(1).InnerText
                                                ' Advancing after each row lets one block with
                                                ' several income elements spread over consecutive
                                                ' rows.
                                                RowIndexPTI = RowIndexPTI + 1
                                            Case "CapitalGainsPTI"
                                                If xmlNodeOfNode.HasChildNodes Then
                                                    ' Only ShortTermCG and LongTermCG children are read
                                                    ' here; each yields one row with the IncFromHP
                                                    ' layout and its own label.
                                                    For k As Integer = 0 To XMLAsset.ChildNodes.Count - 1
                                                        Dim XMLAsset1 As System.Xml.XmlNode = XMLAsset.ChildNodes(k)
                                                        If XMLAsset Is Nothing Then
                                                        Else
                                                            Select Case (XMLAsset1.Name).Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "Short Term Capital Gain"
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset1.ChildNodes.Item(0).InnerText
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset1.ChildNodes.Item(1).InnerText
                                                                    RowIndexPTI = RowIndexPTI + 1
                                                                Case "LongTermCG"
                                                                    If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "Long Term Capital Gain"
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset1.ChildNodes.Item(0).InnerText
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset1.ChildNodes.Item(1).InnerText
                                                                    RowIndexPTI = RowIndexPTI + 1
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "IncClmdPTI"
                                                If xmlNodeOfNode.HasChildNodes Then
                                                    ' Sec23FBB uses the shared layout, while
                                                    ' SecBIncExmptDtl and SecCIncExmptDtl also put their
                                                    ' first child's text into column 3.
                                                    For k As Integer = 0 To XMLAsset.ChildNodes.Count - 1
                                                        Dim XMLAsset1 As System.Xml.XmlNode = XMLAsset.ChildNodes(k)
                                                        If XMLAsset Is Nothing Then
                                                        Else
                                                            Select Case (XMLAsset1.Name).Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "Sec23FBB"
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset1.ChildNodes.Item(0).InnerText
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset1.ChildNodes.Item(1).InnerText
                                                                    RowIndexPTI = RowIndexPTI + 1
                                                                Case "SecBIncExmptDtl"
                                                                    If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "SectionBIncomeExmptDetails"
                                                                    ' Column 3 is the only extra detail column and is
                                                                    ' used only by the two exemption cases.
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 3).Text = XMLAsset1.ChildNodes.Item(0).InnerText
                                                                    If XMLAsset1.HasChildNodes Then
                                                                        Dim XMLAsset2 As XmlNode
                                                                        XMLAsset2 = XMLAsset1.ChildNodes.Item(k)
                                                                        sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset2.ChildNodes.Item(0).InnerText
                                                                        sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset2.ChildNodes.Item(1).InnerText
                                                                    End If
                                                                    RowIndexPTI = RowIndexPTI + 1
                                                                Case "SecCIncExmptDtl"
                                                                    If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "SectionCIncomeExmptDetails"
                                                                    sprPTI_Sheet1.Cells(RowIndexPTI, 3).Text = XMLAsset1.ChildNodes.Item(0).InnerText
                                                                    If XMLAsset1.HasChildNodes Then
                                                                        Dim XMLAsset2 As XmlNode
                                                                        XMLAsset2 = XMLAsset1.ChildNodes.Item(k)
                                                                        sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset2.ChildNodes.Item(0).InnerText
                                                                        sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset2.ChildNodes.Item(1).InnerText
                                                                    End If
                                                                    RowIndexPTI = RowIndexPTI + 1
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Same layout as IncFromHP, labelled "Other Sources".
                                            Case "IncOthSrc"
                                                If RowIndexPTI >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 0).Text = strBusinessName
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 1).Text = strBusinessPAN
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 2).Text = "Other Sources"
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 4).Text = XMLAsset.ChildNodes.Item(0).InnerText
                                                sprPTI_Sheet1.Cells(RowIndexPTI, 5).Text = XMLAsset.ChildNodes.Item(1).InnerText
                                                RowIndexPTI = RowIndexPTI + 1
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
            ' Called once after all PTI rows are written, with no sender or event data; it is
            ' reached only when SchedulePTI has children.
            sprPTI_Change(Nothing, Nothing)
        End If
    End Sub

End Class

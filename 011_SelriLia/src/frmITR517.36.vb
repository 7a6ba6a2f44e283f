' Reads two foreign-income schedules from the XML document in XmlDoc into grid sheets and text
' boxes on the form, finding each element by the prefix strVar and the namespace manager nsmgr, so
' both must be set before either routine runs. The first routine turns each country entry of the
' foreign source income schedule into up to four grid rows, one per income head, and repeats the
' country name, code and tax identification number on each row. The second writes one grid row per
' relief entry, puts the schedule totals into text boxes, and then runs the relief grid's change
' handler. Both use On Error Resume Next, so a statement that fails, such as reading a child that
' is not there, is skipped and the import carries on.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index i is shared by all countries. IncFromHP writes on the row that already holds the
    ''' country fields, each later head moves down one row first, and TotalCountryWise moves down
    ''' once more. For example, a country with all four heads and a total fills rows 0 to 3 and
    ''' leaves i at 4, so the next country starts on row 4.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014()
        '*************ITR-2 Foreign Source Income And Foreign Tax Relief AY 2014**********************
        On Error Resume Next
        Dim xnListFSIAY2014 As XmlNode
        xnListFSIAY2014 = XmlDoc.SelectSingleNode("//" & strVar & "ItrScheduleFsiAy2014", nsmgr)
        If xnListFSIAY2014 Is Nothing Then Exit Sub
        If xnListFSIAY2014.HasChildNodes = True Then
            ' Sets the row count to the number of schedule children only when there are more than
            ' three; otherwise the sheet keeps its current count. Either way this is only a first
            ' size, because rows are added one at a time below whenever i reaches the row count.
            If xnListFSIAY2014.ChildNodes.Count > 3 Then sprITR2SchdFSI_Sheet1.RowCount = xnListFSIAY2014.ChildNodes.Count
            Dim xnSubList As XmlNode
            Dim i As Integer = 0
            For k As Integer = 0 To xnListFSIAY2014.ChildNodes.Count - 1
                xnSubList = xnListFSIAY2014.ChildNodes(k)
                If Not (xnSubList Is Nothing) Then
                    ' Removes the prefix from the element name, so each Case matches whether or
                    ' not the prefix is present.
                    Select Case xnSubList.Name.Replace(strVar, "")
                        Case "ScheduleFsiAy2014"
                            If xnSubList.HasChildNodes = True Then
                                ' These hold the country fields of the current entry so they can
                                ' be copied onto the rows of the later income heads, which carry
                                ' no country data of their own.
                                Dim cName As String : Dim ccODE As String : Dim tIN As String
                                For k1 As Integer = 0 To xnSubList.ChildNodes.Count - 1
                                    Dim xnNode As XmlNode = xnSubList.ChildNodes(k1)
                                    If Not (xnNode Is Nothing) Then
                                        Select Case xnNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = xnNode.InnerText
                                                cName = xnNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = xnNode.InnerText
                                                ccODE = xnNode.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = xnNode.InnerText
                                                tIN = xnNode.InnerText
                                            Case "IncFromHP"
                                                ' The sheet grows by one row only when i has reached
                                                ' the row count, so rows that already exist are
                                                ' overwritten rather than added.
                                                If i >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "House Property"
                                                ' Columns 4 to 7 are taken from the first four
                                                ' children by position, not by name, so the child
                                                ' order in the XML decides which column gets which
                                                ' value. Val reads the leading number and gives 0
                                                ' for empty or non-numeric text. If a child is
                                                ' missing, the failing assignment is skipped under
                                                ' On Error Resume Next and that cell keeps its old
                                                ' text.
                                                sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(xnNode.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(xnNode.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(xnNode.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(xnNode.ChildNodes(3).InnerText)
                                                ' XmlNodeList's indexer returns Nothing for an index
                                                ' past the end, so a head with only four children
                                                ' leaves column 8 blank instead of failing. When
                                                ' present, the fifth child is copied as text without
                                                ' Val.
                                                If Not xnNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = xnNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            Case "IncFromBusiness"
                                                ' Moves down before writing, so the business row
                                                ' sits below the house property row, and copies in
                                                ' the saved country fields.
                                                i = i + 1
                                                If i >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = cName
                                                sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = ccODE
                                                sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = tIN
                                                sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Business or Profession"
                                                sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(xnNode.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(xnNode.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(xnNode.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(xnNode.ChildNodes(3).InnerText)
                                                If Not xnNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = xnNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            ' Same layout as the business head, one row further
                                            ' down, labelled as capital gain.
                                            Case "IncCapGain"
                                                i = i + 1
                                                If i >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = cName
                                                sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = ccODE
                                                sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = tIN
                                                sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Capital Gain"
                                                sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(xnNode.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(xnNode.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(xnNode.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(xnNode.ChildNodes(3).InnerText)
                                                If Not xnNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = xnNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            ' Same layout again for income from other sources, one
                                            ' row further down.
                                            Case "IncOthSrc"
                                                i = i + 1
                                                If i >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
                                                sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = cName
                                                sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = ccODE
                                                sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = tIN
                                                sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Other Sources"
                                                sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = Val(xnNode.ChildNodes(0).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = Val(xnNode.ChildNodes(1).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = Val(xnNode.ChildNodes(2).InnerText)
                                                sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = Val(xnNode.ChildNodes(3).InnerText)
                                                If Not xnNode.ChildNodes(4) Is Nothing Then
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = xnNode.ChildNodes(4).InnerText
                                                Else
                                                    sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = ""
                                                End If
                                            ' The total's values are not read. The element only
                                            ' advances i, so the next country's first row does not
                                            ' overwrite this country's last head.
                                            Case "TotalCountryWise"
                                                i = i + 1
                                                If i >= sprITR2SchdFSI_Sheet1.RowCount Then sprITR2SchdFSI_Sheet1.RowCount += 1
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
    ''' Fills the tax relief grid and its total fields. chgArgs is never assigned, so the change
    ''' handler called at the end receives Nothing as its event arguments.
    ''' </summary>
    Private Sub ImportScheduleTR1()
        Dim chgArgs As FarPoint.Win.Spread.ChangeEventArgs
        On Error Resume Next
        Dim xnListReliefAy As XmlNode
        xnListReliefAy = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTR1", nsmgr)
        If xnListReliefAy Is Nothing Then Exit Sub
        If xnListReliefAy.HasChildNodes = True Then
            Dim xnSubList As XmlNode
            Dim i As Integer = 0
            For k As Integer = 0 To xnListReliefAy.ChildNodes.Count - 1
                xnSubList = xnListReliefAy.ChildNodes(k)
                If Not (xnSubList Is Nothing) Then
                    Select Case xnSubList.Name.Replace(strVar, "")
                        Case "ScheduleTR"
                            If xnSubList.HasChildNodes = True Then
                                ' Adds at most one row per entry, and only when i has run past the
                                ' existing rows.
                                If i >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1
                                For k1 As Integer = 0 To xnSubList.ChildNodes.Count - 1
                                    Dim xnNode As XmlNode = xnSubList.ChildNodes(k1)
                                    If Not (xnNode Is Nothing) Then
                                        Select Case xnNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchdTR_Sheet1.Cells(i, 0).Text = xnNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchdTR_Sheet1.Cells(i, 1).Text = xnNode.InnerText
                                            Case "TaxIdentificationNo"
                                                sprITR2SchdTR_Sheet1.Cells(i, 2).Text = xnNode.InnerText
                                            Case "TaxPaidOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(i, 3).Text = xnNode.InnerText
                                            Case "TaxReliefOutsideIndia"
                                                sprITR2SchdTR_Sheet1.Cells(i, 4).Text = xnNode.InnerText
                                            Case "ReliefClaimedUsSection"
                                                sprITR2SchdTR_Sheet1.Cells(i, 5).Text = xnNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Advances the row only after an entry that has children, so empty
                                ' entries take no row and the entries fill consecutive rows from
                                ' 0.
                                i = i + 1
                            End If
                        Case "TotalIncomeOutIndia"
                            ' Val turns the total into a number (0 if empty or non-numeric) before
                            ' it is shown. The DTAA-not-applicable total and the assessment year
                            ' below are copied as raw text.
                            txtTotTaxOnFSI.Text = Val(xnSubList.InnerText)
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = Val(xnSubList.InnerText)
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = xnSubList.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' Puts the flag's text straight into the combo box.
                            cboTR.Text = xnSubList.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = Val(xnSubList.InnerText)
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = xnSubList.InnerText
                    End Select
                End If
            Next
            ' Runs the relief grid's change handler once, after every row and total is filled, so
            ' any logic it holds sees the complete imported data.
            sprITR2SchdTR_Change(sprITR2SchdTR_Sheet1, chgArgs)
        End If
    End Sub
End Class

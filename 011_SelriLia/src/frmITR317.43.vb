' Copies two schedules from an XML return document onto this form: foreign source income rows into
' one spreadsheet grid, and tax relief rows plus totals into another grid and several text boxes.
' Each method finds its root element with an XPath built from the prefix string and root name,
' walks that element's direct children, and matches each child by its name with the prefix
' removed. Both methods run under On Error Resume Next, so a failing statement, such as reading
' InnerText from a missing child, is skipped and filling continues with the next statement. Each
' grid has rows added only when the row index reaches its current RowCount, so existing rows are
' overwritten rather than cleared. The two methods share no state and can be called in either
' order.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flattens each ScheduleFsiAy2014 entry into several grid rows, one per income head, repeating
    ''' the country name, code and tax identification number on every row. For example, an entry
    ''' holding the three identifiers, IncFromSal, IncFromHP and TotalCountryWise, starting at row
    ''' 0, fills row 0 with the identifiers and Salary, fills row 1 with the copied identifiers and
    ''' House Property, and then moves to row 2 for the next entry.
    ''' </summary>
    Private Sub ImportItrScheduleFsiAy2014(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With this in force, a null reference or bad cell index skips only the statement that
        ' raised it, and that cell keeps whatever text it held before.
        On Error Resume Next
        Dim xnod As XmlNode
        Dim part As XmlNode
        ' The leading // matches the first element with this name at any depth, not only at the
        ' document root.
        xnod = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' RowCnt is the grid row currently being written. It does not move for the identifiers or
        ' for Salary, and it moves forward by one for each other income head and for
        ' TotalCountryWise.
        Dim RowCnt As Integer = 0
        If xnod Is Nothing Then Exit Sub
        ' These hold the most recent identifiers across loop iterations and are never reset
        ' between entries, so an entry that lacks one of them repeats the previous entry's value
        ' on its later rows.
        Dim countryName As String
        Dim countryCode As String
        Dim taxIdentificationNo As String

        If xnod.HasChildNodes Then
            ' Presizes the grid to the number of root children when there are more than three;
            ' otherwise the existing RowCount is kept. Any further rows that are needed are added
            ' one at a time further down.
            If xnod.ChildNodes.Count > 3 Then
                sprITR2SchdFSI_Sheet1.RowCount = xnod.ChildNodes.Count
            End If
            For k As Integer = 0 To xnod.ChildNodes.Count - 1
                part = xnod.ChildNodes(k)
                If part Is Nothing Then Continue For
                ' Replace removes the prefix wherever it occurs in the name, not only at the
                ' start.
                Select Case part.Name.Replace(strVar, "")
                    Case "ScheduleFsiAy2014"
                        If part.HasChildNodes Then
                            For c As Integer = 0 To part.ChildNodes.Count - 1
                                Dim subPart As XmlNode = part.ChildNodes(c)
                                If subPart Is Nothing Then Continue For
                                Select Case subPart.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        ' The identifiers are written directly onto the current
                                        ' row, which is also the row the Salary head uses. The
                                        ' variables keep a copy so later rows of the same entry
                                        ' can repeat it.
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 0).Text = subPart.InnerText
                                        countryName = subPart.InnerText
                                    Case "CountryCode"
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 1).Text = subPart.InnerText
                                        countryCode = subPart.InnerText
                                    Case "TaxIdentificationNo"
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 2).Text = subPart.InnerText
                                        taxIdentificationNo = subPart.InnerText
                                    Case "IncFromSal"
                                        ' Salary reuses the row that already holds the
                                        ' identifiers, so when the head is present it always sits
                                        ' on the first row of its entry.
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 3).Text = "Salary"
                                        ' The amount columns 4 to 7 come from the first four
                                        ' children by position, not by name. If a child is
                                        ' missing, the indexer returns Nothing, the InnerText call
                                        ' fails and is resumed, and that cell is left unchanged.
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 4).Text = subPart.ChildNodes(0).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 5).Text = subPart.ChildNodes(1).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 6).Text = subPart.ChildNodes(2).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 7).Text = subPart.ChildNodes(3).InnerText
                                        ' The fifth child is optional. When it is absent, column 8
                                        ' is cleared explicitly so no text from an earlier import
                                        ' remains there.
                                        If subPart.ChildNodes(4) IsNot Nothing Then
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = subPart.ChildNodes(4).InnerText
                                        Else
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = ""
                                        End If
                                    Case "IncFromHP"
                                        ' Each head other than Salary opens a new row below the
                                        ' current one.
                                        RowCnt = RowCnt + 1
                                        ' Grows the grid by exactly one row once RowCnt equals
                                        ' RowCount, which keeps every index written below within
                                        ' range.
                                        If Not RowCnt < sprITR2SchdFSI_Sheet1.RowCount Then
                                            sprITR2SchdFSI_Sheet1.RowCount += 1
                                        End If
                                        ' Repeats the identifiers captured earlier, which relies
                                        ' on CountryName, CountryCode and TaxIdentificationNo
                                        ' appearing before this head in document order.
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 0).Text = countryName
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 1).Text = countryCode
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 2).Text = taxIdentificationNo
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 3).Text = "House Property"
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 4).Text = subPart.ChildNodes(0).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 5).Text = subPart.ChildNodes(1).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 6).Text = subPart.ChildNodes(2).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 7).Text = subPart.ChildNodes(3).InnerText
                                        If subPart.ChildNodes(4) IsNot Nothing Then
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = subPart.ChildNodes(4).InnerText
                                        Else
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = ""
                                        End If
                                    Case "IncFromBusiness"
                                        ' Same new-row and identifier-copy steps as the house
                                        ' property head, labelled Business or Profession.
                                        RowCnt = RowCnt + 1
                                        If Not RowCnt < sprITR2SchdFSI_Sheet1.RowCount Then
                                            sprITR2SchdFSI_Sheet1.RowCount += 1
                                        End If
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 0).Text = countryName
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 1).Text = countryCode
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 2).Text = taxIdentificationNo
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 3).Text = "Business or Profession"
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 4).Text = subPart.ChildNodes(0).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 5).Text = subPart.ChildNodes(1).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 6).Text = subPart.ChildNodes(2).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 7).Text = subPart.ChildNodes(3).InnerText
                                        If subPart.ChildNodes(4) IsNot Nothing Then
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = subPart.ChildNodes(4).InnerText
                                        Else
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = ""
                                        End If
                                    Case "IncCapGain"
                                        ' Same new-row and identifier-copy steps, labelled Capital
                                        ' Gain.
                                        RowCnt = RowCnt + 1
                                        If Not RowCnt < sprITR2SchdFSI_Sheet1.RowCount Then
                                            sprITR2SchdFSI_Sheet1.RowCount += 1
                                        End If
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 0).Text = countryName
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 1).Text = countryCode
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 2).Text = taxIdentificationNo
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 3).Text = "Capital Gain"
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 4).Text = subPart.ChildNodes(0).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 5).Text = subPart.ChildNodes(1).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 6).Text = subPart.ChildNodes(2).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 7).Text = subPart.ChildNodes(3).InnerText
                                        If subPart.ChildNodes(4) IsNot Nothing Then
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = subPart.ChildNodes(4).InnerText
                                        Else
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = ""
                                        End If
                                    Case "IncOthSrc"
                                        ' Same new-row and identifier-copy steps, labelled Other
                                        ' Sources.
                                        RowCnt = RowCnt + 1
                                        If Not RowCnt < sprITR2SchdFSI_Sheet1.RowCount Then
                                            sprITR2SchdFSI_Sheet1.RowCount += 1
                                        End If
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 0).Text = countryName
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 1).Text = countryCode
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 2).Text = taxIdentificationNo
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 3).Text = "Other Sources"
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 4).Text = subPart.ChildNodes(0).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 5).Text = subPart.ChildNodes(1).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 6).Text = subPart.ChildNodes(2).InnerText
                                        Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 7).Text = subPart.ChildNodes(3).InnerText
                                        If subPart.ChildNodes(4) IsNot Nothing Then
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = subPart.ChildNodes(4).InnerText
                                        Else
                                            Me.sprITR2SchdFSI_Sheet1.Cells(RowCnt, 8).Text = ""
                                        End If
                                    ' Writes no cells and only moves past the last head row, so
                                    ' the next entry's identifiers and Salary start on a fresh row
                                    ' instead of overwriting that head.
                                    Case "TotalCountryWise"
                                        RowCnt = RowCnt + 1
                                        If Not RowCnt < sprITR2SchdFSI_Sheet1.RowCount Then
                                            sprITR2SchdFSI_Sheet1.RowCount += 1
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next k
        End If
    End Sub
    ''' <summary>
    ''' Writes one grid row for each ScheduleTR child that has content, matching its fields by name
    ''' so their order does not matter. Summary values that are direct children of the root go into
    ''' separate form controls.
    ''' </summary>
    Private Sub ImportScheduleTR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' As in the FSI import, any statement that fails is skipped and the rest of the import
        ' still runs.
        On Error Resume Next
        Dim xnod As XmlNode
        Dim part As XmlNode
        xnod = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xnod Is Nothing Then Exit Sub

        If xnod.HasChildNodes Then
            ' rowCnt advances only after a ScheduleTR entry that has children, so empty entries do
            ' not leave blank rows.
            Dim rowCnt As Integer = 0
            For k As Integer = 0 To xnod.ChildNodes.Count - 1
                part = xnod.ChildNodes(k)
                If part Is Nothing Then Continue For
                Select Case part.Name.Replace(strVar, "")
                    Case "ScheduleTR"
                        If part.HasChildNodes Then
                            ' The grid is grown before the entry is filled, rather than presized,
                            ' so the row index is always valid for the writes below.
                            If Not rowCnt < sprITR2SchdTR_Sheet1.RowCount Then
                                sprITR2SchdTR_Sheet1.RowCount += 1
                            End If
                            For c As Integer = 0 To part.ChildNodes.Count - 1
                                Dim subPart As XmlNode = part.ChildNodes(c)
                                If subPart Is Nothing Then Continue For
                                ' Unrecognised field names fall through without effect. A repeated
                                ' field overwrites the same cell, and the last value wins.
                                Select Case subPart.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        Me.sprITR2SchdTR_Sheet1.Cells(rowCnt, 0).Text = subPart.InnerText
                                    Case "CountryCode"
                                        Me.sprITR2SchdTR_Sheet1.Cells(rowCnt, 1).Text = subPart.InnerText
                                    Case "TaxIdentificationNo"
                                        Me.sprITR2SchdTR_Sheet1.Cells(rowCnt, 2).Text = subPart.InnerText
                                    Case "TaxPaidOutsideIndia"
                                        Me.sprITR2SchdTR_Sheet1.Cells(rowCnt, 3).Text = subPart.InnerText
                                    Case "TaxReliefOutsideIndia"
                                        Me.sprITR2SchdTR_Sheet1.Cells(rowCnt, 4).Text = subPart.InnerText
                                    Case "ReliefClaimedUsSection"
                                        Me.sprITR2SchdTR_Sheet1.Cells(rowCnt, 5).Text = subPart.InnerText
                                End Select
                            Next
                            ' Moves the index past the row just filled so the next ScheduleTR
                            ' entry writes the following row.
                            rowCnt += 1
                        End If
                    ' Totals and flags sit directly under the root rather than inside any
                    ' ScheduleTR entry. If one repeats, each occurrence overwrites the control, so
                    ' the last one wins.
                    Case "TotalTaxPaidOutsideIndia"
                        Me.txtTotTaxOnFSI.Text = part.InnerText
                    Case "TaxReliefOutsideIndiaDTAA"
                        Me.txtTotIncDTAAppl.Text = part.InnerText
                    Case "TaxReliefOutsideIndiaNotDTAA"
                        Me.txtTotIncDTANotAppl.Text = part.InnerText
                    Case "TaxPaidOutsideIndFlg"
                        ' The combo box Text is set straight from the raw XML value, with no
                        ' mapping to the list's items applied here.
                        Me.cboTR.Text = part.InnerText
                    Case "AmtTaxRefunded"
                        Me.txtTotalTaxRefund.Text = part.InnerText
                    Case "AssmtYrTaxRelief"
                        Me.txtTaxReliefAY.Text = part.InnerText
                End Select
            Next k
        End If
    End Sub
End Class

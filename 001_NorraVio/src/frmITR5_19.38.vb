' Reads two parts of a loaded XML return document into the form's grids and text boxes.
' ImportScheduleVIA fills the deduction grid in two passes: claimed amounts add labelled rows,
' then allowable amounts are matched to those rows by label. ImportITRScheduleAMT_AMTC copies
' values into fixed cells of the AMT grid and the AMTC grid. Both locate their section with an
' XPath query through XmlDoc and nsmgr. Both compare element names with the prefix in strVar
' removed. Both run under On Error Resume Next, so a statement that fails is skipped and the
' import carries on.
Imports System.Xml
Imports System.Xml.XPath
Imports ElvaTec
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleVIA()
        ' Any failing statement, such as a cell write, is skipped and the loop continues, so
        ' partly filled grids are possible.
        On Error Resume Next
        ' Next free row in the deduction grid; only the claimed-amount pass advances it.
        Dim i As Integer = 0
        ' The "//" query searches the whole document and returns only the first matching element.
        Dim xmlParent As Xml.XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleVIA", nsmgr)
        If xmlParent Is Nothing Then
            Exit Sub
        End If
        If xmlParent.HasChildNodes Then
            Dim xmlChild As Xml.XmlNode
            For j = 0 To xmlParent.ChildNodes.Count - 1
                xmlChild = xmlParent.ChildNodes(j)

                If Not xmlChild Is Nothing Then
                    ' Removing the strVar prefix lets the case labels be bare element names.
                    Select Case xmlChild.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If xmlChild.HasChildNodes Then
                                For k = 0 To xmlChild.ChildNodes.Count - 1
                                    ' And evaluates every test. An entry becomes a row only if it
                                    ' has text and is not one of the three total elements; the
                                    ' else branch receives the totals and any empty entries.
                                    If xmlChild.ChildNodes.Item(k).InnerText <> "" And xmlChild.ChildNodes.Item(k).Name <> strVar + "TotalChapVIADeductions" And xmlChild.ChildNodes.Item(k).Name <> strVar + "TotPartBchapterVIA" And xmlChild.ChildNodes.Item(k).Name <> strVar + "TotPartCchapterVIA" Then
                                        ' Grows the grid one row at a time. With RowCount 5, the
                                        ' sixth entry (i = 5) raises it to 6.
                                        If i >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' The row label is the element name with the literal
                                        ' "ITRForm:Section" removed. Later passes match on this
                                        ' text, so both passes must derive it the same way.
                                        sprDeduction_Sheet1.Cells(i, 0).Text = xmlChild.ChildNodes.Item(k).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(i, 1).Text = xmlChild.ChildNodes.Item(k).InnerText
                                        i = i + 1
                                    Else
                                        ' Of the three totals, only this one is shown; the other
                                        ' two are dropped. An empty total element also lands here
                                        ' and blanks the text box.
                                        If xmlChild.ChildNodes.Item(k).Name = strVar + "TotalChapVIADeductions" Then
                                            txtTotalDeduction.Text = xmlChild.ChildNodes.Item(k).InnerText

                                        End If
                                    End If
                                Next
                            End If
                        ' Fills column 2 of rows already labelled by the claimed pass. If this
                        ' element comes first among its siblings, only labels already in the grid
                        ' can match.
                        Case "DeductUndChapVIA"
                            If xmlChild.HasChildNodes Then
                                For k = 0 To xmlChild.ChildNodes.Count - 1
                                    If xmlChild.ChildNodes.Item(k).InnerText <> "" And xmlChild.ChildNodes.Item(k).Name <> strVar + "TotalChapVIADeductions" And xmlChild.ChildNodes.Item(k).Name <> strVar + "TotPartBchapterVIA" And xmlChild.ChildNodes.Item(k).Name <> strVar + "TotPartCchapterVIA" Then

                                        ' Val returns 0 for non-numeric text, so such entries are
                                        ' ignored along with zero and negative amounts.
                                        If Val(xmlChild.ChildNodes.Item(k).InnerText) > 0 Then
                                            ' Searches only the non-empty rows and stops at the
                                            ' first label match. An allowable amount for a section
                                            ' with no claimed row is discarded.
                                            For l = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(l, 0).Text = xmlChild.ChildNodes.Item(k).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(l, 2).Text = xmlChild.ChildNodes.Item(k).InnerText
                                                    Exit For
                                                End If


                                            Next
                                        End If
                                    Else
                                        If xmlChild.ChildNodes.Item(k).Name = strVar + "TotalChapVIADeductions" Then
                                            txtTotalDeductionAllowable.Text = xmlChild.ChildNodes.Item(k).InnerText
                                        End If
                                    End If
                                Next
                            End If
                        Case Else

                    End Select
                End If
            Next
        End If
        ' Calls the grid's change handler directly, as if cell (0,0) had changed, so the handler
        ' runs once on the imported data.
        sprDeduction_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), 0, 0))
    End Sub
    ''' <summary>
    ''' Imports the AMT section first and then the AMTC section. A missing AMT section does not stop
    ''' the AMTC import.
    ''' </summary>
    Private Sub ImportITRScheduleAMT_AMTC()
        On Error Resume Next

        Dim xmlParent As Xml.XmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAMT", nsmgr)
        Dim xmlChild As Xml.XmlNode
        ' The empty branch skips the AMT section but still falls through to the AMTC lookup below.
        If xmlParent Is Nothing Then
        Else
            If xmlParent.HasChildNodes Then
                For j = 0 To xmlParent.ChildNodes.Count - 1
                    xmlChild = xmlParent.ChildNodes(j)
                    'AMT  

                    If Not xmlChild Is Nothing Then
                        'AMT  
                        Select Case xmlChild.Name.Replace(strVar, "")
                            Case "TotalIncItem11"
                                ' This value is copied as raw text. The Val-based cells below show
                                ' "0" for empty text and drop trailing non-numeric characters, so
                                ' "12abc" becomes 12.
                                sprSCHAMT_Sheet1.Cells(0, 3).Text = xmlChild.InnerText
                            Case "AdjustmentSec115JC"
                                If xmlChild.HasChildNodes Then
                                    For k = 0 To xmlChild.ChildNodes.Count - 1
                                        If Not xmlChild.ChildNodes.Item(k) Is Nothing Then
                                            ' Each adjustment element has a fixed row, 2 to 5, in
                                            ' column 3.
                                            Select Case xmlChild.ChildNodes.Item(k).Name.Replace(strVar, "")
                                                Case "DeductClaimSec6A"
                                                    sprSCHAMT_Sheet1.Cells(2, 3).Text = Val(xmlChild.ChildNodes.Item(k).InnerText)
                                                Case "DeductClaimSec10AA"
                                                    sprSCHAMT_Sheet1.Cells(3, 3).Text = Val(xmlChild.ChildNodes.Item(k).InnerText)
                                                Case "DeductClaimSec35AD"
                                                    sprSCHAMT_Sheet1.Cells(4, 3).Text = Val(xmlChild.ChildNodes.Item(k).InnerText)
                                                Case "Total"
                                                    sprSCHAMT_Sheet1.Cells(5, 3).Text = Val(xmlChild.ChildNodes.Item(k).InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "AdjustedUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(6, 3).Text = Val(xmlChild.InnerText)
                            Case "TaxPayableUnderSec115JC"
                                sprSCHAMT_Sheet1.Cells(7, 3).Text = Val(xmlChild.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        ' Detail blocks start at row 7 of the AMTC grid. Rows 0 to 2 take the summary amounts and
        ' rows 14 to 17 take the current-year and total lines.
        Dim tempAMTCRow As Integer = 7
        xmlParent = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAMTC", nsmgr)
        If xmlParent Is Nothing Then
            Exit Sub
        End If
        If xmlParent.HasChildNodes Then
            For j = 0 To xmlParent.ChildNodes.Count - 1
                xmlChild = xmlParent.ChildNodes(j)
                'AMTC  
                If Not xmlChild Is Nothing Then
                    Select Case xmlChild.Name.Replace(strVar, "")
                        Case "TaxSection115JC"
                            sprSchAMTC_Sheet1.Cells(0, 5).Text = Val(xmlChild.InnerText)
                        Case "TaxOthProvisions"
                            sprSchAMTC_Sheet1.Cells(1, 5).Text = Val(xmlChild.InnerText)
                        Case "AmtTaxCreditAvailable"
                            sprSchAMTC_Sheet1.Cells(2, 5).Text = Val(xmlChild.InnerText)
                        ' Each detail block writes up to six columns of the current row. Detail
                        ' cells keep the raw text rather than passing it through Val.
                        Case "ScheduleAMTCDtls"
                            If xmlChild.HasChildNodes Then
                                For k = 0 To xmlChild.ChildNodes.Count - 1
                                    If Not xmlChild.ChildNodes.Item(k) Is Nothing Then

                                        Select Case xmlChild.ChildNodes.Item(k).Name.Replace(strVar, "")
                                            Case "AssYr"
                                                sprSchAMTC_Sheet1.Cells(tempAMTCRow, 0).Text = xmlChild.ChildNodes.Item(k).InnerText
                                            Case "AmtCreditFwd"
                                                sprSchAMTC_Sheet1.Cells(tempAMTCRow, 1).Text = xmlChild.ChildNodes.Item(k).InnerText
                                            Case "AmtCreditSetOfEy"
                                                sprSchAMTC_Sheet1.Cells(tempAMTCRow, 2).Text = xmlChild.ChildNodes.Item(k).InnerText
                                            Case "AmtCreditBalBroughtFwd"
                                                sprSchAMTC_Sheet1.Cells(tempAMTCRow, 3).Text = xmlChild.ChildNodes.Item(k).InnerText
                                            Case "AmtCreditUtilized"
                                                sprSchAMTC_Sheet1.Cells(tempAMTCRow, 4).Text = xmlChild.ChildNodes.Item(k).InnerText
                                            Case "BalAmtCreditCarryFwd"
                                                sprSchAMTC_Sheet1.Cells(tempAMTCRow, 5).Text = xmlChild.ChildNodes.Item(k).InnerText
                                                ' The row advances only when BalAmtCreditCarryFwd is
                                                ' read. A block without that element shares its row
                                                ' with the next block, which overwrites matching
                                                ' columns. Seven complete blocks fill rows 7 to 13.
                                                tempAMTCRow = tempAMTCRow + 1
                                        End Select
                                    End If
                                Next
                            End If
                        ' This element is deliberately matched and ignored, so it writes nothing.
                        Case "CurrAssYr"
                        Case "CurrYrAmtCreditFwd"
                            ' Current-year credit goes to row 14: the amount in column 1 and the
                            ' carry-forward in column 5.
                            sprSchAMTC_Sheet1.Cells(14, 1).Text = xmlChild.InnerText
                        Case "CurrYrCreditCarryFwd"
                            sprSchAMTC_Sheet1.Cells(14, 5).Text = xmlChild.InnerText
                        Case "TotAMTGross"
                            ' Totals fill row 15, columns 1 to 5, in the same column order as the
                            ' detail rows.
                            sprSchAMTC_Sheet1.Cells(15, 1).Text = xmlChild.InnerText
                        Case "TotSetOffEys"
                            sprSchAMTC_Sheet1.Cells(15, 2).Text = xmlChild.InnerText
                        Case "TotBalBF"
                            sprSchAMTC_Sheet1.Cells(15, 3).Text = xmlChild.InnerText
                        Case "TotAmtCreditUtilisedCY"
                            sprSchAMTC_Sheet1.Cells(15, 4).Text = xmlChild.InnerText
                        Case "TotBalAMTCreditCF"
                            sprSchAMTC_Sheet1.Cells(15, 5).Text = xmlChild.InnerText
                        ' Rows 16 and 17 hold single values in column 5, matching the summary
                        ' cells in rows 0 to 2.
                        Case "TaxSection115JD"
                            sprSchAMTC_Sheet1.Cells(16, 5).Text = xmlChild.InnerText
                        Case "AmtLiabilityAvailable"
                            sprSchAMTC_Sheet1.Cells(17, 5).Text = xmlChild.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

End Class

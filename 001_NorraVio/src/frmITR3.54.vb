' Fills the frmITR3 form from a parsed XML return. A salary schedule goes into the sprSalary grid,
' and its itemised other allowances go into the sprOtherAllowanceDetails grid. Verification and
' tax return preparer details go into text boxes, a mask box and a combo box. One method reads
' three sections in a fixed order: ScheduleS, then Verification, then TaxReturnPreparer. Each is
' found anywhere in the document by an XPath built from the caller's prefix strVar and resolved
' through the caller's namespace manager, and a missing section ends the import, so a later
' section is read only when every earlier one exists.
Imports System.Xml
Imports Microsoft.Office.Interop
Imports S = Microsoft.Office.Interop.Word.WdParagraphAlignment
Imports F = FarPoint.Win.Spread.CellHorizontalAlignment
Imports G = Microsoft.Office.Interop.Word.WdUnits
Imports E = Microsoft.Office.Interop.Word.WdLineSpacing
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Element names are matched after strVar is removed from them, so the caller must pass the
    ''' prefix that appears in the node names and that nsmgr can resolve in the XPath. Values are
    ''' copied as raw text with no numeric checking, and a cell or box is overwritten only where a
    ''' matching element is found.
    ''' </summary>
    Private Sub ImportVerification_TRP_SchS(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim i As Integer
        Dim xNode, childNode As XmlNode
        Dim xADNode As XmlNode
        Dim j As Integer
        Dim q As Integer
        ' With Resume Next in force, a failing statement is skipped and the import carries on with
        ' the next one, so partial data can be loaded without any error reaching the caller.
        On Error Resume Next

        xNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleS", nsmgr)
        ' Leaving here also skips the Verification and TaxReturnPreparer sections below.
        If xNode Is Nothing Then Exit Sub

        If xNode.HasChildNodes Then
            ' The grid grows to one row per ScheduleS child only when there are more than five
            ' children; with five or fewer, the current row count is left as it is.
            If xNode.ChildNodes.Count > 5 Then
                sprSalary_Sheet1.RowCount = xNode.ChildNodes.Count

            End If
            With sprSalary_Sheet1
                ' The grid row is the child's position i under ScheduleS, not a count of Salaries
                ' elements, so a non-Salaries child also uses up an index. Example: children
                ' Salaries, Salaries, TotIncUnderHeadSalaries fill rows 0 and 1, and index 2 only
                ' writes the text box.
                For i = 0 To xNode.ChildNodes.Count - 1
                    childNode = xNode.ChildNodes(i)
                    If Not childNode Is Nothing Then
                        ' Replace removes strVar wherever it occurs in the name, so with strVar
                        ' "pfx:" the name "pfx:Salaries" matches Salaries.
                        Select Case childNode.Name.Replace(strVar, "")
                            Case "Salaries"
                                If childNode.HasChildNodes Then
                                    With childNode
                                        For j = 0 To .ChildNodes.Count - 1
                                            xADNode = childNode.ChildNodes(j)
                                            If Not xADNode Is Nothing Then
                                                Select Case xADNode.Name.Replace(strVar, "")
                                                    Case "NameOfEmployer"
                                                        ' Columns 0 to 5 hold employer name, PAN and the
                                                        ' four address parts. Columns 6 to 15 hold the
                                                        ' salary figures, placed out of XML order: the three
                                                        ' exemptions go to 7 to 9 and the other-allowance
                                                        ' total to 10.
                                                        sprSalary_Sheet1.Cells(i, 0).Text = xADNode.InnerText
                                                    Case "PANofEmployer"
                                                        sprSalary_Sheet1.Cells(i, 1).Text = xADNode.InnerText
                                                    Case "AddressDetail"
                                                        For k As Integer = 0 To xADNode.ChildNodes.Count - 1
                                                            Select Case xADNode.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "AddrDetail"
                                                                    sprSalary_Sheet1.Cells(i, 2).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "CityOrTownOrDistrict"
                                                                    sprSalary_Sheet1.Cells(i, 3).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "StateCode"
                                                                    ' The state code is translated by DecodeState rather
                                                                    ' than copied, unlike the other address parts.
                                                                    sprSalary_Sheet1.Cells(i, 4).Text = DecodeState(xADNode.ChildNodes(k).InnerText)
                                                                Case "PinCode"
                                                                    sprSalary_Sheet1.Cells(i, 5).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)

                                                            End Select
                                                        Next

                                                    Case "Salarys"
                                                        For k As Integer = 0 To xADNode.ChildNodes.Count - 1
                                                            Select Case xADNode.ChildNodes(k).Name.Replace(strVar, "")
                                                                Case "Salary"
                                                                    sprSalary_Sheet1.Cells(i, 6).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "AllowancesNotExempt"
                                                                    sprSalary_Sheet1.Cells(i, 11).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "ValueOfPerquisites"
                                                                    sprSalary_Sheet1.Cells(i, 12).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "ProfitsinLieuOfSalary"
                                                                    sprSalary_Sheet1.Cells(i, 13).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "DeductionUnderSection16"
                                                                    sprSalary_Sheet1.Cells(i, 14).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "IncomeFromSalary"
                                                                    sprSalary_Sheet1.Cells(i, 15).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "ExemptUSection10Travel"
                                                                    sprSalary_Sheet1.Cells(i, 7).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "ExemptUSection10NonMonetary"
                                                                    sprSalary_Sheet1.Cells(i, 8).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "ExemptUSection10HouseRent"
                                                                    sprSalary_Sheet1.Cells(i, 9).Text = IIf(xADNode.ChildNodes(k) Is Nothing, 0, xADNode.ChildNodes(k).InnerText)
                                                                Case "OtherAllowances"
                                                                    ' Each OtherAllowances element resets the detail
                                                                    ' grid to ten rows, while q keeps running across all
                                                                    ' employers, so every employer's detail rows land
                                                                    ' one after another in the same grid.
                                                                    sprOtherAllowanceDetails_Sheet1.RowCount = 10
                                                                    With xADNode.ChildNodes(k)
                                                                        For l As Integer = 0 To .ChildNodes.Count - 1
                                                                            Select Case .ChildNodes(l).Name.Replace(strVar, "")
                                                                                Case "OthersIncDtls"
                                                                                    ' Column 0 stores i + 1, the 1-based position of the
                                                                                    ' owning Salaries element under ScheduleS, which
                                                                                    ' ties each detail row back to salary grid row i;
                                                                                    ' details under row 1 carry 2.
                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(q, 0).Text = i + 1
                                                                                    With .ChildNodes(l)
                                                                                        For m As Integer = 0 To .ChildNodes.Count - 1
                                                                                            Select Case .ChildNodes(m).Name.Replace(strVar, "")
                                                                                                Case "NatureDesc"
                                                                                                    ' This cell is set through Value rather than Text,
                                                                                                    ' unlike the other cells filled here.
                                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(q, 1).Value = IIf(.ChildNodes(m) Is Nothing, "OTH", .ChildNodes(m).InnerText)
                                                                                                Case "OthNatOfInc"
                                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(q, 3).Text = IIf(.ChildNodes(m) Is Nothing, 0, .ChildNodes(m).InnerText)
                                                                                                Case "OthAmount"
                                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(q, 2).Text = IIf(.ChildNodes(m) Is Nothing, 0, .ChildNodes(m).InnerText)
                                                                                                    ' q starts at 0 and advances only after OthAmount,
                                                                                                    ' so within each OthersIncDtls the NatureDesc and
                                                                                                    ' OthNatOfInc elements must come before OthAmount to
                                                                                                    ' share its row. With two detail entries the first
                                                                                                    ' fills row 0 and the second row 1; a description
                                                                                                    ' placed after its amount would land on the next
                                                                                                    ' row.
                                                                                                    q += 1


                                                                                            End Select
                                                                                        Next
                                                                                    End With
                                                                                ' The allowance total goes to the salary grid,
                                                                                ' column 10, not to the detail grid.
                                                                                Case "OthersIncTotal"
                                                                                    sprSalary_Sheet1.Cells(i, 10).Text = IIf(.ChildNodes(l) Is Nothing, 0, .ChildNodes(l).InnerText)
                                                                            End Select
                                                                        Next
                                                                    End With
                                                            End Select
                                                        Next
                                                End Select
                                            End If
                                        Next

                                    End With
                                End If
                            ' The overall salary income goes to a text box, not to any grid row,
                            ' though this child still uses up index i.
                            Case "TotIncUnderHeadSalaries"
                                txtSalaryIncome.Text = childNode.InnerText
                        End Select
                    End If
                Next
            End With
        End If
        ' Calls the detail grid's change handler directly with no sender or event arguments, so
        ' whatever it derives from the just-filled rows is refreshed. It runs only when ScheduleS
        ' was found, after all its rows are written.
        sprOtherAllowanceDetails_Change(Nothing, Nothing)

        xNode = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)

        ' A missing Verification section also stops the TaxReturnPreparer import below.
        If xNode Is Nothing Then Exit Sub

        If xNode.HasChildNodes Then
            With xNode
                For i = 0 To .ChildNodes.Count - 1
                    childNode = xNode.ChildNodes(i)
                    If Not childNode Is Nothing Then
                        Select Case childNode.Name.Replace(strVar, "")
                            Case "Declaration"
                                With childNode
                                    For j = 0 To .ChildNodes.Count - 1
                                        Select Case .ChildNodes(j).Name.Replace(strVar, "")
                                            Case "AssesseeVerName"
                                                txtFullName.Text = .ChildNodes(j).InnerText
                                            Case "FatherName"
                                                txtFatherName.Text = .ChildNodes(j).InnerText
                                            Case "AssesseeVerPAN"
                                                txtVerificationPAN.Text = .ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End With
                            Case "Capacity"
                                ' Capacity codes S, R and K map to combo positions 0, 1 and 2 in
                                ' that order; any other code leaves the current selection
                                ' unchanged.
                                If childNode.InnerText = "S" Then
                                    cboCapacity.SelectedIndex = 0
                                ElseIf childNode.InnerText = "R" Then
                                    cboCapacity.SelectedIndex = 1
                                ElseIf childNode.InnerText = "K" Then
                                    cboCapacity.SelectedIndex = 2
                                End If
                            Case "Place"
                                txtFormPlace.Text = childNode.InnerText
                            Case "Date"
                                ' CDate parses the text by the current culture settings, and the
                                ' result is shown again as day/month/year. If parsing fails,
                                ' Resume Next skips the whole assignment and the mask keeps its
                                ' previous text.
                                mskFormDate.Text = Format(CDate(childNode.InnerText), "dd/MM/yyyy")


                        End Select
                    End If
                Next
            End With
        End If


        ' Read last, and only when both earlier sections exist; each of its three fields is copied
        ' as text, and an absent one leaves its box as it was.
        xNode = XmlDoc.SelectSingleNode("//" & strVar & "TaxReturnPreparer", nsmgr)
        If xNode Is Nothing Then Exit Sub

        If xNode.HasChildNodes Then
            With xNode
                For i = 0 To .ChildNodes.Count - 1
                    childNode = xNode.ChildNodes(i)
                    If Not childNode Is Nothing Then
                        Select Case childNode.Name.Replace(strVar, "")
                            Case "IdentificationNoOfTRP"
                                txtTRPIDNo.Text = childNode.InnerText
                            Case "NameOfTRP"
                                txtTRPName.Text = childNode.InnerText
                            Case "ReImbFrmGov"
                                txtTRPAmount.Text = childNode.InnerText
                        End Select
                    End If
                Next
            End With
        End If

    End Sub
End Class

' Fills the form's salary grids and text boxes, its verification fields and its tax return
' preparer fields from a loaded return XML document. One routine reads three sections in a fixed
' order: ScheduleS, then Verification, then TaxReturnPreparer. Each section is found by an XPath
' search for the first element named strVar plus the section name. Child element names have strVar
' removed and are matched against fixed names, and each match writes its text into one control or
' grid cell. Rows in three salary detail grids are tied to their employer row through a counter
' shared across the whole ScheduleS pass.
Imports System.Xml
Imports FarPoint.Win.Spread
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads from XmlDoc through nsmgr, which must resolve any prefix contained in strVar for the
    ''' XPath searches to match. Only the form's controls are written; the arguments are not
    ''' reassigned.
    ''' </summary>
    Private Sub ImportVerification_TRP_SchS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' After any runtime error, execution continues at the next statement, so a failing lookup
        ' or cell write leaves only that field unset and the import carries on. Code added here
        ' inherits this behaviour and will not report its own errors.
        On Error Resume Next
        Dim nodelist As XmlNode
        Dim node1 As XmlNode
        Dim nodeTRP As XmlNode

        ' Starts at 0 and is raised by one for each GrossSalary element met anywhere in ScheduleS,
        ' and is never reset. It therefore numbers employers 1, 2, 3 in document order, and its
        ' current value is written to column 0 of every detail row as the link back to the
        ' employer.
        Dim intCounter As Short
        Dim intIndex, intIndex1 As Integer

        ' Despite its name, nodelist holds one section element, not a list. The // path matches
        ' the first element of that name at any depth. For example, with strVar "p:" the search is
        ' "//p:ScheduleS".
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleS", nsmgr)
        If nodelist IsNot Nothing Then
            If nodelist.HasChildNodes = True Then
                ' intIndex counts every child of ScheduleS, not only Salaries children, and it is
                ' reused below as the salary grid row.
                For intIndex = 0 To nodelist.ChildNodes.Count - 1
                    node1 = nodelist.ChildNodes(intIndex)
                    If node1 IsNot Nothing Then
                        ' Replace removes strVar wherever it occurs in the name, not only at the
                        ' start. With strVar "p:", "p:Salaries" becomes "Salaries" before
                        ' matching.
                        Select Case node1.Name.Replace(strVar, "")
                            Case "Salaries"
                                Dim noderowSal As XmlNode
                                If node1.HasChildNodes = True Then
                                    ' Each Salaries element goes to the grid row equal to its
                                    ' position among all ScheduleS children. At most one row is
                                    ' added per element, so rows 0, 1, 2 are filled in sequence
                                    ' only while Salaries elements come first. A later element
                                    ' whose index runs past the added row fails its cell writes,
                                    ' and those failures are skipped.
                                    If intIndex > sprSalary_Sheet1.RowCount - 1 Then
                                        sprSalary_Sheet1.RowCount += 1
                                    End If
                                    For intIndex1 = 0 To node1.ChildNodes.Count - 1
                                        noderowSal = node1.ChildNodes(intIndex1)
                                        If noderowSal IsNot Nothing Then
                                            Select Case noderowSal.Name.Replace(strVar, "")
                                                Case "NameOfEmployer"
                                                    sprSalary_Sheet1.Cells(intIndex, 0).Text = noderowSal.InnerText
                                                Case "NatureOfEmployment"
                                                    ' Nature of employment is set through Value while
                                                    ' the employer name uses Text, so the cell type
                                                    ' decides how the string is shown.
                                                    sprSalary_Sheet1.Cells(intIndex, 9).Value = noderowSal.InnerText
                                                Case "TANofEmployer"
                                                    sprSalary_Sheet1.Cells(intIndex, 1).Value = noderowSal.InnerText
                                                Case "AddressDetail"
                                                    ' Address parts fill columns 10 to 14 of the same
                                                    ' employer row, one column per recognised child
                                                    ' name. Unknown children are ignored.
                                                    For intIndex2 As Integer = 0 To noderowSal.ChildNodes.Count - 1
                                                        Select Case noderowSal.ChildNodes(intIndex2).Name.Replace(strVar, "")
                                                            Case "AddrDetail"
                                                                sprSalary_Sheet1.Cells(intIndex, 10).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                            Case "CityOrTownOrDistrict"
                                                                sprSalary_Sheet1.Cells(intIndex, 11).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                            Case "StateCode"
                                                                ' The state code goes through DecodeState before it
                                                                ' reaches the cell, unlike the other address parts,
                                                                ' which are copied as raw text.
                                                                sprSalary_Sheet1.Cells(intIndex, 12).Text = DecodeState(noderowSal.ChildNodes(intIndex2).InnerText)
                                                            Case "PinCode"
                                                                sprSalary_Sheet1.Cells(intIndex, 13).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                            Case "ZipCode"
                                                                sprSalary_Sheet1.Cells(intIndex, 14).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                        End Select
                                                    Next

                                                ' The amounts inside Salarys fill columns 2, 4, 6
                                                ' and 8 of the employer row. Each of the three
                                                ' Nature elements appends rows to its own detail
                                                ' grid.
                                                Case "Salarys"
                                                    For intIndex2 As Integer = 0 To noderowSal.ChildNodes.Count - 1
                                                        Select Case noderowSal.ChildNodes(intIndex2).Name.Replace(strVar, "")
                                                            Case "GrossSalary"
                                                                sprSalary_Sheet1.Cells(intIndex, 8).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                                ' The counter is raised here, so GrossSalary must
                                                                ' come before the Nature elements of the same
                                                                ' employer for their detail rows to carry that
                                                                ' employer's number. If it comes after them, those
                                                                ' rows get the previous employer's number, or 0 for
                                                                ' the first employer.
                                                                intCounter += 1
                                                            Case "Salary"
                                                                sprSalary_Sheet1.Cells(intIndex, 2).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                            Case "NatureOfSalary"
                                                                Dim intRow As Short
                                                                ' New detail rows are appended after the rows
                                                                ' already holding data, so repeated employers add to
                                                                ' the grid instead of overwriting it. A negative
                                                                ' count falls back to row 0.
                                                                If sprsal171_Sheet1.NonEmptyRowCount >= 0 Then intRow = sprsal171_Sheet1.NonEmptyRowCount Else intRow = 0
                                                                Dim nodeOth As XmlNode
                                                                nodeOth = noderowSal.ChildNodes(intIndex2)
                                                                For intIndex3 As Integer = 0 To nodeOth.ChildNodes.Count - 1
                                                                    Select Case nodeOth.ChildNodes(intIndex3).Name.Replace(strVar, "")
                                                                        Case "OthersIncDtls"
                                                                            ' The grid is grown whenever the write row reaches
                                                                            ' the last row, which keeps one empty row below the
                                                                            ' data. With RowCount 3 and intRow 2, RowCount
                                                                            ' becomes 4 before row 2 is written.
                                                                            If intRow >= sprsal171_Sheet1.RowCount - 1 Then
                                                                                sprsal171_Sheet1.RowCount += 1
                                                                            End If
                                                                            Dim noderowOth As XmlNode
                                                                            noderowOth = nodeOth.ChildNodes(intIndex3)
                                                                            ' The employer number goes in column 0 before the
                                                                            ' fields are read. For the second employer,
                                                                            ' intCounter is 2 and every row appended here holds
                                                                            ' 2.
                                                                            sprsal171_Sheet1.Cells(intRow, 0).Value = intCounter
                                                                            For intIndex4 As Integer = 0 To noderowOth.ChildNodes.Count - 1
                                                                                Select Case noderowOth.ChildNodes(intIndex4).Name.Replace(strVar, "")
                                                                                    Case "NatureDesc"
                                                                                        ' Description, other-nature text and amount go to
                                                                                        ' columns 1, 3 and 2 respectively.
                                                                                        sprsal171_Sheet1.Cells(intRow, 1).Value = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, "OTH", noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                    Case "OthNatOfInc"
                                                                                        sprsal171_Sheet1.Cells(intRow, 3).Text = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, 0, noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                    Case "OthAmount"
                                                                                        sprsal171_Sheet1.Cells(intRow, 2).Value = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, 0, noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                        ' Only OthAmount moves to the next row, so it closes
                                                                                        ' a detail row. A NatureDesc or OthNatOfInc that
                                                                                        ' follows OthAmount within the same OthersIncDtls is
                                                                                        ' written to the next row instead.
                                                                                        intRow += 1
                                                                                End Select
                                                                            Next
                                                                    End Select
                                                                Next

                                                            Case "ValueOfPerquisites"
                                                                sprSalary_Sheet1.Cells(intIndex, 4).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                            ' Perquisite details follow the same append, link
                                                            ' and row-closing rules as NatureOfSalary, but write
                                                            ' to sprSal172.
                                                            Case "NatureOfPerquisites"
                                                                Dim intRow As Short
                                                                If sprSal172_Sheet1.NonEmptyRowCount >= 0 Then intRow = sprSal172_Sheet1.NonEmptyRowCount Else intRow = 0
                                                                Dim nodeOth As XmlNode
                                                                nodeOth = noderowSal.ChildNodes(intIndex2)
                                                                For intIndex3 As Integer = 0 To nodeOth.ChildNodes.Count - 1
                                                                    Select Case nodeOth.ChildNodes(intIndex3).Name.Replace(strVar, "")
                                                                        Case "OthersIncDtls"
                                                                            If intRow >= sprSal172_Sheet1.RowCount - 1 Then
                                                                                sprSal172_Sheet1.RowCount += 1
                                                                            End If
                                                                            Dim noderowOth As XmlNode
                                                                            noderowOth = nodeOth.ChildNodes(intIndex3)
                                                                            sprSal172_Sheet1.Cells(intRow, 0).Value = intCounter
                                                                            For intIndex4 As Integer = 0 To noderowOth.ChildNodes.Count - 1
                                                                                Select Case noderowOth.ChildNodes(intIndex4).Name.Replace(strVar, "")
                                                                                    Case "NatureDesc"
                                                                                        sprSal172_Sheet1.Cells(intRow, 1).Value = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, "OTH", noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                    Case "OthNatOfInc"
                                                                                        sprSal172_Sheet1.Cells(intRow, 3).Text = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, 0, noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                    Case "OthAmount"
                                                                                        sprSal172_Sheet1.Cells(intRow, 2).Value = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, 0, noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                        intRow += 1
                                                                                End Select
                                                                            Next
                                                                    End Select
                                                                Next

                                                            Case "ProfitsinLieuOfSalary"
                                                                sprSalary_Sheet1.Cells(intIndex, 6).Text = IIf(noderowSal.ChildNodes(intIndex2) Is Nothing, 0, noderowSal.ChildNodes(intIndex2).InnerText)
                                                            ' Profit in lieu of salary details follow the same
                                                            ' rules again, writing to sprSal173.
                                                            Case "NatureOfProfitInLieuOfSalary"
                                                                Dim intRow As Short
                                                                If sprSal173_Sheet1.NonEmptyRowCount >= 0 Then intRow = sprSal173_Sheet1.NonEmptyRowCount Else intRow = 0
                                                                Dim nodeOth As XmlNode
                                                                nodeOth = noderowSal.ChildNodes(intIndex2)
                                                                For intIndex3 As Integer = 0 To nodeOth.ChildNodes.Count - 1
                                                                    Select Case nodeOth.ChildNodes(intIndex3).Name.Replace(strVar, "")
                                                                        Case "OthersIncDtls"
                                                                            If intRow >= sprSal173_Sheet1.RowCount - 1 Then
                                                                                sprSal173_Sheet1.RowCount += 1
                                                                            End If
                                                                            Dim noderowOth As XmlNode
                                                                            noderowOth = nodeOth.ChildNodes(intIndex3)
                                                                            sprSal173_Sheet1.Cells(intRow, 0).Value = intCounter
                                                                            For intIndex4 As Integer = 0 To noderowOth.ChildNodes.Count - 1
                                                                                Select Case noderowOth.ChildNodes(intIndex4).Name.Replace(strVar, "")
                                                                                    Case "NatureDesc"
                                                                                        sprSal173_Sheet1.Cells(intRow, 1).Value = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, "OTH", noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                    Case "OthNatOfInc"
                                                                                        sprSal173_Sheet1.Cells(intRow, 3).Text = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, 0, noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                    Case "OthAmount"
                                                                                        sprSal173_Sheet1.Cells(intRow, 2).Value = IIf(noderowOth.ChildNodes(intIndex4) Is Nothing, 0, noderowOth.ChildNodes(intIndex4).InnerText)
                                                                                        intRow += 1
                                                                                End Select
                                                                            Next
                                                                    End Select
                                                                Next

                                                        End Select
                                                    Next
                                            End Select
                                        End If
                                    Next
                                End If

                            ' Totals and deductions are copied as given in the document and are
                            ' not recomputed from the grids at this point.
                            Case "TotalGrossSalary"
                                txtTotalGrossSalary.Text = node1.InnerText
                            Case "AllwncExtentExemptUs10"
                                txtTotalOtherAllowance.Text = node1.InnerText
                            ' Allowance details always start at row 0, so they overwrite earlier
                            ' grid content instead of appending. Each child element becomes one
                            ' row, even if none of its fields match.
                            Case "AllwncExemptUs10"
                                Dim introw As Short
                                introw = 0
                                For intRowIndex As Short = 0 To node1.ChildNodes.Count - 1
                                    ' The same spare-row rule as the detail grids applies. With
                                    ' RowCount 1, row 0 is reached when introw is 0, so a second
                                    ' row is added first.
                                    If introw >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then
                                        sprOtherAllowanceDetails_Sheet1.RowCount += 1
                                    End If
                                    For intcolIndex As Short = 0 To node1.ChildNodes(intRowIndex).ChildNodes.Count - 1
                                        Select Case node1.ChildNodes(intRowIndex).ChildNodes(intcolIndex).Name.Replace(strVar, "")
                                            Case "SalNatureDesc"
                                                ' Description goes to column 0, amount to column 1
                                                ' and other-nature text to column 2.
                                                sprOtherAllowanceDetails_Sheet1.Cells(introw, 0).Value = node1.ChildNodes(intRowIndex).ChildNodes(intcolIndex).InnerText
                                            Case "SalOthNatOfInc"
                                                sprOtherAllowanceDetails_Sheet1.Cells(introw, 2).Text = node1.ChildNodes(intRowIndex).ChildNodes(intcolIndex).InnerText
                                            Case "SalOthAmount"
                                                sprOtherAllowanceDetails_Sheet1.Cells(introw, 1).Text = node1.ChildNodes(intRowIndex).ChildNodes(intcolIndex).InnerText
                                        End Select
                                    Next
                                    ' The row advances once per child element, whether or not any
                                    ' field inside it matched.
                                    introw += 1
                                Next

                            Case "NetSalary"
                                txtNetSalary.Text = node1.InnerText
                            Case "DeductionUS16"
                                txtDeductionUS16.Text = node1.InnerText
                            Case "DeductionUnderSection16ia"
                                txtSal16ia.Text = node1.InnerText
                            Case "EntertainmntalwncUs16ii"
                                txtSal16ii.Text = node1.InnerText
                            Case "ProfessionalTaxUs16iii"
                                txtSal16iii.Text = node1.InnerText
                            Case "TotIncUnderHeadSalaries"
                                txtSalaryIncome.Text = node1.InnerText
                        End Select
                    End If
                Next

            End If
        End If

        ' The grid's change handler is called directly, with no sender or event arguments, once
        ' after the ScheduleS pass. It runs even when the section was absent, so any effect it has
        ' on the allowance fields happens on every import.
        sprOtherAllowanceDetails_Change(Nothing, Nothing)

        ' The Verification section is searched separately. It is read even if ScheduleS was
        ' missing, because the earlier block only skips its own work.
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)
        If nodelist IsNot Nothing Then

            If nodelist.HasChildNodes = True Then
                For intIndex = 0 To nodelist.ChildNodes.Count - 1
                    node1 = nodelist.ChildNodes(intIndex)
                    If node1 IsNot Nothing Then
                        Select Case node1.Name.Replace(strVar, "")

                            Case "Declaration"
                                ' Declaration children map by name to the full name, father's name
                                ' and PAN boxes. Other children are ignored.
                                For intIndex1 = 0 To node1.ChildNodes.Count - 1
                                    Select Case node1.ChildNodes(intIndex1).Name.Replace(strVar, "")
                                        Case "AssesseeVerName"
                                            txtFullName.Text = node1.ChildNodes(intIndex1).InnerText
                                        Case "FatherName"
                                            txtFatherName.Text = node1.ChildNodes(intIndex1).InnerText
                                        Case "AssesseeVerPAN"
                                            txtVerificationPAN.Text = node1.ChildNodes(intIndex1).InnerText
                                    End Select
                                Next
                            Case "Capacity"
                                ' Capacity codes map to fixed list positions: S to 0, R to 1, K to
                                ' 2. Any other value leaves the current selection unchanged, so
                                ' the combo item order must match this mapping.
                                If node1.InnerText = "S" Then
                                    cboCapacity.SelectedIndex = 0

                                ElseIf node1.InnerText = "R" Then
                                    cboCapacity.SelectedIndex = 1

                                ElseIf node1.InnerText = "K" Then
                                    cboCapacity.SelectedIndex = 2

                                End If
                        End Select
                    End If
                Next
            End If
        End If

        ' TaxReturnPreparer is the last section read, so leaving early when it is missing skips
        ' only the preparer fields.
        nodelist = XmlDoc.SelectSingleNode("//" & strVar & "TaxReturnPreparer", nsmgr)
        If nodelist Is Nothing Then
            Exit Sub
        End If

        If nodelist.HasChildNodes = True Then
            For intIndex = 0 To nodelist.ChildNodes.Count - 1
                nodeTRP = nodelist.ChildNodes(intIndex)
                If nodeTRP IsNot Nothing Then
                    Select Case nodeTRP.Name.Replace(strVar, "")
                        ' Preparer identification number, name and reimbursement amount are copied
                        ' as plain text. Unrecognised children are ignored, and a repeated element
                        ' overwrites the earlier value.
                        Case "IdentificationNoOfTRP"
                            txtTRPIDNo.Text = nodeTRP.InnerText
                        Case "NameOfTRP"
                            txtTRPName.Text = nodeTRP.InnerText
                        Case "ReImbFrmGov"
                            txtTRPAmount.Text = nodeTRP.InnerText
                    End Select
                End If
            Next
        End If

    End Sub
End Class

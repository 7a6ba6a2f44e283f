' Reads one income-tax return XML document into this form's text boxes, combo box and spreadsheet
' sheets, one section at a time: verification, tax return preparer, Schedule S (salaries) and
' Schedule HP (house property). Each section is found with a document-wide XPath search, and its
' children are dispatched by element name after the caller's prefix is stripped. Salary rows are
' linked to their detail rows by a running count of GrossSalary elements. Property rows are linked
' to co-owner and tenant rows by each property's HPSNo. After the house-property section is
' loaded, the sheet's change handler is called once so dependent figures can react.
Imports System.Xml
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports DITServices
Imports System.Data.Odbc
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from XmlDoc. strVar is put in front of every section name in the XPath query
    ''' and removed from each child's Name before the Select Case, so the same case labels match
    ''' whatever prefix the caller passes. nsmgr is handed to every SelectSingleNode call to resolve
    ''' names in that query. The four sections are read independently, and a missing section is
    ''' skipped. The one exception is ScheduleHP: if it is missing, the method returns before the
    ''' final change-handler call.
    ''' </summary>
    Private Sub ImportSchedule_Var_TRP_S_HP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)


        ' Counts the GrossSalary elements met so far across all Salaries entries, starting from
        ' the Short default of 0. Each detail row in the three salary-breakdown sheets is stamped
        ' with this value, so it must be incremented before those details are read.
        Dim TmpVar As Short
        ' Any statement that raises an error is skipped and execution carries on with the next
        ' one. A missing child, a failed conversion or an out-of-range cell therefore leaves that
        ' one field unfilled instead of aborting the import.
        On Error Resume Next


        ' First is the section element, second is one of its direct children, and third is a
        ' grandchild. Only Schedule S and Schedule HP use the third level.
        Dim xmlNodeFirst, xmlNodeSecond, xmlNodeThird As XmlNode
        Dim strNodeName As String = ""

        ' Next free row in the co-owner sheet. It is reset to 0 just before Schedule HP is read
        ' and rises by one for each CoOwners element across all properties.
        Dim intITR2CoOwnerProp As Integer
        ' Next row in the tenant sheet, reset and advanced in the same way as the co-owner
        ' counter.
        Dim intTenantDetailsItem As Integer


        'Pass the InnerText

        'Part A-TRP.PAN1,2,3,4,5,6,7,8,Pass the InnerText


        strNodeName = "Verification"

        ' The "//" prefix searches the whole document, and SelectSingleNode returns only the first
        ' match in document order. A second Verification element would be ignored.
        xmlNodeFirst = XmlDoc.SelectSingleNode("//" & strVar & strNodeName, nsmgr)

        If Not xmlNodeFirst Is Nothing AndAlso xmlNodeFirst.HasChildNodes() Then

            ' Children are walked in document order. Each branch below fills its own control, so
            ' the order of sibling elements does not matter within this section.
            For IntCount As Integer = 0 To xmlNodeFirst.ChildNodes.Count - 1

                xmlNodeSecond = xmlNodeFirst.ChildNodes(IntCount)

                If Not xmlNodeSecond Is Nothing Then

                    Select Case xmlNodeSecond.Name.Replace(strVar, "")

                        ' Declaration is read by position, not by name: child 0 goes to the full
                        ' name, child 1 to the father's name and child 2 to the verification PAN.
                        ' Reordering these elements in the XML would put values in the wrong
                        ' boxes.
                        Case "Declaration"

                            'listId
                            txtFullName.Text = IIf(xmlNodeSecond.ChildNodes(0) Is Nothing, "", xmlNodeSecond.ChildNodes(0).InnerText)
                            txtFatherName.Text = IIf(xmlNodeSecond.ChildNodes(1) Is Nothing, "", xmlNodeSecond.ChildNodes(1).InnerText)

                            If xmlNodeSecond.ChildNodes(1).InnerText <> txtFatherName.Text Then txtFatherName.Text = txtFatherName.Text
                            txtVerificationPAN.Text = IIf(xmlNodeSecond.ChildNodes(2) Is Nothing, "", xmlNodeSecond.ChildNodes(2).InnerText)


                        Case "Capacity"

                            ' The letters map to combo positions S to 0, R to 1 and K to 2. Any
                            ' other value, including lower case, leaves the current selection as
                            ' it was.
                            If (xmlNodeSecond.InnerText = "S") Then
                                cboCapacity.SelectedIndex = 0
                            ElseIf (xmlNodeSecond.InnerText = "R") Then
                                cboCapacity.SelectedIndex = 1
                            ElseIf (xmlNodeSecond.InnerText = "K") Then
                                cboCapacity.SelectedIndex = 2
                            End If

                        Case "Date"

                            'Date
                            If IsDate(xmlNodeSecond.InnerText) Then
                                ' Only text that IsDate accepts is used. It is parsed with CDate
                                ' and rewritten as day/month/year for the masked box, so a value
                                ' that does not parse leaves the box untouched.
                                mskFormDate.Text = Format(CDate(xmlNodeSecond.InnerText), "dd/MM/yyyy")
                            End If

                    End Select

                End If
            Next
        End If

        '======================================================================================================================================
        '======================================================================================================================================
        '======================================================================================================================================

        strNodeName = "TaxReturnPreparer"


        ' Reads the tax return preparer section. Each known child copies its text straight into
        ' one text box with no conversion, and unknown children are ignored.
        xmlNodeFirst = XmlDoc.SelectSingleNode("//" & strVar & strNodeName, nsmgr)

        If Not xmlNodeFirst Is Nothing AndAlso xmlNodeFirst.HasChildNodes() Then

            For IntCount As Integer = 0 To xmlNodeFirst.ChildNodes.Count - 1

                xmlNodeSecond = xmlNodeFirst.ChildNodes(IntCount)

                If Not xmlNodeSecond Is Nothing Then

                    Select Case xmlNodeSecond.Name.Replace(strVar, "")

                        Case "IdentificationNoOfTRP"

                            txtTRPIDNo.Text = xmlNodeSecond.InnerText

                        Case "NameOfTRP"

                            txtTRPName.Text = xmlNodeSecond.InnerText

                        Case "ReImbFrmGov"

                            txtTRPAmount.Text = xmlNodeSecond.InnerText

                    End Select

                End If
            Next
        End If


        '======================================================================================================================================
        '======================================================================================================================================
        '======================================================================================================================================
        'ShowData Varinnertext

        'Schedule S
        strNodeName = "ScheduleS"

        ' Schedule S holds both repeating Salaries entries and single-value totals as siblings.
        ' IntCount counts all of them, and the salary sheet uses IntCount as the row number.
        xmlNodeFirst = XmlDoc.SelectSingleNode("//" & strVar & strNodeName, nsmgr)

        If Not xmlNodeFirst Is Nothing AndAlso xmlNodeFirst.HasChildNodes() Then

            For IntCount As Integer = 0 To xmlNodeFirst.ChildNodes.Count - 1

                xmlNodeSecond = xmlNodeFirst.ChildNodes(IntCount)

                If Not xmlNodeSecond Is Nothing Then

                    ' Because the row is IntCount, Salaries entries must come before the total
                    ' elements for their rows to start at 0 and run without gaps. For example, if
                    ' a total came first, the first employer would land in row 1.
                    Select Case xmlNodeSecond.Name.Replace(strVar, "")

                          '0.7
                        Case "Salaries"

                            If (xmlNodeSecond.HasChildNodes()) Then
                                ' Grows the sheet by at most one row, which is enough only because
                                ' IntCount rises by one per sibling. For example, with RowCount 2
                                ' and IntCount 2, the sheet becomes 3 rows and row 2 is writable.
                                If IntCount > sprSalary_Sheet1.RowCount - 1 Then sprSalary_Sheet1.RowCount += 1

                                For IntInnerCount As Integer = 0 To xmlNodeSecond.ChildNodes.Count - 1
                                    xmlNodeThird = xmlNodeSecond.ChildNodes(IntInnerCount)

                                    If Not xmlNodeThird Is Nothing Then
                                        ' Grandchildren of Salaries are dispatched by name into
                                        ' fixed columns of the salary row: 0 employer name, 9
                                        ' nature of employment and 1 TAN, with address and salary
                                        ' breakdowns handled further down.
                                        Select Case xmlNodeThird.Name.Replace(strVar, "")
                                            Case "NameOfEmployer"
                                                '0.8
                                                sprSalary_Sheet1.Cells(IntCount, 0).Text = xmlNodeThird.InnerText
                                            Case "NatureOfEmployment"
                                                '0.9
                                                sprSalary_Sheet1.Cells(IntCount, 9).Value = (xmlNodeThird.InnerText)
                                                '0.10
                                            Case "TANofEmployer"
                                                sprSalary_Sheet1.Cells(IntCount, 1).Value = (xmlNodeThird.InnerText)

                                            ' Address parts go to columns 10 to 14 of the same row
                                            ' as the employer.
                                            Case "AddressDetail"
                                                'Part B-TI.S5c1.Captions of xmlTag.Others.AddrDetail,xmlTag.CityOrTownOrDistrict,xmlTag.StateCode,xmlTag.PinCode
                                                '1.1

                                                For IntInnerCount1 As Integer = 0 To xmlNodeThird.ChildNodes.Count - 1
                                                    'Pass the InnerText
                                                    Select Case (xmlNodeThird.ChildNodes(IntInnerCount1).Name.Replace(strVar, ""))
                                                        Case "AddrDetail"
                                                            ' The fallback 0 applies only if the child is
                                                            ' Nothing. IIf still evaluates the InnerText branch,
                                                            ' so a failure there is absorbed by the error
                                                            ' handling above.
                                                            sprSalary_Sheet1.Cells(IntCount, 10).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                        xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                            '1.2

                                                        Case "CityOrTownOrDistrict"
                                                            sprSalary_Sheet1.Cells(IntCount, 11).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                        xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                            '1.3
                                                        Case "StateCode"
                                                            ' The state value passes through DecodeState before
                                                            ' display, unlike the other address parts, which are
                                                            ' copied as text.
                                                            sprSalary_Sheet1.Cells(IntCount, 12).Text = DecodeState(xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                            '1.4
                                                        Case "PinCode"
                                                            ' The PIN and ZIP values go to separate columns, 13
                                                            ' and 14, so a row normally has only one of them
                                                            ' filled.
                                                            sprSalary_Sheet1.Cells(IntCount, 13).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                    xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)

                                                            '1.5
                                                        Case "ZipCode"
                                                            sprSalary_Sheet1.Cells(IntCount, 14).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                    xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)

                                                    End Select

                                                Next


                                            ' The breakdown of one employer's pay. Amounts go to
                                            ' columns 8, 2, 4 and 6 of the salary row, and the
                                            ' three NatureOf groups append rows to their own
                                            ' detail sheets.
                                            Case "Salarys"

                                                'Part B-TI.S5a.Captions of xmlTag.Gross salary,Allowances exempt u/s 10,Net salary,Deductions under section 16,Income chargeable under the head Salaries||  
                                                For IntInnerCount1 As Integer = 0 To xmlNodeThird.ChildNodes.Count - 1
                                                    'Pass the InnerText
                                                    Select Case (xmlNodeThird.ChildNodes(IntInnerCount1).Name.Replace(strVar, ""))
                                                        Case "GrossSalary"
                                                            sprSalary_Sheet1.Cells(IntCount, 8).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                        xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                            ' Advances the salary counter here, so every detail
                                                            ' row read after this GrossSalary, until the next
                                                            ' one, is tagged with this employer's number. For
                                                            ' example, the first employer's details get 1 and
                                                            ' the second's get 2.
                                                            TmpVar = TmpVar + 1
                                                        Case "Salary"
                                                            sprSalary_Sheet1.Cells(IntCount, 2).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                    xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                            '1.2

                                                        Case "NatureOfSalary"
                                                            ' Starts writing after the rows the sheet already
                                                            ' reports as non-empty, so new details are added
                                                            ' below existing data instead of overwriting from
                                                            ' row 0. The value is fetched again for each
                                                            ' NatureOfSalary element.
                                                            Dim intSal171Row As Short = CShort(sprsal171_Sheet1.NonEmptyRowCount)
                                                            ' Clamps a negative count to row 0 so the Cells
                                                            ' index stays valid.
                                                            If intSal171Row < 0 Then intSal171Row = 0
                                                            For IntInnerCount2 As Integer = 0 To xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes.Count - 1
                                                                Select Case (xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes(IntInnerCount2).Name.Replace(strVar, ""))
                                                                    ' Each OthersIncDtls child becomes one detail row,
                                                                    ' and other child names are ignored.
                                                                    Case "OthersIncDtls"

                                                                        ' Adds a row when the target is the last row or
                                                                        ' beyond, so one spare row stays below the data. For
                                                                        ' example, with RowCount 3 and row 2, the sheet
                                                                        ' grows to 4.
                                                                        If intSal171Row >= sprsal171_Sheet1.RowCount - 1 _
                                                                                                                           Then sprsal171_Sheet1.RowCount += 1

                                                                        With xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes(IntInnerCount2)

                                                                            ' Column 0 links the row to its salary entry through
                                                                            ' the GrossSalary count described at TmpVar.
                                                                            sprsal171_Sheet1.Cells(intSal171Row, 0).Value = TmpVar

                                                                            For IntCount2 As Integer = 0 To .ChildNodes.Count - 1
                                                                                'SalOthNatOfInc
                                                                                'SalOthAmount
                                                                                Select Case (.ChildNodes(IntCount2).Name.Replace(strVar, ""))

                                                                                    ' NatureDesc goes to column 1, OthNatOfInc to column
                                                                                    ' 3 and OthAmount to column 2. The "OTH" fallback
                                                                                    ' applies only if the child is Nothing.
                                                                                    Case "NatureDesc"
                                                                                        sprsal171_Sheet1.Cells(intSal171Row, 1).Value = _
                                                                                            IIf(.ChildNodes(IntCount2) Is Nothing, "OTH", .ChildNodes(IntCount2).InnerText)

                                                                                    Case "OthNatOfInc"
                                                                                        sprsal171_Sheet1.Cells(intSal171Row, 3).Text = IIf(.ChildNodes(IntCount2) Is Nothing, 0, .ChildNodes(IntCount2).InnerText)

                                                                                    Case "OthAmount"
                                                                                        sprsal171_Sheet1.Cells(intSal171Row, 2).Value = IIf(.ChildNodes(IntCount2) Is Nothing, 0, .ChildNodes(IntCount2).InnerText)
                                                                                        ' The row advances only when OthAmount is seen.
                                                                                        ' OthAmount must therefore be the last field of a
                                                                                        ' detail; a detail with no amount shares its row
                                                                                        ' with the next one.
                                                                                        intSal171Row = intSal171Row + 1

                                                                                End Select
                                                                            Next
                                                                        End With
                                                                End Select
                                                            Next

                                                        ' The value of perquisites goes to column 4 of the
                                                        ' employer's row.
                                                        Case "ValueOfPerquisites"
                                                            sprSalary_Sheet1.Cells(IntCount, 4).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                        xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)


                                                        Case "NatureOfPerquisites"

                                                            ' Same append pattern as the NatureOfSalary block,
                                                            ' writing into the second detail sheet with the same
                                                            ' column layout, tagging and row growth.
                                                            Dim intSal172Row As Short = CShort(sprSal172_Sheet1.NonEmptyRowCount)
                                                            If intSal172Row < 0 Then intSal172Row = 0
                                                            For IntInnerCount2 As Integer = 0 To xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes.Count - 1
                                                                Select Case (xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes(IntInnerCount2).Name.Replace(strVar, ""))
                                                                    Case "OthersIncDtls"

                                                                        ' Keeps one spare row below the data, as in the
                                                                        ' first detail sheet.
                                                                        If intSal172Row >= sprSal172_Sheet1.RowCount - 1 _
                                                                                                                           Then sprSal172_Sheet1.RowCount += 1

                                                                        With xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes(IntInnerCount2)

                                                                            ' Tags the row with the current GrossSalary count so
                                                                            ' it joins the right employer.
                                                                            sprSal172_Sheet1.Cells(intSal172Row, 0).Value = TmpVar

                                                                            For IntCount2 As Integer = 0 To .ChildNodes.Count - 1
                                                                                'SalOthNatOfInc
                                                                                'SalOthAmount
                                                                                Select Case (.ChildNodes(IntCount2).Name.Replace(strVar, ""))

                                                                                    Case "NatureDesc"
                                                                                        sprSal172_Sheet1.Cells(intSal172Row, 1).Value = _
                                                                                            IIf(.ChildNodes(IntCount2) Is Nothing, "OTH", .ChildNodes(IntCount2).InnerText)

                                                                                    Case "OthNatOfInc"
                                                                                        sprSal172_Sheet1.Cells(intSal172Row, 3).Text = IIf(.ChildNodes(IntCount2) Is Nothing, 0, .ChildNodes(IntCount2).InnerText)

                                                                                    Case "OthAmount"
                                                                                        sprSal172_Sheet1.Cells(intSal172Row, 2).Value = IIf(.ChildNodes(IntCount2) Is Nothing, 0, .ChildNodes(IntCount2).InnerText)
                                                                                        ' Moving on only after the amount means OthAmount
                                                                                        ' must close each detail here too.
                                                                                        intSal172Row = intSal172Row + 1

                                                                                End Select
                                                                            Next
                                                                        End With
                                                                End Select
                                                            Next
                                                        ' Profits in lieu of salary go to column 6, and
                                                        ' their itemised details follow in the third detail
                                                        ' sheet.
                                                        Case "ProfitsinLieuOfSalary"
                                                            '1.5
                                                            sprSalary_Sheet1.Cells(IntCount, 6).Text = IIf(xmlNodeThird.ChildNodes(IntInnerCount1) Is Nothing, 0, _
                                                                                                            xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                            '1.16
                                                        Case "NatureOfProfitInLieuOfSalary"

                                                            'Inside Other Nature Of Income tag'1.16
                                                            Dim intSal173Row As Short = CShort(sprSal173_Sheet1.NonEmptyRowCount)
                                                            ' Same clamp and append start as in the other two
                                                            ' detail sheets.
                                                            If intSal173Row < 0 Then intSal173Row = 0
                                                            For IntInnerCount2 As Integer = 0 To xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes.Count - 1
                                                                Select Case (xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes(IntInnerCount2).Name.Replace(strVar, ""))
                                                                    Case "OthersIncDtls"

                                                                        ' Grows the third detail sheet the same way, keeping
                                                                        ' one spare row.
                                                                        If intSal173Row >= sprSal173_Sheet1.RowCount - 1 _
                                                                                                                           Then sprSal173_Sheet1.RowCount += 1

                                                                        With xmlNodeThird.ChildNodes(IntInnerCount1).ChildNodes(IntInnerCount2)

                                                                            ' Uses the same employer tag, so all three detail
                                                                            ' sheets can be matched back to one salary row.
                                                                            sprSal173_Sheet1.Cells(intSal173Row, 0).Value = TmpVar

                                                                            For IntCount2 As Integer = 0 To .ChildNodes.Count - 1
                                                                                'SalOthNatOfInc
                                                                                'SalOthAmount
                                                                                Select Case (.ChildNodes(IntCount2).Name.Replace(strVar, ""))

                                                                                    Case "NatureDesc"
                                                                                        sprSal173_Sheet1.Cells(intSal173Row, 1).Value = _
                                                                                            IIf(.ChildNodes(IntCount2) Is Nothing, "OTH", .ChildNodes(IntCount2).InnerText)

                                                                                    Case "OthNatOfInc"
                                                                                        sprSal173_Sheet1.Cells(intSal173Row, 3).Text = IIf(.ChildNodes(IntCount2) Is Nothing, 0, .ChildNodes(IntCount2).InnerText)

                                                                                    Case "OthAmount"
                                                                                        sprSal173_Sheet1.Cells(intSal173Row, 2).Value = IIf(.ChildNodes(IntCount2) Is Nothing, 0, .ChildNodes(IntCount2).InnerText)
                                                                                        ' This sheet also moves to the next row only after
                                                                                        ' OthAmount.
                                                                                        intSal173Row = intSal173Row + 1

                                                                                End Select
                                                                            Next
                                                                        End With
                                                                End Select
                                                            Next
                                                    End Select
                                                Next

                                        End Select
                                    End If

                                Next

                            End If

                        ' The section totals below are copied into text boxes exactly as written
                        ' in the XML; no total is recomputed here.
                        Case "TotalGrossSalary"
                            '1.5
                            txtTotalGrossSalary.Text = xmlNodeSecond.InnerText
                        Case "AllwncExtentExemptUs10"
                            '1.6
                            txtTotalOtherAllowance.Text = xmlNodeSecond.InnerText

                        ' Each child of this element becomes one row of the allowance sheet,
                        ' starting at row 0 each time, so earlier rows are overwritten rather than
                        ' appended.
                        Case "AllwncExemptUs10"

                            Dim intOtherAllowanceCount As Int16
                            Dim IntInnercount As Int16

                            intOtherAllowanceCount = 0
                            For IntCount2 As Int16 = 0 To xmlNodeSecond.ChildNodes.Count - 1
                                ' Adds a row when the counter reaches the last row, keeping a
                                ' spare one. For example, with RowCount 1 and counter 0, the sheet
                                ' grows to 2 rows before row 0 is written.
                                If intOtherAllowanceCount >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then sprOtherAllowanceDetails_Sheet1.RowCount += 1
                                ' IntinnerCount is the same variable as IntInnercount declared
                                ' above, since Visual Basic names are not case-sensitive.
                                For IntinnerCount = 0 To xmlNodeSecond.ChildNodes(IntCount2).ChildNodes.Count - 1

                                    Select Case (xmlNodeSecond.ChildNodes(IntCount2).ChildNodes(IntinnerCount).Name.Replace(strVar, ""))
                                        ' The description goes to column 0, the amount to column 1
                                        ' and the other-nature text to column 2.
                                        Case "SalNatureDesc"
                                            sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowanceCount, 0).Value = _
                                                xmlNodeSecond.ChildNodes(IntCount2).ChildNodes(IntinnerCount).InnerText
                                        Case "SalOthNatOfInc"
                                            sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowanceCount, 2).Text = xmlNodeSecond.ChildNodes(IntCount2).ChildNodes(IntinnerCount).InnerText
                                        Case "SalOthAmount"
                                            sprOtherAllowanceDetails_Sheet1.Cells(intOtherAllowanceCount, 1).Text = xmlNodeSecond.ChildNodes(IntCount2).ChildNodes(IntinnerCount).InnerText

                                    End Select
                                Next
                                ' Advances once per child whether or not any field matched, so an
                                ' unrecognised child leaves a blank row.
                                intOtherAllowanceCount = intOtherAllowanceCount + 1
                            Next
                        Case "NetSalary"
                            '1.8
                            txtNetSalary.Text = xmlNodeSecond.InnerText


                        ' The deduction total and its three parts, 16(ia), 16(ii) and 16(iii), are
                        ' separate elements and are copied independently.
                        Case "DeductionUS16"

                            'Part B-TI.S5e.Captions of xmlTag.Standard deduction u/s 16(ia),Entertainment allowance u/s 16(ii),Professional tax u/s 16(iii),Total amount of other deductions||
                            '1.9

                            txtDeductionUS16.Text = xmlNodeSecond.InnerText
                        Case "DeductionUnderSection16ia"
                            '1.10

                            txtSal16ia.Text = xmlNodeSecond.InnerText

                        Case "EntertainmntalwncUs16ii"
                            '1.11

                            txtSal16ii.Text = xmlNodeSecond.InnerText

                        Case "ProfessionalTaxUs16iii"
                            '1.12
                            txtSal16iii.Text = xmlNodeSecond.InnerText

                        ' The income chargeable under salaries is taken as given in the XML.
                        Case "TotIncUnderHeadSalaries"
                            '1.14
                            txtSalaryIncome.Text = xmlNodeSecond.InnerText

                    End Select

                End If

            Next
        End If

        '======================================================================================================================================
        '======================================================================================================================================
        '======================================================================================================================================
        'ScheduleHP
        strNodeName = "ScheduleHP"

        ' Both link counters restart here so co-owner and tenant rows begin at row 0 for this
        ' document.
        intITR2CoOwnerProp = 0
        intTenantDetailsItem = 0
        ' As with the other sections, only the first ScheduleHP element anywhere in the document
        ' is read.
        xmlNodeFirst = XmlDoc.SelectSingleNode("//" & strVar & strNodeName, nsmgr)

        '0.762
        If xmlNodeFirst Is Nothing Then Exit Sub
        ' An element present but with no children skips the loop but still reaches the
        ' change-handler call at the end.
        If xmlNodeFirst.HasChildNodes() Then

            ' Each property is one column of the house-property sheet, at IntCount + 1. Column 0
            ' is never written here.
            For IntCount As Integer = 0 To xmlNodeFirst.ChildNodes.Count - 1
                'Part C-1.763
                xmlNodeSecond = xmlNodeFirst.ChildNodes(IntCount)

                If Not xmlNodeSecond Is Nothing Then

                    Select Case xmlNodeSecond.Name.Replace(strVar, "")

                        Case "PropertyDetails"

                            If xmlNodeSecond.HasChildNodes() Then
                                ' When the property's column index reaches the sheet's last
                                ' column, HPAdvanceNext is called before any cell of this property
                                ' is written.
                                If IntCount >= sprHouseProperty_Sheet1.ColumnCount - 1 Then HPAdvanceNext()

                                ' Set from HPSNo and used as the link key in the co-owner and
                                ' tenant sheets. It restarts at 0 for each property, so HPSNo must
                                ' come before CoOwners and TenantDetails.
                                Dim varHPCounter As Integer = 0
                                For IntInnerCount As Integer = 0 To xmlNodeSecond.ChildNodes.Count - 1
                                    xmlNodeThird = xmlNodeSecond.ChildNodes(IntInnerCount)

                                    If Not xmlNodeThird Is Nothing Then

                                        Select Case xmlNodeThird.Name.Replace(strVar, "")

                                            Case "HPSNo"

                                                ' Reads the first child's text, not the element's
                                                ' own text, and converts it with CInt. A non-numeric
                                                ' value fails and leaves the key at 0.
                                                varHPCounter = CInt(xmlNodeThird.ChildNodes(0).InnerText)

                                            ' Address parts fill rows 0 to 3 of the property
                                            ' column, with country in row 19 and ZIP in row 20.
                                            Case "AddressDetailWithZipCode"
                                                'Part C-ii.15.Captions of xmlTag.Others.AddrDetail,xmlTag.CityOrTownOrDistrict,xmlTag.StateCode, xmlTag.Country code,'765
                                                '1.16
                                                'xmlTag.PinCode or xmlTag.ZipCode || 
                                                For IntInnerCount1 As Integer = 0 To xmlNodeThird.ChildNodes.Count - 1
                                                    'Pass the InnerText
                                                    Select Case (xmlNodeThird.ChildNodes(IntInnerCount1).Name.Replace(strVar, ""))
                                                        Case "AddrDetail"
                                                            sprHouseProperty_Sheet1.Cells(0, IntCount + 1).Text = xmlNodeThird.ChildNodes(IntInnerCount1).InnerText
                                                            '1.17

                                                        Case "CityOrTownOrDistrict"
                                                            sprHouseProperty_Sheet1.Cells(1, IntCount + 1).Text = xmlNodeThird.ChildNodes(IntInnerCount1).InnerText
                                                            '1.18
                                                        Case "StateCode"
                                                            ' The state value goes through DecodeState like the
                                                            ' salary address does.
                                                            sprHouseProperty_Sheet1.Cells(2, IntCount + 1).Text = DecodeState(xmlNodeThird.ChildNodes(IntInnerCount1).InnerText)
                                                        Case "CountryCode"
                                                            ' The cell shows the result of GetCountryName, a
                                                            ' hyphen and then the raw code. For example, a code
                                                            ' c gives the text name-c.
                                                            sprHouseProperty_Sheet1.Cells(19, IntCount + 1).Text = GetCountryName(xmlNodeThird.ChildNodes(IntInnerCount1).InnerText).ToString + "-" + xmlNodeThird.ChildNodes(IntInnerCount1).InnerText.ToString
                                                        ' PIN goes to row 3 and ZIP to row 20, so each keeps
                                                        ' its own cell.
                                                        Case "PinCode"
                                                            sprHouseProperty_Sheet1.Cells(3, IntCount + 1).Text = xmlNodeThird.ChildNodes(IntInnerCount1).InnerText
                                                        Case "ZipCode"
                                                            sprHouseProperty_Sheet1.Cells(20, IntCount + 1).Text = xmlNodeThird.ChildNodes(IntInnerCount1).InnerText

                                                    End Select
                                                Next


                                            ' The owner value is taken from the first child, not
                                            ' from the element's own text.
                                            Case "PropertyOwner"
                                                '1.19
                                                sprHouseProperty_Sheet1.Cells(22, IntCount + 1).Value = (xmlNodeThird.ChildNodes(0).InnerText)


                                            Case "PropertyOwnerOther"
                                                '1.20
                                                sprHouseProperty_Sheet1.Cells(23, IntCount + 1).Value = (xmlNodeThird.ChildNodes(0).InnerText)

                                            ' Only the exact text "YES" sets the co-owned
                                            ' checkbox. Anything else, including "Yes", clears it.
                                            Case "PropCoOwnedFlg"
                                                '1.21
                                                If xmlNodeThird.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, IntCount + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, IntCount + 1).Value = False
                                                End If

                                            ' Stored as a fraction: Val reads the leading number
                                            ' and it is divided by 100. For example, "50" becomes
                                            ' 0.5 and a non-numeric text becomes 0.
                                            Case "AsseseeShareProperty"
                                                '1.22
                                                sprHouseProperty_Sheet1.Cells(5, IntCount + 1).Value = (Val(xmlNodeThird.ChildNodes(0).InnerText) / 100)

                                            ' One co-owner row per CoOwners element, added when
                                            ' the counter reaches the last row so a spare row
                                            ' remains below.
                                            Case "CoOwners"

                                               'Part C-ii.27.Captions of xmlTag..Question27.xmlTag.NameofCoOwner and xmlTag.AsseeShareInCoOwndPrptyPer||”,Column Names “Sl No”,&”Name of CoOwner;”&”% Share In Coowd Prpty”   
                                                '1.28

                                                If intITR2CoOwnerProp >= sprITR2CoOwnerProp_Sheet1.RowCount - 1 Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                ' Column 0 holds the current property's HPSNo,
                                                ' linking the co-owner to its property column.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intITR2CoOwnerProp, 0).Text = varHPCounter
                                                '1.29
                                                sprITR2CoOwnerProp_Sheet1.Cells(intITR2CoOwnerProp, 1).Text = IIf(xmlNodeThird.ChildNodes(1) Is Nothing, 0, xmlNodeThird.ChildNodes(1).InnerText)
                                                '1.30
                                                sprITR2CoOwnerProp_Sheet1.Cells(intITR2CoOwnerProp, 2).Text = IIf(xmlNodeThird.ChildNodes(2) Is Nothing, 0, xmlNodeThird.ChildNodes(2).InnerText)
                                                '1.31
                                                sprITR2CoOwnerProp_Sheet1.Cells(intITR2CoOwnerProp, 3).Text = IIf(xmlNodeThird.ChildNodes(3) Is Nothing, 0, Val(xmlNodeThird.ChildNodes(3).InnerText))


                                                ' Advances once per CoOwners element. The counter is
                                                ' shared across all properties, so co-owners of
                                                ' later properties follow those of earlier ones.
                                                intITR2CoOwnerProp = intITR2CoOwnerProp + 1

                                            ' Y, N and D map to the three occupancy texts in row
                                            ' 6. Any other value leaves the cell unchanged.
                                            Case "ifLetOut"
                                                '1.32
                                                If xmlNodeThird.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, IntCount + 1).Text = "Let Out"
                                                ElseIf xmlNodeThird.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, IntCount + 1).Text = "Self-Occupied"
                                                ElseIf xmlNodeThird.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, IntCount + 1).Text = "Deemed let out"
                                                End If

                                            ' Tenant rows are keyed by HPSNo like co-owners.
                                            ' Children are read by position, and child 0 is not
                                            ' used.
                                            Case "TenantDetails" '1.354

                                                ' Unlike the co-owner sheet, no row is added here,
                                                ' so tenants are written only into rows the sheet
                                                ' already has.
                                                sprTenantDetails_Sheet1.Cells(intTenantDetailsItem, 0).Text = varHPCounter

                                                sprTenantDetails_Sheet1.Cells(intTenantDetailsItem, 1).Text = IIf(xmlNodeThird.ChildNodes(1) Is Nothing, "", xmlNodeThird.ChildNodes(1).InnerText)

                                                ' The third field is written only when the element
                                                ' has exactly three children. Otherwise column 2
                                                ' keeps whatever it held.
                                                If xmlNodeThird.ChildNodes.Count = 3 Then
                                                    sprTenantDetails_Sheet1.Cells(intTenantDetailsItem, 2).Text = IIf(xmlNodeThird.ChildNodes(2) Is Nothing, "", xmlNodeThird.ChildNodes(2).InnerText)
                                                End If

                                                ' Shared across properties, so tenants of every
                                                ' property are listed one after another.
                                                intTenantDetailsItem = intTenantDetailsItem + 1

                                            ' The single tenant name and PAN fields go straight
                                            ' into rows 7 and 8 of the property column.
                                            Case "NameofTenant"  ' 0.6353
                                                sprHouseProperty_Sheet1.Cells(7, IntCount + 1).Text = xmlNodeThird.InnerText

                                            Case "PANofTenant"

                                                sprHouseProperty_Sheet1.Cells(8, IntCount + 1).Text = xmlNodeThird.InnerText

                                            Case "Rentdetails"
                                                'Part C-ii.37.Captions of xmlTag.Rentdetailsitem.A unrealized rent received
                                                'xmlTag.B Less Property Tax||, xmlTag.C Annual Value ||, xmlTag.D Annual value of self occupied property||, xmlTag.E Non Self Occupied Property? ||
                                                'xmlTag.F Total Arrear/Unrealised Rent Received||, xmlTag.G Less 30% of F||, xmlTag.H Interest Payable||, xmlTag.I Total Unrealised Rent Recd(F-G+H)||
                                                '1.38

                                                sprHouseProperty_Sheet1.Cells(9, IntCount + 1).Value = IIf(xmlNodeThird.ChildNodes(0) Is Nothing, 0, xmlNodeThird.ChildNodes(0).InnerText) '1.383

                                                '1.383
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(10, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(1) Is Nothing, 0, xmlNodeThird.ChildNodes(1).InnerText)
                                                '1.39
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(11, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(2) Is Nothing, 0, xmlNodeThird.ChildNodes(2).InnerText)
                                                '1.40
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(12, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(3) Is Nothing, 0, xmlNodeThird.ChildNodes(3).InnerText)
                                                '1.41
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(13, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(4) Is Nothing, 0, xmlNodeThird.ChildNodes(4).InnerText)
                                                '1.42
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(14, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(5) Is Nothing, 0, xmlNodeThird.ChildNodes(5).InnerText)
                                                '1.43
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(15, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(6) Is Nothing, 0, xmlNodeThird.ChildNodes(6).InnerText)
                                                '1.44
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(16, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(7) Is Nothing, 0, xmlNodeThird.ChildNodes(7).InnerText)
                                                '1.45
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(17, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(8) Is Nothing, 0, xmlNodeThird.ChildNodes(8).InnerText)
                                                '1.46
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(18, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(9) Is Nothing, 0, xmlNodeThird.ChildNodes(9).InnerText)
                                                '1.47
                                                'Value
                                                sprHouseProperty_Sheet1.Cells(19, IntCount + 1).Text = IIf(xmlNodeThird.ChildNodes(10) Is Nothing, 0, xmlNodeThird.ChildNodes(10).InnerText)


                                        End Select

                                    End If
                                Next

                            End If

                        ' Reads the text from the same child as xmlNodeSecond, by index.
                        Case "PassThroghIncome"

                            'Part C-ii.58 - 1.63017.Captions of xmlTag.Share in the profit or (loss) of partnership firm ||
                            txtHPPassInc.Text = xmlNodeFirst.ChildNodes(IntCount).InnerText
                        ' The total chargeable amount is taken from the XML, not computed from the
                        ' property columns.
                        Case "TotalIncomeChargeableUnHP"

                            'Part C-ii.62.Captions of xmlTag.Income chargeable under the head House property||,item box 
                            'Value of page 62,This into the Value of Column 4 -1.64

                            txtHousePropIncome.Text = xmlNodeFirst.ChildNodes(IntCount).InnerText


                    End Select

                End If

            Next

        End If

        ' Calls the sheet's change handler directly, passing a new view of sprHouseProperty with
        ' row 0 and column 1. The handler then runs once for the first property column after
        ' loading. It is not reached when ScheduleHP is missing, because of the early exit above.
        sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
    End Sub

End Class

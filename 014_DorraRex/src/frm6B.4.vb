' Turns the audit report form's text boxes, combo boxes and spreadsheet grids into one indented
' XML document, written to a fixed path or to a file the user picks, depending on the form-level
' flags blnSave and blnSaveinDB. GenerateXMLFile writes the elements in a fixed order: creation
' info, form details, the declaration block, and then the annexure with its quantitative,
' expenditure, disallowance, loan, tax-deduction and tax-payment sections. Combo box indices and
' exact grid cell texts are mapped to short codes. In most grids, a row is written only when its
' first cell holds a value. After closing the writer, the method either passes the chosen file to
' SchemaValidation or reports a save, then clears blnSave, and hands the file path to
' clsSaveXMLtoDB when blnSaveinDB is set.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports System.IO
Imports System.Xml
Imports System.Text

Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    Private Sub GenerateXMLFile()
        ' With Resume Next, a runtime error makes Visual Basic skip the failing statement and
        ' carry on. For example, if CDate cannot parse a date box, that one element is left out
        ' and the rest of the document is still written.
        On Error Resume Next
        ' TempDoc carries the written file's path to the database save at the end. The
        ' shared-folder branch leaves it empty, but that branch runs only when blnSaveinDB is
        ' False, so the empty path is never used.
        Dim TempDoc As String
        TempDoc = ""

        Dim objSaveFileDialog As New SaveFileDialog
        Dim objXMLWriter As XmlTextWriter
        ' When blnSave is True the file name is built automatically and no dialog is shown;
        ' otherwise the user picks the target file.
        If blnSave = True Then
            If blnSaveinDB = True Then
                ' The name joins the prefix, PAN text, strAY and the assessee number with hyphens,
                ' giving 6B-<PAN>-<strAY>-<number>.xml under the ITRWord folder.
                ' UTF8Encoding(False) writes UTF-8 with no byte order mark.
                objXMLWriter = New XmlTextWriter(Application.StartupPath & "\ITRWord\6B-" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString & ".xml", New UTF8Encoding(False))
                TempDoc = Application.StartupPath & "\ITRWord\6B-" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString & ".xml"
            Else
                ' Same name pattern, but placed in the TaxProAuditReport folder under
                ' strSharedFolderPath.
                objXMLWriter = New XmlTextWriter(strSharedFolderPath & "\TaxProAuditReport\6B-" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString & ".xml", New UTF8Encoding(False))
            End If
        Else
            objSaveFileDialog.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            objSaveFileDialog.FilterIndex = 0
            ' The suggested name joins PAN, strAY and strForm with hyphens and, unlike the
            ' automatic path, has no 6B prefix.
            objSaveFileDialog.FileName = txtPAN.Text & "-" & strAY & "-" & strForm

            ' Cancelling leaves before any writer exists, so no file is created or overwritten.
            If objSaveFileDialog.ShowDialog() = DialogResult.Cancel Then Exit Sub
            objXMLWriter = New XmlTextWriter(objSaveFileDialog.FileName, New UTF8Encoding(False))
            TempDoc = objSaveFileDialog.FileName

        End If

        Dim rowindex As Integer

        ' Indentation changes only whitespace between elements, not their content.
        objXMLWriter.Formatting = Formatting.Indented
        objXMLWriter.WriteStartDocument()

        ' FORM6B is the root element; WriteEndDocument near the end closes it.
        objXMLWriter.WriteStartElement("FORM6B")

        ' Writing xmlns as an attribute on the root puts every unprefixed element below it in that
        ' default namespace.
        objXMLWriter.WriteAttributeString("xmlns", "http://incometaxindiaefiling.gov.in/Form6B")

        objXMLWriter.WriteStartElement("CreationInfo")

        objXMLWriter.WriteElementString("SWVersionNo", "1")
        objXMLWriter.WriteElementString("SWCreatedBy", "TaxPro")
        objXMLWriter.WriteElementString("XMLCreatedBy", "TaxPro")
        ' The format string gives a four-digit year, a two-digit month and a two-digit day,
        ' separated by hyphens.
        objXMLWriter.WriteElementString("XMLCreationDate", Format(Date.Now, "yyyy-MM-dd"))
        objXMLWriter.WriteElementString("IntermediaryCity", "Delhi")
        objXMLWriter.WriteEndElement()

        objXMLWriter.WriteStartElement("Form_Details")
        objXMLWriter.WriteElementString("FormName", "FORM6B")
        objXMLWriter.WriteElementString("Description", "Audit report under section 142(2A) of the Income-tax Act, 1961")
        ' Only the first four characters of strAY are written as the assessment year.
        objXMLWriter.WriteElementString("AssessmentYear", Strings.Left(strAY, 4))
        objXMLWriter.WriteElementString("SchemaVer", "Ver1.0")
        objXMLWriter.WriteElementString("FormVer", "Ver1.0")
        objXMLWriter.WriteEndElement()

        ' Declaration holds Point1, Point2 and Point3, followed by the signer's details. It is
        ' closed again after FirmRegNum.
        objXMLWriter.WriteStartElement("Declaration")
        objXMLWriter.WriteStartElement("Point1")
        ' Under Option Strict Off the integer index becomes text implicitly. The first choice
        ' writes "0" here, while Point2 and Point3 write "1" for the same choice, and no selection
        ' writes "-1".
        objXMLWriter.WriteElementString("IWe1", cboi_we1.SelectedIndex)
        objXMLWriter.WriteElementString("AssesseeName", txtname.Text)
        objXMLWriter.WriteElementString("AssesseeAddress", txtaddress.Text)
        objXMLWriter.WriteElementString("AssesseePAN", txtPAN.Text)
        ' The date box text is parsed by CDate under the current culture and rewritten in
        ' year-month-day form.
        objXMLWriter.WriteElementString("BalanceSheetYearEnding", Format(CDate(txtdate1.Text), "yyyy-MM-dd"))
        objXMLWriter.WriteElementString("HeadOfficeLocation", txtoffice.Text)
        objXMLWriter.WriteElementString("BranchLocation", txtBranch.Text)
        objXMLWriter.WriteEndElement()

        objXMLWriter.WriteStartElement("Point2")
        ' Index 0 sets every singular/plural flag to "1" and index 1 sets them to "2". Any other
        ' index, such as -1 for no selection, still opens and closes Point2 but leaves it empty.
        If cboi_we1.SelectedIndex = 0 Then
            objXMLWriter.WriteElementString("IWe1", "1")
            objXMLWriter.WriteElementString("MyOur1", "1")
            objXMLWriter.WriteElementString("MyOur2", "1")
            objXMLWriter.WriteElementString("MeUs1", "1")
            objXMLWriter.WriteElementString("MyOur3", "1")
            objXMLWriter.WriteElementString("MeUs2", "1")
            ' Comments is written only when the box has text, and it keeps its place between MeUs2
            ' and MyOur4 in both branches.
            If Not txtcomments.Text = "" Then
                objXMLWriter.WriteElementString("Comments", txtcomments.Text)
            End If
            objXMLWriter.WriteElementString("MyOur4", "1")
            objXMLWriter.WriteElementString("MyOur5", "1")
            objXMLWriter.WriteElementString("MeUs3", "1")
            objXMLWriter.WriteElementString("BalanceSheetYearEnding", Format(CDate(txtdate2.Text), "yyyy-MM-dd"))
            objXMLWriter.WriteElementString("AccYearEnding", Format(CDate(txtdate3.Text), "yyyy-MM-dd"))
        ElseIf cboi_we1.SelectedIndex = 1 Then
            objXMLWriter.WriteElementString("IWe1", "2")
            objXMLWriter.WriteElementString("MyOur1", "2")
            objXMLWriter.WriteElementString("MyOur2", "2")
            objXMLWriter.WriteElementString("MeUs1", "2")
            objXMLWriter.WriteElementString("MyOur3", "2")
            objXMLWriter.WriteElementString("MeUs2", "2")
            If Not txtcomments.Text = "" Then
                objXMLWriter.WriteElementString("Comments", txtcomments.Text)
            End If
            objXMLWriter.WriteElementString("MyOur4", "2")
            objXMLWriter.WriteElementString("MyOur5", "2")
            objXMLWriter.WriteElementString("MeUs3", "2")
            objXMLWriter.WriteElementString("BalanceSheetYearEnding", Format(CDate(txtdate2.Text), "yyyy-MM-dd"))
            objXMLWriter.WriteElementString("AccYearEnding", Format(CDate(txtdate3.Text), "yyyy-MM-dd"))
        End If
        objXMLWriter.WriteEndElement()
        ' Point3 follows the same index rule as Point2. The officer, order number and order date
        ' are written only for index 0 or 1.
        objXMLWriter.WriteStartElement("Point3")
        If cboi_we1.SelectedIndex = 0 Then
            objXMLWriter.WriteElementString("AOName", txtofficer.Text)
            objXMLWriter.WriteElementString("OrderNo", txtorderNo.Text)
            objXMLWriter.WriteElementString("OrderDate", Format(CDate(txtdate4.Text), "yyyy-MM-dd"))
            objXMLWriter.WriteElementString("MyOur1", "1")
            objXMLWriter.WriteElementString("MyOur2_Pt3", "1")
            objXMLWriter.WriteElementString("MeUs1_Pt3", "1")
        ElseIf cboi_we1.SelectedIndex = 1 Then
            objXMLWriter.WriteElementString("AOName", txtofficer.Text)
            objXMLWriter.WriteElementString("OrderNo", txtorderNo.Text)
            objXMLWriter.WriteElementString("OrderDate", Format(CDate(txtdate4.Text), "yyyy-MM-dd"))
            objXMLWriter.WriteElementString("MyOur1", "2")
            objXMLWriter.WriteElementString("MyOur2_Pt3", "2")
            objXMLWriter.WriteElementString("MeUs1_Pt3", "2")
        End If
        objXMLWriter.WriteEndElement()
        ' Place, Date, Name, MemNo, Address and FirmRegNum are siblings of the Point elements.
        ' They are written after Point3 is closed, so they sit directly inside Declaration.
        objXMLWriter.WriteElementString("Place", txtPlace.Text)
        objXMLWriter.WriteElementString("Date", Format(CDate(txtdate5.Text), "yyyy-MM-dd"))
        objXMLWriter.WriteElementString("Name", txtCAName.Text)
        objXMLWriter.WriteElementString("MemNo", txtMembership.Text)
        objXMLWriter.WriteElementString("Address", txtOAddress.Text)

        objXMLWriter.WriteElementString("FirmRegNum", txtFRN.Text)
        ' Closes Declaration; the annexure that follows is a sibling directly under the root.
        objXMLWriter.WriteEndElement()


        objXMLWriter.WriteStartElement("Annexture")
        objXMLWriter.WriteElementString("AccBoosDetails", txt1.Text)
        ' The combo's visible text is upper-cased, so a shown text of "abc" would be written as
        ' "ABC".
        objXMLWriter.WriteElementString("AccountingMethod", cbo2i.Text.ToUpper)
        ' Index 1 gives "Y" and every other index, including 0, gives "N".
        ' ChangeDetailsOfAccMethod is added only in the "Y" case.
        objXMLWriter.WriteElementString("ChangeInMethodOfAcc", IIf(cbo2ii.SelectedIndex = 1, "Y", "N"))
        If cbo2ii.SelectedIndex = 1 Then
            objXMLWriter.WriteElementString("ChangeDetailsOfAccMethod", txt2ii.Text)
        End If
        ' Each of the four inventory valuation texts is written only when non-empty, so blank
        ' boxes produce no element at all.
        If Not txt3ia.Text = "" Then
            objXMLWriter.WriteElementString("RawMaterials", txt3ia.Text)
        End If
        If Not txt3ib.Text = "" Then
            objXMLWriter.WriteElementString("Stores", txt3ib.Text)
        End If
        If Not txt3ic.Text = "" Then
            objXMLWriter.WriteElementString("WorkInProgress", txt3ic.Text)
        End If
        If Not txt3id.Text = "" Then
            objXMLWriter.WriteElementString("StockInTrade", txt3id.Text)
        End If
        ' Index 0 omits the element, index 1 writes "Y", and any other index, including -1, writes
        ' "N".
        If Not cbo3ii.SelectedIndex = 0 Then
            objXMLWriter.WriteElementString("ChangeInMethodOfEval", IIf(cbo3ii.SelectedIndex = 1, "Y", "N"))
        End If
        If Not txt3iii.Text = "" Then
            objXMLWriter.WriteElementString("ProfitOrLossAffected", txt3iii.Text)
        End If
        ' QuntitativeDetails wraps three grids in a fixed order: raw materials, then finished
        ' products, then by-products. The name is spelled as written here.
        objXMLWriter.WriteStartElement("QuntitativeDetails")
        For rowindex = 0 To spr4raw_Sheet1.Rows.Count - 1
            ' A row is emitted only when its first column holds a value, so empty rows anywhere in
            ' the grid are skipped rather than ending the loop.
            If spr4raw_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("RawMaterial")
                objXMLWriter.WriteElementString("ItemName", spr4raw_Sheet1.Cells(rowindex, 0).Text)
                ' The unit is cut to its first three characters, so "Kilograms" becomes "Kil"; an
                ' empty unit stays empty.
                objXMLWriter.WriteElementString("Unit", IIf(spr4raw_Sheet1.Cells(rowindex, 1).Text = "", "", Strings.Left(spr4raw_Sheet1.Cells(rowindex, 1).Text, 3)))
                ' Cell values are Objects and are turned into text implicitly because Option
                ' Strict is Off.
                objXMLWriter.WriteElementString("OpeningStock", spr4raw_Sheet1.Cells(rowindex, 2).Value)
                objXMLWriter.WriteElementString("PurchasesDuringYear", spr4raw_Sheet1.Cells(rowindex, 3).Value)
                objXMLWriter.WriteElementString("ConsumptionDuringYear", spr4raw_Sheet1.Cells(rowindex, 4).Value)
                objXMLWriter.WriteElementString("SalesDuringYear", spr4raw_Sheet1.Cells(rowindex, 5).Value)
                objXMLWriter.WriteElementString("ClosingStock", spr4raw_Sheet1.Cells(rowindex, 6).Value)
                objXMLWriter.WriteElementString("YieldOfFinishedProducts", spr4raw_Sheet1.Cells(rowindex, 7).Value)

                objXMLWriter.WriteElementString("PctOfYield", spr4raw_Sheet1.Cells(rowindex, 8).Value)
                objXMLWriter.WriteElementString("Shortage", spr4raw_Sheet1.Cells(rowindex, 9).Value)
                objXMLWriter.WriteEndElement()
            End If
        Next
        ' Finished products reuse the raw-material layout, except that column 4 is the quantity
        ' manufactured rather than consumption. The last two columns are shortage and percentage,
        ' not yield.
        For rowindex = 0 To spr4finished_Sheet1.Rows.Count - 1
            If spr4finished_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("FinishedProduct")
                objXMLWriter.WriteElementString("ItemName", spr4finished_Sheet1.Cells(rowindex, 0).Value)
                objXMLWriter.WriteElementString("Unit", IIf(spr4finished_Sheet1.Cells(rowindex, 1).Text = "", "", Strings.Left(spr4finished_Sheet1.Cells(rowindex, 1).Text, 3)))
                objXMLWriter.WriteElementString("OpeningStock", spr4finished_Sheet1.Cells(rowindex, 2).Value)
                objXMLWriter.WriteElementString("PurchasesDuringYear", spr4finished_Sheet1.Cells(rowindex, 3).Value)

                objXMLWriter.WriteElementString("QuantityManufactured", spr4finished_Sheet1.Cells(rowindex, 4).Value)
                objXMLWriter.WriteElementString("SalesDuringYear", spr4finished_Sheet1.Cells(rowindex, 5).Value)
                objXMLWriter.WriteElementString("ClosingStock", spr4finished_Sheet1.Cells(rowindex, 6).Value)
                objXMLWriter.WriteElementString("Shortage", spr4finished_Sheet1.Cells(rowindex, 7).Value)
                objXMLWriter.WriteElementString("Percentage", spr4finished_Sheet1.Cells(rowindex, 8).Value)
                objXMLWriter.WriteEndElement()
            End If
        Next
        ' By-products use exactly the finished-product column layout and differ only in the
        ' element name.
        For rowindex = 0 To spr4by_Sheet1.Rows.Count - 1
            If spr4by_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("ByProduct")
                objXMLWriter.WriteElementString("ItemName", spr4by_Sheet1.Cells(rowindex, 0).Value)
                objXMLWriter.WriteElementString("Unit", IIf(spr4by_Sheet1.Cells(rowindex, 1).Text = "", "", Strings.Left(spr4by_Sheet1.Cells(rowindex, 1).Text, 3)))
                objXMLWriter.WriteElementString("OpeningStock", spr4by_Sheet1.Cells(rowindex, 2).Value)
                objXMLWriter.WriteElementString("PurchasesDuringYear", spr4by_Sheet1.Cells(rowindex, 3).Value)

                objXMLWriter.WriteElementString("QuantityManufactured", spr4by_Sheet1.Cells(rowindex, 4).Value)
                objXMLWriter.WriteElementString("SalesDuringYear", spr4by_Sheet1.Cells(rowindex, 5).Value)
                objXMLWriter.WriteElementString("ClosingStock", spr4by_Sheet1.Cells(rowindex, 6).Value)
                objXMLWriter.WriteElementString("Shortage", spr4by_Sheet1.Cells(rowindex, 7).Value)
                objXMLWriter.WriteElementString("Percentage", spr4by_Sheet1.Cells(rowindex, 8).Value)

                objXMLWriter.WriteEndElement()
            End If
        Next
        ' Closes QuntitativeDetails; the sections that follow are written directly inside
        ' Annexture.
        objXMLWriter.WriteEndElement()

        ' Index 1 writes "Y" plus the discrepancy text, 2 writes "N", and 3 writes "X". Index 0 or
        ' no selection writes no PhysicalVerConducted element.
        If cbo5i.SelectedIndex = 1 Then
            objXMLWriter.WriteElementString("PhysicalVerConducted", "Y")
            objXMLWriter.WriteElementString("Descrepancies", txt5ii.Text)
        End If
        If cbo5i.SelectedIndex = 2 Then
            objXMLWriter.WriteElementString("PhysicalVerConducted", "N")
        End If
        If cbo5i.SelectedIndex = 3 Then
            objXMLWriter.WriteElementString("PhysicalVerConducted", "X")
        End If

        ' All four expenditure amounts are always written, and blank boxes come out as 0.
        objXMLWriter.WriteStartElement("Expenditure")
        ' Val reads digits until the first character it cannot use. An empty box gives 0, "1,200"
        ' gives 1, and "1500.50" is written as 1500.5.
        objXMLWriter.WriteElementString("Advertisement", Val(txt6ai.Text))
        objXMLWriter.WriteElementString("GuestHouse", Val(txt6aii.Text))
        objXMLWriter.WriteElementString("Travelling", Val(txt6aiii.Text))
        objXMLWriter.WriteElementString("Entertainment", Val(txt6aiv.Text))
        If Not txt6b.Text = "" Then
            objXMLWriter.WriteElementString("ExpenditureDetails", txt6b.Text)
        End If
        objXMLWriter.WriteEndElement()

        ' IsFirm is always written, but PaymentDetails rows follow only when the answer is index
        ' 1.
        objXMLWriter.WriteElementString("IsFirm", IIf(cbo7.SelectedIndex = 1, "Y", "N"))
        If cbo7.SelectedIndex = 1 Then
            For rowindex = 0 To spr7_Sheet1.Rows.Count - 1
                If spr7_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                    objXMLWriter.WriteStartElement("PaymentDetails")
                    ' The payment type must match one of the listed labels exactly. A row whose
                    ' label matches none gets a PaymentDetails element without PaymentType.
                    If spr7_Sheet1.Cells(rowindex, 0).Text = "Bonus" Then
                        objXMLWriter.WriteElementString("PaymentType", "BONUS")
                    ElseIf spr7_Sheet1.Cells(rowindex, 0).Text = "Commission" Then
                        objXMLWriter.WriteElementString("PaymentType", "COMMSSN")
                    ElseIf spr7_Sheet1.Cells(rowindex, 0).Text = "Interest" Then
                        objXMLWriter.WriteElementString("PaymentType", "INTRST")
                    ElseIf spr7_Sheet1.Cells(rowindex, 0).Text = "Remunartion" Then
                        objXMLWriter.WriteElementString("PaymentType", "RENUMRTN")
                    ElseIf spr7_Sheet1.Cells(rowindex, 0).Text = "Salary" Then
                        objXMLWriter.WriteElementString("PaymentType", "SALARY")
                    End If
                    ' The amount is taken from the cell value without Val, unlike the stakeholder
                    ' amounts below.
                    objXMLWriter.WriteElementString("PaymentAmount", spr7_Sheet1.Cells(rowindex, 1).Value)
                    objXMLWriter.WriteElementString("Remarks", spr7_Sheet1.Cells(rowindex, 2).Text)
                    objXMLWriter.WriteEndElement()
                End If
            Next
        End If

        ' This test uses the displayed text, not the index, so anything other than exactly "Yes",
        ' including no selection, writes "N".
        If cbo8.Text = "Yes" Then
            objXMLWriter.WriteElementString("IsCompany", "Y")
        Else
            objXMLWriter.WriteElementString("IsCompany", "N")
        End If

        If cbo8i.Text = "Yes" Then
            objXMLWriter.WriteElementString("SpentOnStakeHolder", "Y")
        Else
            objXMLWriter.WriteElementString("SpentOnStakeHolder", "N")
        End If

        ' Rows are taken by position from 0 up to NonEmptyRowCount minus one, with no first-cell
        ' check. Filled rows are therefore expected to start at the top with no gaps. These rows
        ' are written whatever the SpentOnStakeHolder answer is.
        For rowindex = 0 To spr8i_Sheet1.NonEmptyRowCount - 1
            objXMLWriter.WriteStartElement("ExpenditureForStakeHolder")
            objXMLWriter.WriteElementString("PersonName", spr8i_Sheet1.Cells(rowindex, 0).Text)
            ' The relation labels must match these long texts exactly. A row whose text matches
            ' none is written without a Relation element.
            If spr8i_Sheet1.Cells(rowindex, 1).Text = "Director" Then
                objXMLWriter.WriteElementString("Relation", "DIRECTR")
            ElseIf spr8i_Sheet1.Cells(rowindex, 1).Text = "Person who has a substantial intrest in the company" Then
                objXMLWriter.WriteElementString("Relation", "INTPERSN")
            ElseIf spr8i_Sheet1.Cells(rowindex, 1).Text = "Relative of the director or of person who has a substancial intrest in the company" Then
                objXMLWriter.WriteElementString("Relation", "RELATIVE")
            End If
            ' Expenditure type uses the same exact-label rule; an unmatched label leaves
            ' ExpenditureType out of that row.
            If spr8i_Sheet1.Cells(rowindex, 2).Text = "Amenity" Then
                objXMLWriter.WriteElementString("ExpenditureType", "AMNETY")
            ElseIf spr8i_Sheet1.Cells(rowindex, 2).Text = "Benefit" Then
                objXMLWriter.WriteElementString("ExpenditureType", "BENEFIT")
            ElseIf spr8i_Sheet1.Cells(rowindex, 2).Text = "Remunaration" Then
                objXMLWriter.WriteElementString("ExpenditureType", "RENUMRTN")
            End If

            ' Val makes a blank amount cell come out as 0 instead of an empty element.
            objXMLWriter.WriteElementString("Amount", Val(spr8i_Sheet1.Cells(rowindex, 3).Value))
            ' Remarks is optional per row and written only when the cell has text.
            If Not spr8i_Sheet1.Cells(rowindex, 4).Text = "" Then
                objXMLWriter.WriteElementString("Remarks", spr8i_Sheet1.Cells(rowindex, 4).Text)
            End If
            objXMLWriter.WriteEndElement()
        Next

        If cbo8ii.Text = "Yes" Then
            objXMLWriter.WriteElementString("SpentAssetOnStakeHolder", "Y")
        Else
            objXMLWriter.WriteElementString("SpentAssetOnStakeHolder", "N")
        End If

        ' Asset rows follow the same positional rule as the stakeholder expenditure rows and are
        ' likewise written regardless of the SpentAssetOnStakeHolder answer.
        For rowindex = 0 To spr8ii_Sheet1.NonEmptyRowCount - 1
            objXMLWriter.WriteStartElement("ExpendAsAssetForStakeHolder")
            objXMLWriter.WriteElementString("PersonName", spr8ii_Sheet1.Cells(rowindex, 0).Text)
            If spr8ii_Sheet1.Cells(rowindex, 1).Text = "Director" Then
                objXMLWriter.WriteElementString("Relation", "DIRECTR")
            ElseIf spr8ii_Sheet1.Cells(rowindex, 1).Text = "Person who has a substantial intrest in the company" Then
                objXMLWriter.WriteElementString("Relation", "INTPERSN")
            ElseIf spr8ii_Sheet1.Cells(rowindex, 1).Text = "Relative of the director or of person who has a substancial intrest in the company" Then
                objXMLWriter.WriteElementString("Relation", "RELATIVE")
            End If

            ' IsEmployee is "Y" only for the exact text "Yes"; blank or other text gives "N".
            If spr8ii_Sheet1.Cells(rowindex, 2).Text = "Yes" Then
                objXMLWriter.WriteElementString("IsEmployee", "Y")
            Else
                objXMLWriter.WriteElementString("IsEmployee", "N")
            End If

            ' Allowance is written from the raw cell value without Val, so a blank cell is not
            ' turned into 0.
            objXMLWriter.WriteElementString("Allowance", spr8ii_Sheet1.Cells(rowindex, 3).Value)
            If Not spr8ii_Sheet1.Cells(rowindex, 4).Text = "" Then
                objXMLWriter.WriteElementString("Remarks", spr8ii_Sheet1.Cells(rowindex, 4).Text)
            End If
            objXMLWriter.WriteEndElement()
        Next

        ' NonDeductible40A groups two grids: the section 40A(2)(a) rows come first, then the
        ' 40A(3) rows.
        objXMLWriter.WriteStartElement("NonDeductible40A")
        For rowindex = 0 To spr9a_Sheet1.Rows.Count - 1
            If spr9a_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("Unreasonable40A_2_a")
                objXMLWriter.WriteElementString("Particulars", spr9a_Sheet1.Cells(rowindex, 0).Text)
                ' If CDate cannot parse the date cell, only PaymentDate is skipped. The row's
                ' start and end tags are still written.
                objXMLWriter.WriteElementString("PaymentDate", Format((CDate(spr9a_Sheet1.Cells(rowindex, 1).Text)), "yyyy-MM-dd"))
                objXMLWriter.WriteElementString("Amount", Val(spr9a_Sheet1.Cells(rowindex, 2).Value))
                objXMLWriter.WriteEndElement()
            End If
        Next

        For rowindex = 0 To spr9b_Sheet1.Rows.Count - 1
            If spr9b_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("Unreasonable40A_3")
                objXMLWriter.WriteElementString("Particulars", spr9b_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("PaymentDate", Format((CDate(spr9b_Sheet1.Cells(rowindex, 1).Text)), "yyyy-MM-dd"))
                objXMLWriter.WriteElementString("Amount", Val(spr9b_Sheet1.Cells(rowindex, 2).Value))
                objXMLWriter.WriteEndElement()
            End If
        Next

        objXMLWriter.WriteEndElement()

        ' Hundi is always written with its Y/N flag. HundiDetail rows appear only when the answer
        ' is index 1.
        objXMLWriter.WriteStartElement("Hundi")
        objXMLWriter.WriteElementString("BorrowedOnHundi", IIf(cbo10.SelectedIndex = 1, "Y", "N"))
        If cbo10.SelectedIndex = 1 Then
            For rowindex = 0 To spr10_Sheet1.Rows.Count - 1
                If spr10_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                    objXMLWriter.WriteStartElement("HundiDetail")
                    objXMLWriter.WriteElementString("Particulars", spr10_Sheet1.Cells(rowindex, 0).Text)
                    objXMLWriter.WriteElementString("Amount", spr10_Sheet1.Cells(rowindex, 1).Value)
                    objXMLWriter.WriteEndElement()
                End If
            Next
        End If
        objXMLWriter.WriteEndElement()

        ' Each If compares against a different label, so at most one DrawbackParticulars is
        ' written per row. Labels are matched in lower case exactly as shown.
        For rowindex = 0 To spr11a_Sheet1.Rows.Count - 1
            If spr11a_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("ProformaCredits_Drawback_Refund")
                If spr11a_Sheet1.Cells(rowindex, 0).Text = "drawbacks" Then
                    objXMLWriter.WriteElementString("DrawbackParticulars", "DRWBK")
                End If
                If spr11a_Sheet1.Cells(rowindex, 0).Text = "others" Then
                    objXMLWriter.WriteElementString("DrawbackParticulars", "OTHERS")
                End If
                If spr11a_Sheet1.Cells(rowindex, 0).Text = "proforma credits" Then
                    objXMLWriter.WriteElementString("DrawbackParticulars", "PRFRM_CRDT")
                End If
                If spr11a_Sheet1.Cells(rowindex, 0).Text = "refund of duties of custom" Then
                    objXMLWriter.WriteElementString("DrawbackParticulars", "REFND_CSTM")
                End If
                If spr11a_Sheet1.Cells(rowindex, 0).Text = "refund of duties of excise" Then
                    objXMLWriter.WriteElementString("DrawbackParticulars", "REFND_EXCS")
                End If
                If spr11a_Sheet1.Cells(rowindex, 0).Text = "refund of sales tax" Then
                    objXMLWriter.WriteElementString("DrawbackParticulars", "REFND_SALE")
                End If

                ' CreditedToAcc is "N" only for the exact text "No"; every other text, including
                ' an empty cell, gives "Y".
                objXMLWriter.WriteElementString("CreditedToAcc", IIf(spr11a_Sheet1.Cells(rowindex, 1).Text = "No", "N", "Y"))
                objXMLWriter.WriteElementString("Amount", Val(spr11a_Sheet1.Cells(rowindex, 2).Value))
                objXMLWriter.WriteElementString("Remarks", spr11a_Sheet1.Cells(rowindex, 3).Text)
                objXMLWriter.WriteEndElement()
            End If
        Next

        For rowindex = 0 To spr11b_Sheet1.Rows.Count - 1
            If spr11b_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("IncomeCreditedToPLAcc")
                ' Type is "EXPNDTR" or "INCM" by exact label; any other label leaves Type out.
                If spr11b_Sheet1.Cells(rowindex, 0).Text = "Expenditure" Then
                    objXMLWriter.WriteElementString("Type", "EXPNDTR")
                ElseIf spr11b_Sheet1.Cells(rowindex, 0).Text = "Income" Then
                    objXMLWriter.WriteElementString("Type", "INCM")
                End If
                objXMLWriter.WriteElementString("Particulars", spr11b_Sheet1.Cells(rowindex, 1).Text)
                objXMLWriter.WriteElementString("Amount", spr11b_Sheet1.Cells(rowindex, 2).Value)
                objXMLWriter.WriteElementString("Year", spr11b_Sheet1.Cells(rowindex, 3).Text)
                objXMLWriter.WriteEndElement()
            End If
        Next

        ' Contingent liability rows carry only particulars and the raw amount value.
        For rowindex = 0 To spr11c_Sheet1.Rows.Count - 1
            If spr11c_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("ContLiabilityDbtdToPLAcc")
                objXMLWriter.WriteElementString("Particulars", spr11c_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("Amount", spr11c_Sheet1.Cells(rowindex, 1).Value)
                objXMLWriter.WriteEndElement()
            End If
        Next

        ' The LoanFromNonBank flag comes from the displayed text. The NonBankLoan rows below are
        ' written whether or not it is "Yes".
        If cbo12.Text = "Yes" Then
            objXMLWriter.WriteElementString("LoanFromNonBank", "Y")
        Else
            objXMLWriter.WriteElementString("LoanFromNonBank", "N")
        End If

        For rowindex = 0 To spr12_Sheet1.Rows.Count - 1
            If spr12_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("NonBankLoan")
                objXMLWriter.WriteElementString("LenderName", spr12_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("LenderAddress", spr12_Sheet1.Cells(rowindex, 1).Text)
                objXMLWriter.WriteElementString("LenderPan", spr12_Sheet1.Cells(rowindex, 2).Text)
                ' The hundi and squared-up flags are "Y" only for exact "Yes", otherwise "N".
                objXMLWriter.WriteElementString("BorrowedOnHundi", IIf(spr12_Sheet1.Cells(rowindex, 3).Text = "Yes", "Y", "N"))

                objXMLWriter.WriteElementString("SquaredUpDuringYear", IIf(spr12_Sheet1.Cells(rowindex, 4).Text = "Yes", "Y", "N"))
                ' Val keeps the leading number, so an interest cell of "12.5%" is written as 12.5.
                objXMLWriter.WriteElementString("MaxOutstandingAmount", Val(spr12_Sheet1.Cells(rowindex, 5).Value))
                objXMLWriter.WriteElementString("InterestRate", Val(spr12_Sheet1.Cells(rowindex, 6).Value))
                objXMLWriter.WriteElementString("SecurityDetails", spr12_Sheet1.Cells(rowindex, 7).Text)
                objXMLWriter.WriteElementString("Guarantor", spr12_Sheet1.Cells(rowindex, 8).Text)
                objXMLWriter.WriteEndElement()
            End If
        Next

        ' Same text-based flag as the non-bank loans. BankLoan rows are again written
        ' independently of it.
        If cbo13.Text = "Yes" Then
            objXMLWriter.WriteElementString("LoanFromBank", "Y")
        Else
            objXMLWriter.WriteElementString("LoanFromBank", "N")
        End If

        For rowindex = 0 To spr13_Sheet1.Rows.Count - 1
            If spr13_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("BankLoan")
                objXMLWriter.WriteElementString("InstName", spr13_Sheet1.Cells(rowindex, 0).Text)
                ' This amount uses the cell's display text rather than its value, so if the text
                ' has digit grouping, Val stops at the first comma.
                objXMLWriter.WriteElementString("MaxOutstandingAmount", Val(spr13_Sheet1.Cells(rowindex, 1).Text))
                objXMLWriter.WriteElementString("SecurityDetails", spr13_Sheet1.Cells(rowindex, 2).Text)
                objXMLWriter.WriteElementString("Guarantor", spr13_Sheet1.Cells(rowindex, 3).Text)
                objXMLWriter.WriteEndElement()
            End If
        Next

        ' Index 1 writes "Y", 2 writes "N", and 3 writes "X". Index 0 writes no
        ' TaxDeductedAtSource element, while the four tax-deduction grids below are written
        ' regardless.
        If cbo14.SelectedIndex = 1 Then
            objXMLWriter.WriteElementString("TaxDeductedAtSource", "Y")
        ElseIf cbo14.SelectedIndex = 2 Then
            objXMLWriter.WriteElementString("TaxDeductedAtSource", "N")
        ElseIf cbo14.SelectedIndex = 3 Then
            objXMLWriter.WriteElementString("TaxDeductedAtSource", "X")
        End If

        ' The four tax-deduction grids are emitted in a fixed order: not deducted, short deducted,
        ' deducted late, then deducted but not credited.
        For rowindex = 0 To spr14i_Sheet1.Rows.Count - 1
            If spr14i_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("DeductableNotDeducted")
                objXMLWriter.WriteElementString("PartyName", spr14i_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("Pan", spr14i_Sheet1.Cells(rowindex, 1).Text)
                objXMLWriter.WriteElementString("TaxDeductionSection", spr14i_Sheet1.Cells(rowindex, 2).Text)
                objXMLWriter.WriteElementString("Amount", Val(spr14i_Sheet1.Cells(rowindex, 3).Value))
                objXMLWriter.WriteEndElement()
            End If
        Next

        For rowindex = 0 To spr14ii_Sheet1.Rows.Count - 1
            If spr14ii_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("ShortfallOnAccount")
                objXMLWriter.WriteElementString("PartyName", spr14ii_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("Pan", spr14ii_Sheet1.Cells(rowindex, 1).Text)
                objXMLWriter.WriteElementString("TaxDeductionSection", spr14ii_Sheet1.Cells(rowindex, 2).Text)
                objXMLWriter.WriteElementString("AmountShort", Val(spr14ii_Sheet1.Cells(rowindex, 3).Value))
                objXMLWriter.WriteEndElement()
            End If
        Next

        For rowindex = 0 To spr14iii_Sheet1.Rows.Count - 1
            If spr14iii_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("LateDeduction")
                objXMLWriter.WriteElementString("PartyName", spr14iii_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("Pan", spr14iii_Sheet1.Cells(rowindex, 1).Text)
                objXMLWriter.WriteElementString("TaxDeductionSection", spr14iii_Sheet1.Cells(rowindex, 2).Text)
                ' Both the due date and the actual date are parsed with CDate. Either one failing
                ' drops just that element from the row.
                objXMLWriter.WriteElementString("DeductionDueDate", Format((CDate(spr14iii_Sheet1.Cells(rowindex, 3).Text)), "yyyy-MM-dd"))
                objXMLWriter.WriteElementString("DeductionActualDate", Format((CDate(spr14iii_Sheet1.Cells(rowindex, 4).Text)), "yyyy-MM-dd"))
                objXMLWriter.WriteElementString("Amount", Val(spr14iii_Sheet1.Cells(rowindex, 5).Value))
                objXMLWriter.WriteEndElement()
            End If
        Next

        For rowindex = 0 To spr14iv_Sheet1.Rows.Count - 1
            If spr14iv_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("DeductedNotCredited")
                objXMLWriter.WriteElementString("PartyName", spr14iv_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("Pan", spr14iv_Sheet1.Cells(rowindex, 1).Text)
                objXMLWriter.WriteElementString("TaxDeductionSection", spr14iv_Sheet1.Cells(rowindex, 2).Text)
                ' The deduction date and the reason text travel with each
                ' deducted-but-not-credited row.
                objXMLWriter.WriteElementString("DeductionDate", Format((CDate(spr14iv_Sheet1.Cells(rowindex, 3).Text)), "yyyy-MM-dd"))
                objXMLWriter.WriteElementString("AmountDeducted", Val(spr14iv_Sheet1.Cells(rowindex, 4).Value))
                objXMLWriter.WriteElementString("Reason", spr14iv_Sheet1.Cells(rowindex, 5).Text)
                objXMLWriter.WriteEndElement()
            End If
        Next

        ' Rows of tax or duty paid carry a parsed payment date and the raw amount value without
        ' Val.
        For rowindex = 0 To spr15_Sheet1.Rows.Count - 1
            If spr15_Sheet1.Cells(rowindex, 0).Value <> Nothing Then
                objXMLWriter.WriteStartElement("PrevYear_Tax_Duty")
                objXMLWriter.WriteElementString("Description_Tax_Duty", spr15_Sheet1.Cells(rowindex, 0).Text)
                objXMLWriter.WriteElementString("PaymentDate", Format((CDate(spr15_Sheet1.Cells(rowindex, 1).Text)), "yyyy-MM-dd"))
                objXMLWriter.WriteElementString("AmountPaid", spr15_Sheet1.Cells(rowindex, 2).Value)
                objXMLWriter.WriteEndElement()
            End If
        Next

        ' Index 1 writes "Y" with the details text and index 2 writes "N". Any other index writes
        ' neither element.
        If cbo15b.SelectedIndex = 1 Then
            objXMLWriter.WriteElementString("AmntDtDescrepancy", "Y")
            objXMLWriter.WriteElementString("AmntDtDescrepancyDetails", txt15b.Text)
        End If
        If cbo15b.SelectedIndex = 2 Then
            objXMLWriter.WriteElementString("AmntDtDescrepancy", "N")
        End If

        ' Closes Annexture; WriteEndDocument then closes the FORM6B root.
        objXMLWriter.WriteEndElement()

        objXMLWriter.WriteEndDocument()

        ' Close flushes the writer and releases the file. It must come before SchemaValidation and
        ' the database save, which both work from the file on disk.
        objXMLWriter.Close()
        ' blnSave False means the dialog branch was taken, so the chosen file is the one passed to
        ' SchemaValidation.
        If blnSave = False Then
            MsgBox("XML File Generated Successfully")
            SchemaValidation("6B", objSaveFileDialog.FileName)
        Else
            MsgBox("Data saved sucessfully")
        End If
        ' Clearing blnSave makes the next call show the save dialog unless the caller sets the
        ' flag again.
        blnSave = False
        If blnSaveinDB = True Then
            Dim objsave As clsSaveXMLtoDB
            objsave = New clsSaveXMLtoDB
            ' TempDoc holds the ITRWord path or the dialog path, whichever branch wrote the file.
            ' It is passed with the "Form6B" label.
            objsave.savefilestoDB("Form6B", TempDoc)
        End If
    End Sub

End Class

' Loads a saved Form 6B XML file back into the form. ImportXML gives each element as a
' Parent/Child path to SetTextFromXml for boxes, to SetIndexFromXml for Yes/No lists, or to
' LoadRowsFromXml for repeated rows; XmlValue does the lookup for the first two. An element absent
' from the file leaves its control as it was, so a caller that wants a fresh form clears it first,
' as btnImportXML_Click does.
Imports System.Xml

' ImportXML, which frm6B_Load calls to reload a saved Form 6B and no file holds. It reads back what
' GenerateXMLFile (frm6B.4.vb) writes: each element into the box it came from (dates back to dd/MM/yyyy,
' Yes/No answers to the list index written), and each repeated element into a row of its grid.
Partial Public Class frm6B

    Private Sub ImportXML(ByVal FileName As String)
        Dim doc As New XmlDocument
        ' Load throws on a missing file or malformed XML. Nothing is caught here, so the exception
        ' reaches the caller before any box has changed.
        doc.Load(FileName)
        SetIndexFromXml(doc, "Point1/IWe1", cboi_we1)
        SetTextFromXml(doc, "Point1/AssesseeName", txtname, False)
        SetTextFromXml(doc, "Point1/AssesseeAddress", txtaddress, False)
        SetTextFromXml(doc, "Point1/AssesseePAN", txtPAN, False)
        SetTextFromXml(doc, "Point1/BalanceSheetYearEnding", txtdate1, True)
        SetTextFromXml(doc, "Point1/HeadOfficeLocation", txtoffice, False)
        SetTextFromXml(doc, "Point1/BranchLocation", txtBranch, False)
        SetTextFromXml(doc, "Point2/Comments", txtcomments, False)
        SetTextFromXml(doc, "Point2/BalanceSheetYearEnding", txtdate2, True)
        SetTextFromXml(doc, "Point2/AccYearEnding", txtdate3, True)
        SetTextFromXml(doc, "Point3/AOName", txtofficer, False)
        SetTextFromXml(doc, "Point3/OrderNo", txtorderNo, False)
        SetTextFromXml(doc, "Point3/OrderDate", txtdate4, True)
        SetTextFromXml(doc, "Declaration/Place", txtPlace, False)
        SetTextFromXml(doc, "Declaration/Date", txtdate5, True)
        SetTextFromXml(doc, "Declaration/Name", txtCAName, False)
        SetTextFromXml(doc, "Declaration/MemNo", txtMembership, False)
        SetTextFromXml(doc, "Declaration/Address", txtOAddress, False)
        SetTextFromXml(doc, "Declaration/FirmRegNum", txtFRN, False)
        SetTextFromXml(doc, "Annexture/AccBoosDetails", txt1, False)
        SetTextFromXml(doc, "Annexture/AccountingMethod", cbo2i, False)
        ' Each Yes/No index is set before its detail box (cbo2ii before txt2ii, cbo3ii before
        ' txt3iii). Changing the index runs a handler that empties the box when the answer is not
        ' Yes, so the reverse order would wipe the text just read.
        SetIndexFromXml(doc, "Annexture/ChangeInMethodOfAcc", cbo2ii)
        SetTextFromXml(doc, "Annexture/ChangeDetailsOfAccMethod", txt2ii, False)
        SetTextFromXml(doc, "Annexture/RawMaterials", txt3ia, False)
        SetTextFromXml(doc, "Annexture/Stores", txt3ib, False)
        SetTextFromXml(doc, "Annexture/WorkInProgress", txt3ic, False)
        SetTextFromXml(doc, "Annexture/StockInTrade", txt3id, False)
        SetIndexFromXml(doc, "Annexture/ChangeInMethodOfEval", cbo3ii)
        SetTextFromXml(doc, "Annexture/ProfitOrLossAffected", txt3iii, False)
        SetTextFromXml(doc, "Annexture/Descrepancies", txt5ii, False)
        SetTextFromXml(doc, "Expenditure/Advertisement", txt6ai, False)
        SetTextFromXml(doc, "Expenditure/GuestHouse", txt6aii, False)
        SetTextFromXml(doc, "Expenditure/Travelling", txt6aiii, False)
        SetTextFromXml(doc, "Expenditure/Entertainment", txt6aiv, False)
        SetTextFromXml(doc, "Expenditure/ExpenditureDetails", txt6b, False)
        SetIndexFromXml(doc, "Annexture/IsFirm", cbo7)
        SetIndexFromXml(doc, "Hundi/BorrowedOnHundi", cbo10)
        SetTextFromXml(doc, "Annexture/AmntDtDescrepancyDetails", txt15b, False)
        ' The names array and the columns array run in parallel: the i-th child name goes to the
        ' i-th column number, so both must keep the same length and order.
        LoadRowsFromXml(doc, "RawMaterial", spr4raw_Sheet1, {"ItemName", "Unit", "OpeningStock", "PurchasesDuringYear", "ConsumptionDuringYear", "SalesDuringYear", "ClosingStock", "YieldOfFinishedProducts", "PctOfYield", "Shortage"}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9})
        LoadRowsFromXml(doc, "FinishedProduct", spr4finished_Sheet1, {"ItemName", "Unit", "OpeningStock", "PurchasesDuringYear", "QuantityManufactured", "SalesDuringYear", "ClosingStock", "Shortage", "Percentage"}, {0, 1, 2, 3, 4, 5, 6, 7, 8})
        LoadRowsFromXml(doc, "ByProduct", spr4by_Sheet1, {"ItemName", "Unit", "OpeningStock", "PurchasesDuringYear", "QuantityManufactured", "SalesDuringYear", "ClosingStock", "Shortage", "Percentage"}, {0, 1, 2, 3, 4, 5, 6, 7, 8})
        ' Column 0 of spr7 is not filled: PaymentAmount goes to column 1 and Remarks to column 2.
        ' In the same way the two stakeholder grids skip columns 1 and 2.
        LoadRowsFromXml(doc, "PaymentDetails", spr7_Sheet1, {"PaymentAmount", "Remarks"}, {1, 2})
        LoadRowsFromXml(doc, "ExpenditureForStakeHolder", spr8i_Sheet1, {"PersonName", "Amount", "Remarks"}, {0, 3, 4})
        LoadRowsFromXml(doc, "ExpendAsAssetForStakeHolder", spr8ii_Sheet1, {"PersonName", "Allowance", "Remarks"}, {0, 3, 4})
        LoadRowsFromXml(doc, "Unreasonable40A_2_a", spr9a_Sheet1, {"Particulars", "PaymentDate", "Amount"}, {0, 1, 2})
        LoadRowsFromXml(doc, "Unreasonable40A_3", spr9b_Sheet1, {"Particulars", "PaymentDate", "Amount"}, {0, 1, 2})
        LoadRowsFromXml(doc, "HundiDetail", spr10_Sheet1, {"Particulars", "Amount"}, {0, 1})
        LoadRowsFromXml(doc, "ProformaCredits_Drawback_Refund", spr11a_Sheet1, {"CreditedToAcc", "Amount", "Remarks"}, {1, 2, 3})
        LoadRowsFromXml(doc, "IncomeCreditedToPLAcc", spr11b_Sheet1, {"Particulars", "Amount", "Year"}, {1, 2, 3})
        LoadRowsFromXml(doc, "ContLiabilityDbtdToPLAcc", spr11c_Sheet1, {"Particulars", "Amount"}, {0, 1})
        LoadRowsFromXml(doc, "NonBankLoan", spr12_Sheet1, {"LenderName", "LenderAddress", "LenderPan", "BorrowedOnHundi", "SquaredUpDuringYear", "MaxOutstandingAmount", "InterestRate", "SecurityDetails", "Guarantor"}, {0, 1, 2, 3, 4, 5, 6, 7, 8})
        LoadRowsFromXml(doc, "BankLoan", spr13_Sheet1, {"InstName", "MaxOutstandingAmount", "SecurityDetails", "Guarantor"}, {0, 1, 2, 3})
        LoadRowsFromXml(doc, "DeductableNotDeducted", spr14i_Sheet1, {"PartyName", "Pan", "TaxDeductionSection", "Amount"}, {0, 1, 2, 3})
        LoadRowsFromXml(doc, "ShortfallOnAccount", spr14ii_Sheet1, {"PartyName", "Pan", "TaxDeductionSection", "AmountShort"}, {0, 1, 2, 3})
        LoadRowsFromXml(doc, "LateDeduction", spr14iii_Sheet1, {"PartyName", "Pan", "TaxDeductionSection", "DeductionDueDate", "DeductionActualDate", "Amount"}, {0, 1, 2, 3, 4, 5})
        LoadRowsFromXml(doc, "DeductedNotCredited", spr14iv_Sheet1, {"PartyName", "Pan", "TaxDeductionSection", "DeductionDate", "AmountDeducted", "Reason"}, {0, 1, 2, 3, 4, 5})
        LoadRowsFromXml(doc, "PrevYear_Tax_Duty", spr15_Sheet1, {"Description_Tax_Duty", "PaymentDate", "AmountPaid"}, {0, 1, 2})
    End Sub

    Private Shared Function XmlValue(ByVal doc As XmlDocument, ByVal strPath As String) As String
        ' The leading // finds the path at any depth, and SelectSingleNode returns the first match
        ' in document order. A name that repeats, such as BalanceSheetYearEnding under Point1 and
        ' Point2, must therefore be qualified by its parent, as these calls do.
        Dim node As XmlNode = doc.SelectSingleNode("//" & strPath)
        ' The result is Nothing for an absent element and an empty string for an empty one.
        ' Callers can then skip an absent value but still write a blank one.
        If node Is Nothing Then Return Nothing
        Return node.InnerText
    End Function

    Private Shared Sub SetTextFromXml(ByVal doc As XmlDocument, ByVal strPath As String, ByVal ctl As Control, ByVal blnDate As Boolean)
        Dim strValue As String = XmlValue(doc, strPath)
        If strValue Is Nothing Then Exit Sub
        ' Only date boxes are reformatted, and only when IsDate accepts the text under the current
        ' culture. A year-first value is then rewritten day first with the dd/MM/yyyy pattern, and
        ' text that IsDate rejects is written as it stands.
        If blnDate And IsDate(strValue) Then strValue = Format(CDate(strValue), "dd/MM/yyyy")
        ctl.Text = strValue
    End Sub

    Private Shared Sub SetIndexFromXml(ByVal doc As XmlDocument, ByVal strPath As String, ByVal cbo As ComboBox)
        Dim strValue As String = XmlValue(doc, strPath)
        ' Missing or non-numeric text leaves the list as it was. A number at or past the item
        ' count is ignored as well, so index 2 in a two-item list changes nothing.
        If strValue Is Nothing OrElse Not IsNumeric(strValue) Then Exit Sub
        If CInt(strValue) < cbo.Items.Count Then cbo.SelectedIndex = CInt(strValue)
    End Sub

    ''' <summary>Each element named strRow fills the next row of the sheet; its children go to the columns given.</summary>
    Private Shared Sub LoadRowsFromXml(ByVal doc As XmlDocument, ByVal strRow As String, ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal strNames() As String, ByVal intCols() As Integer)
        Dim intRow As Integer = 0
        ' GetElementsByTagName matches the name at any depth, in document order, so the first
        ' element fills row 0, the next row 1, and so on.
        For Each rowNode As XmlNode In doc.GetElementsByTagName(strRow)
            ' The sheet grows one row at a time when needed but never shrinks, and rows past the
            ' last element keep their old contents. For example, three PaymentDetails elements
            ' read into a one-row spr7 raise RowCount to 3.
            If intRow >= sheet.RowCount Then sheet.RowCount = intRow + 1
            For i As Integer = 0 To strNames.Length - 1
                ' Each child name is looked up directly under the row element; a child that is not
                ' there leaves its cell as it was.
                Dim child As XmlNode = rowNode.SelectSingleNode(strNames(i))
                If child IsNot Nothing Then sheet.Cells(intRow, intCols(i)).Text = child.InnerText
            Next
            intRow += 1
        Next
    End Sub

End Class

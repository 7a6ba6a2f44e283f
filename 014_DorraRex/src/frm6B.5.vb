' Fills the spread sheets and text boxes of frm6B from a parsed XML document. Each Load routine
' walks the child elements of one XmlNode and matches each element name. It writes the element's
' inner text into a fixed column of the row it is given, sometimes reformatted as a date or turned
' from a code into a readable label. LoadHundi, LoadNonDeductible40A and LoadQuantitativeDetails
' keep one counter for each kind of repeated child and pass it on as the row number, so the nth
' element of a kind lands in row n-1 of its sheet. Every routine stores the current element name
' in the shared field strElements before matching it.
Imports System.Xml

Partial Public Class frm6B
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes one late-deduction record into row a of spr14iii, using columns 0 to 5; the caller
    ''' picks the row. The order of the child elements does not matter, and a child that is absent
    ''' leaves its cell as it was.
    ''' </summary>
    Public Sub LoadLateDeduction(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            ' strElements is a form-level field shared by every loader, so a nested call
            ' overwrites it; each loop assigns it again before its Select Case, which keeps the
            ' outer loops correct.
            strElements = ChildNode.Name
            ' Names must match exactly; any other child element is skipped without error.
            Select Case strElements
                Case "PartyName"
                    spr14iii_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "Pan"
                    spr14iii_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
                Case "TaxDeductionSection"
                    spr14iii_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
                Case "DeductionDueDate"
                    ' CDate parses the text with the current culture and throws
                    ' InvalidCastException if it cannot, which stops the load partway through the
                    ' row. An ISO value such as 2015-03-07 comes out as 07/03/2015, and the slash
                    ' in the format is the culture's date separator.
                    spr14iii_Sheet1.Cells(a, 3).Text = Format(CDate(ChildNode.InnerText), "dd/MM/yyyy")
                Case "DeductionActualDate"
                    spr14iii_Sheet1.Cells(a, 4).Text = Format(CDate(ChildNode.InnerText), "dd/MM/yyyy")
                Case "Amount"
                    ' The amount is copied as text with no numeric check or formatting.
                    spr14iii_Sheet1.Cells(a, 5).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Writes one deducted-but-not-credited record into row a of spr14iv; there is a single date
    ''' column, and the reason goes in the last column.
    ''' </summary>
    Public Sub LoadDeductedNotCredited(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "PartyName"
                    spr14iv_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "Pan"
                    spr14iv_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
                Case "TaxDeductionSection"
                    spr14iv_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
                Case "DeductionDate"
                    ' Same parsing rule as the due dates above: text that cannot be read as a date
                    ' throws and stops the loop.
                    spr14iv_Sheet1.Cells(a, 3).Text = Format(CDate(ChildNode.InnerText), "dd/MM/yyyy")
                Case "AmountDeducted"
                    spr14iv_Sheet1.Cells(a, 4).Text = ChildNode.InnerText
                Case "Reason"
                    spr14iv_Sheet1.Cells(a, 5).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies one bank loan into row a of spr13 across four columns, with no conversion of any
    ''' value.
    ''' </summary>
    Public Sub LoadBankLoan(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "InstName"
                    spr13_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "MaxOutstandingAmount"
                    spr13_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
                Case "SecurityDetails"
                    spr13_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
                Case "Guarantor"
                    spr13_Sheet1.Cells(a, 3).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies one non-bank loan into row a of spr12 across nine columns; the two flag elements are
    ''' turned into Yes or No.
    ''' </summary>
    Public Sub LoadNonBankLoan(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "LenderName"
                    spr12_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "LenderAddress"
                    spr12_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
                Case "LenderPan"
                    spr12_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
                Case "BorrowedOnHundi"
                    ' Only the text Y shows Yes; N, an empty element or any other value shows No,
                    ' so the cell is always written when the element is present.
                    If ChildNode.InnerText = "Y" Then
                        spr12_Sheet1.Cells(a, 3).Text = "Yes"
                    Else
                        spr12_Sheet1.Cells(a, 3).Text = "No"
                    End If
                Case "SquaredUpDuringYear"
                    If ChildNode.InnerText = "Y" Then
                        spr12_Sheet1.Cells(a, 4).Text = "Yes"
                    Else
                        spr12_Sheet1.Cells(a, 4).Text = "No"
                    End If
                Case "MaxOutstandingAmount"
                    spr12_Sheet1.Cells(a, 5).Text = ChildNode.InnerText
                Case "InterestRate"
                    spr12_Sheet1.Cells(a, 6).Text = ChildNode.InnerText
                Case "SecurityDetails"
                    spr12_Sheet1.Cells(a, 7).Text = ChildNode.InnerText
                Case "Guarantor"
                    spr12_Sheet1.Cells(a, 8).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies one contingent-liability line into row a of spr11c, with particulars in column 0 and
    ''' amount in column 1.
    ''' </summary>
    Public Sub LoadContLiabilityDbtdToPLAcc(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "Particulars"
                    spr11c_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "Amount"
                    spr11c_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Copies one item into row a of spr11b, turning the Type code into a label in column 0.
    ''' </summary>
    Public Sub LoadIncomeCreditedToPLAcc(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "Type"
                    ' These are two separate If tests with no Else, so a code other than INCM or
                    ' EXPNDTR leaves column 0 unchanged and the cell can keep text from an earlier
                    ' load.
                    If ChildNode.InnerText = "INCM" Then
                        spr11b_Sheet1.Cells(a, 0).Text = "Income"
                    End If
                    If ChildNode.InnerText = "EXPNDTR" Then
                        spr11b_Sheet1.Cells(a, 0).Text = "Expenditure"
                    End If
                Case "Particulars"
                    spr11b_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
                Case "Amount"
                    spr11b_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
                Case "Year"
                    spr11b_Sheet1.Cells(a, 3).Text = ChildNode.InnerText
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Copies one proforma credit, drawback or refund line into row a of spr11a.
    ''' </summary>
    Public Sub LoadProformaCredits_Drawback_Refund(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)

        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "DrawbackParticulars"
                    ' Six codes map to fixed labels in column 0, and an unknown code writes
                    ' nothing. Every If is tested even after a match, but at most one can succeed
                    ' because the codes differ.
                    If ChildNode.InnerText = "PRFRM_CRDT" Then
                        spr11a_Sheet1.Cells(a, 0).Text = "proforma credits"
                    End If
                    If ChildNode.InnerText = "DRWBK" Then
                        spr11a_Sheet1.Cells(a, 0).Text = "drawbacks"

                    End If
                    If ChildNode.InnerText = "REFND_CSTM" Then
                        spr11a_Sheet1.Cells(a, 0).Text = "refund of duties of custom"

                    End If
                    If ChildNode.InnerText = "REFND_EXCS" Then
                        spr11a_Sheet1.Cells(a, 0).Text = "refund of duties of excise"

                    End If
                    If ChildNode.InnerText = "REFND_SALE" Then
                        spr11a_Sheet1.Cells(a, 0).Text = "refund of sales tax"
                    End If
                    If ChildNode.InnerText = "OTHERS" Then
                        spr11a_Sheet1.Cells(a, 0).Text = "others"
                    End If
                Case "CreditedToAcc"
                    If ChildNode.InnerText = "Y" Then
                        spr11a_Sheet1.Cells(a, 1).Text = "Yes"
                    Else
                        spr11a_Sheet1.Cells(a, 1).Text = "No"
                    End If
                Case "Amount"
                    spr11a_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
                Case "Remarks"
                    spr11a_Sheet1.Cells(a, 3).Text = ChildNode.InnerText

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads the hundi section: the borrowed flag drives cbo10, and each HundiDetail element goes
    ''' to the next row of spr10.
    ''' </summary>
    Public Sub LoadHundi(ByRef document As XmlDocument, ByRef root As XmlNode)
        ' Only HundiDetail elements are counted, so the flag does not use up a row; with
        ' BorrowedOnHundi followed by two HundiDetail elements, the details go to rows 0 and 1.
        Dim issueCount As Integer = 0
        For i As Integer = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(i).Name
            Select Case strElements
                Case "BorrowedOnHundi"
                    If root.ChildNodes(i).InnerText = "Y" Then
                        ' Index 1 means Y and index 2 anything else; index 0 is never chosen here.
                        ' cbo10 must hold at least three items, or setting SelectedIndex throws
                        ' ArgumentOutOfRangeException.
                        cbo10.SelectedIndex = 1
                    Else
                        cbo10.SelectedIndex = 2
                    End If
                Case "HundiDetail"
                    ' The inner call overwrites strElements, but this Select has already been
                    ' decided, and the next pass reads the name again.
                    LoadHundiDetail(document, root.ChildNodes(i), issueCount)
                    issueCount += 1
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies one hundi detail into row a of spr10, with particulars in column 0 and amount in
    ''' column 1.
    ''' </summary>
    Public Sub LoadHundiDetail(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "Particulars"
                    spr10_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "Amount"
                    spr10_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies one stakeholder expenditure into row a of spr8i, turning the relation and
    ''' expenditure-type codes into labels.
    ''' </summary>
    Public Sub LoadExpenditureForStakeHolder(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "PersonName"
                    spr8i_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "Relation"
                    ' Each relation code has its own If, so an unrecognised code leaves column 1
                    ' untouched.
                    If ChildNode.InnerText = "DIRECTR" Then
                        spr8i_Sheet1.Cells(a, 1).Text = "Director"
                    End If
                    If ChildNode.InnerText = "INTPERSN" Then
                        spr8i_Sheet1.Cells(a, 1).Text = "Person who has a substantial intrest in the company"
                    End If
                    If ChildNode.InnerText = "RELATIVE" Then
                        spr8i_Sheet1.Cells(a, 1).Text = "Relative of the director or of person who has a substancial intrest in the company"
                    End If
                Case "ExpenditureType"
                    ' The same pattern applies to the expenditure type: RENUMRTN, BENEFIT and
                    ' AMNETY fill column 2, and anything else writes nothing.
                    If ChildNode.InnerText = "RENUMRTN" Then
                        spr8i_Sheet1.Cells(a, 2).Text = "Remunaration"
                    End If
                    If ChildNode.InnerText = "BENEFIT" Then
                        spr8i_Sheet1.Cells(a, 2).Text = "Benefit"
                    End If
                    If ChildNode.InnerText = "AMNETY" Then
                        spr8i_Sheet1.Cells(a, 2).Text = "Amenity"
                    End If
                Case "Amount"
                    spr8i_Sheet1.Cells(a, 3).Text = ChildNode.InnerText
                Case "Remarks"
                    spr8i_Sheet1.Cells(a, 4).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies one stakeholder asset or allowance entry into row a of spr8ii; the Relation labels
    ''' match those in LoadExpenditureForStakeHolder.
    ''' </summary>
    Public Sub LoadExpendAsAssetForStakeHolder(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)
        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "PersonName"
                    spr8ii_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "Relation"
                    If ChildNode.InnerText = "DIRECTR" Then
                        spr8ii_Sheet1.Cells(a, 1).Text = "Director"
                    End If
                    If ChildNode.InnerText = "INTPERSN" Then
                        spr8ii_Sheet1.Cells(a, 1).Text = "Person who has a substantial intrest in the company"
                    End If
                    If ChildNode.InnerText = "RELATIVE" Then
                        spr8ii_Sheet1.Cells(a, 1).Text = "Relative of the director or of person who has a substancial intrest in the company"
                    End If
                Case "IsEmployee"
                    ' Only Y shows Yes; any other value, including an empty element, shows No.
                    If ChildNode.InnerText = "Y" Then
                        spr8ii_Sheet1.Cells(a, 2).Text = "Yes"
                    Else
                        spr8ii_Sheet1.Cells(a, 2).Text = "No"
                    End If
                Case "Allowance"
                    spr8ii_Sheet1.Cells(a, 3).Text = ChildNode.InnerText
                Case "Remarks"
                    spr8ii_Sheet1.Cells(a, 4).Text = ChildNode.InnerText
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Sends each Unreasonable40A_2_a child to spr9a and each Unreasonable40A_3 child to spr9b,
    ''' each kind with its own row counter.
    ''' </summary>
    Public Sub LoadNonDeductible40A(ByRef document As XmlDocument, ByRef root As XmlNode)
        ' Separate counters keep the two sheets apart: children in the order 2_a, 3, 2_a fill
        ' spr9a rows 0 and 1 and spr9b row 0.
        Dim type As Integer = 0
        Dim type2 As Integer = 0
        For i As Integer = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(i).Name
            Select Case strElements
                Case "Unreasonable40A_2_a"
                    LoadUnreasonable40A_2_a(document, root.ChildNodes(i), type)
                    type += 1
                Case "Unreasonable40A_3"
                    LoadUnreasonable40A_3(document, root.ChildNodes(i), type2)
                    type2 += 1
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Writes one entry into row a of spr9a; the date column follows the same CDate rule as the
    ''' other loaders.
    ''' </summary>
    Public Sub LoadUnreasonable40A_2_a(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)


        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "Particulars"
                    spr9a_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "PaymentDate"
                    spr9a_Sheet1.Cells(a, 1).Text = Format(CDate(ChildNode.InnerText), "dd/MM/yyyy")
                Case "Amount"
                    spr9a_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
            End Select
        Next


    End Sub
    ''' <summary>
    ''' Same layout as LoadUnreasonable40A_2_a but writes to spr9b, so the two routines must be kept
    ''' in step if the columns change.
    ''' </summary>
    Public Sub LoadUnreasonable40A_3(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)


        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "Particulars"
                    spr9b_Sheet1.Cells(a, 0).Text = ChildNode.InnerText
                Case "PaymentDate"
                    spr9b_Sheet1.Cells(a, 1).Text = Format(CDate(ChildNode.InnerText), "dd/MM/yyyy")
                Case "Amount"
                    spr9b_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
            End Select
        Next


    End Sub
    ''' <summary>
    ''' Copies one payment into row a of spr7, turning the payment-type code into a label in column
    ''' 0.
    ''' </summary>
    Public Sub LoadPaymentDetails(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)


        For Each ChildNode As XmlNode In root.ChildNodes
            strElements = ChildNode.Name
            Select Case strElements
                Case "PaymentType"
                    ' Five codes are recognised, each with its own If; an unknown code leaves
                    ' column 0 as it was.
                    If ChildNode.InnerText = "INTRST" Then
                        spr7_Sheet1.Cells(a, 0).Text = "Interest"
                    End If
                    If ChildNode.InnerText = "SALARY" Then
                        spr7_Sheet1.Cells(a, 0).Text = "Salary"
                    End If
                    If ChildNode.InnerText = "BONUS" Then
                        spr7_Sheet1.Cells(a, 0).Text = "Bonus"
                    End If
                    If ChildNode.InnerText = "COMMSSN" Then
                        spr7_Sheet1.Cells(a, 0).Text = "Commission"
                    End If
                    If ChildNode.InnerText = "RENUMRTN" Then
                        spr7_Sheet1.Cells(a, 0).Text = "Remunartion"
                    End If
                Case "PaymentAmount"
                    spr7_Sheet1.Cells(a, 1).Text = ChildNode.InnerText
                Case "Remarks"
                    spr7_Sheet1.Cells(a, 2).Text = ChildNode.InnerText
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Fills single text boxes rather than sheet rows, so there is no counter; if an element
    ''' appears twice, the last one wins.
    ''' </summary>
    Public Sub LoadExpenditure(ByRef document As XmlDocument, ByRef root As XmlNode)

        For i As Integer = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(i).Name
            Select Case strElements
                Case "Advertisement"
                    ' Element order does not matter, and text boxes whose element is missing keep
                    ' their earlier contents.
                    txt6ai.Text = root.ChildNodes(i).InnerText
                Case "GuestHouse"
                    txt6aii.Text = root.ChildNodes(i).InnerText
                Case "Travelling"
                    txt6aiii.Text = root.ChildNodes(i).InnerText
                Case "Entertainment"
                    txt6aiv.Text = root.ChildNodes(i).InnerText
                Case "ExpenditureDetails"
                    ' InnerText joins the text of all descendant nodes, so nested markup under
                    ' ExpenditureDetails is flattened into one string.
                    txt6b.Text = root.ChildNodes(i).InnerText

            End Select
        Next
    End Sub
    ''' <summary>
    ''' Routes raw materials, finished products and by-products to their own loaders, each kind with
    ''' its own row counter starting at 0.
    ''' </summary>
    Public Sub LoadQuantitativeDetails(ByRef document As XmlDocument, ByRef root As XmlNode)
        Dim RawMaterialcount As Integer = 0
        Dim FinisedProductcount As Integer = 0
        Dim ByProductcount As Integer = 0
        For i As Integer = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(i).Name


            Select Case strElements
                Case "RawMaterial"
                    ' Each counter goes up only after its call, so the first element of each kind
                    ' gets row 0; elements of other kinds placed between them do not shift its
                    ' numbering.
                    LoadRawMaterial(document, root.ChildNodes(i), RawMaterialcount)
                    RawMaterialcount += 1
                Case "FinishedProduct"
                    LoadFinishedProduct(document, root.ChildNodes(i), FinisedProductcount)
                    FinisedProductcount += 1
                Case "ByProduct"
                    LoadByProduct(document, root.ChildNodes(i), ByProductcount)
                    ByProductcount += 1

            End Select
        Next

    End Sub
End Class

' Part of a Windows form that copies values from a loaded XML document into its text boxes, combo
' boxes and grids, and that handles toolbar tooltips and events on the spreadsheet grids. Each
' import routine finds the first element that matches the prefix and root name, walks its
' children, and matches each child on its name with the prefix text removed; elements with names
' it does not know are skipped. The grid handlers add rows when the user moves past the end of a
' grid. They also split combo text of the form "left - right" across two columns and keep the
' relief totals in step with the relief grid.
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the first element matching "//" &amp; strVar &amp; RootNodeName through nsmgr and
    ''' returns quietly if there is none, so a document without this section leaves the form
    ''' unchanged. Names are compared after Replace removes every occurrence of strVar, not only a
    ''' leading one. Controls are overwritten in document order, so if an element name repeats, the
    ''' last one wins.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim tnode1 As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If tnode1 Is Nothing Then Exit Sub
        If tnode1.HasChildNodes = True Then
            For Each tnode As Xml.XmlNode In tnode1.ChildNodes
                If Not tnode Is Nothing Then
                    ' Each top-level child is handled by its own branch; any element whose name is
                    ' not listed here is ignored together with its whole subtree.
                    Select Case tnode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            ' Most leaves are copied as raw InnerText with no numeric check, so a
                            ' control shows exactly what the XML holds, including an empty string
                            ' for an empty element.
                            If tnode.HasChildNodes = True Then
                                For Each node As Xml.XmlNode In tnode.ChildNodes
                                    If Not node Is Nothing Then
                                        Dim strAvoid As String = node.Name.Replace(strVar, "")
                                        Select Case strAvoid
                                            Case "TaxOnDeemedTotIncSec115JB"
                                                txtdeemedIncome.Text = node.InnerText
                                            Case "TaxPayableOnDeemedTI"
                                                ' The nested children are matched by name, so their
                                                ' order inside TaxPayableOnDeemedTI does not matter
                                                ' and a missing child just leaves its text box as it
                                                ' was.
                                                If node.HasChildNodes = True Then
                                                    For ctr0 As Integer = 0 To node.ChildNodes.Count - 1
                                                        Dim strAvoid1 As String = node.ChildNodes(ctr0).Name.Replace(strVar, "")
                                                        Select Case strAvoid1
                                                            Case "Surcharge"
                                                                txtDeemedSurcharge.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "EducationCess"
                                                                txtdeemedEducation.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TotalTaxSec115JB"
                                                                txtdeemedTax.Text = node.ChildNodes(ctr0).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Matched by name in the same way, so this block
                                            ' tolerates reordered or missing children.
                                            Case "TaxPayableOnTI"
                                                If node.HasChildNodes = True Then
                                                    For ctr0 As Integer = 0 To node.ChildNodes.Count - 1
                                                        Dim strAvoid1 As String = node.ChildNodes(ctr0).Name.Replace(strVar, "")
                                                        Select Case strAvoid1
                                                            Case "TaxAtNormalRates"
                                                                txtNormalRateTax.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TaxAtSpecialRates"
                                                                txtSplRateTax.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "DonationUs115BC"
                                                                txtTaxOnAnonymousDonations.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TaxAtMarginalRate"
                                                                txtTaxOnMaxMarginalRate.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "RebateOnAgricultureInc"
                                                                txtRebate.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TaxPayableOnTotInc"
                                                                txtTaxPayableOnTotalIncome.Text = node.ChildNodes(ctr0).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "Surcharge25ofSI"
                                                txtSurcharge25.Text = node.InnerText
                                            Case "SurchargeOnTaxPayable"
                                                txtSurcharge.Text = node.InnerText
                                            Case "TotalSurcharge"
                                                txtTotSurcharge.Text = node.InnerText
                                            Case "EducationCess"
                                                txtEduCess.Text = node.InnerText
                                            Case "GrossTaxLiability"
                                                txtGrossTaxLiability.Text = node.InnerText
                                            Case "GrossTaxPayable"
                                                txtGrossTaxPayable.Text = node.InnerText
                                            Case "CredUs115JAATaxPaid"
                                                txtTaxPaid115JD.Text = node.InnerText
                                            Case "TaxPayableAfterCredUs115JAA"
                                                txtTaxPayable115JAA.Text = node.InnerText
                                            ' Unlike the named branches above, this reads children
                                            ' by position: the first three children go to the two
                                            ' relief boxes and the total. They must appear in that
                                            ' order, and an element with fewer than three children
                                            ' fails, because the missing item is Nothing and its
                                            ' InnerText cannot be read.
                                            Case "TaxRelief"
                                                txtRelief90.Text = node.ChildNodes(0).InnerText
                                                txtRelief91.Text = node.ChildNodes(1).InnerText
                                                txtTotalRelief.Text = node.ChildNodes(2).InnerText
                                            Case "NetTaxLiability"
                                                txtNetTaxLiability.Text = node.InnerText
                                            ' Reads five children by position into the four
                                            ' interest boxes and the total, so the XML must list
                                            ' them in that exact order. With fewer than five
                                            ' children, the missing item is Nothing and reading it
                                            ' throws.
                                            Case "IntrstPay"
                                                txtInt234A.Text = node.ChildNodes(0).InnerText
                                                txtInt234B.Text = node.ChildNodes(1).InnerText
                                                txtInt234C.Text = node.ChildNodes(2).InnerText
                                                txtInt234F.Text = node.ChildNodes(3).InnerText
                                                txtTotalInterest.Text = node.ChildNodes(4).InnerText
                                            Case "AggregateTaxInterestLiability"
                                                txtAggregateLiability.Text = node.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Taxes paid are split into a named-children block, where order does not
                        ' matter, and a single balance value.
                        Case "TaxPaid"
                            If tnode.HasChildNodes = True Then
                                For Each node As Xml.XmlNode In tnode.ChildNodes
                                    If Not node Is Nothing Then
                                        Dim strAvoid As String = node.Name.Replace(strVar, "")
                                        Select Case strAvoid
                                            Case "TaxesPaid"
                                                If node.HasChildNodes = True Then
                                                    For ctr0 As Integer = 0 To node.ChildNodes.Count - 1
                                                        Dim strAvoid1 As String = node.ChildNodes(ctr0).Name.Replace(strVar, "")
                                                        Select Case strAvoid1
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TDS"
                                                                txtTDSPaid.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TCS"
                                                                txtTCSPaid.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = node.ChildNodes(ctr0).InnerText
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = node.ChildNodes(ctr0).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalTaxPayable"
                                                txtTaxPayable.Text = node.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "Refund"
                            If tnode.HasChildNodes = True Then
                                For Each node As Xml.XmlNode In tnode.ChildNodes
                                    If Not node Is Nothing Then
                                        Dim strAvoid As String = node.Name.Replace(strVar, "")
                                        Select Case strAvoid
                                            Case "RefundDue"
                                                txtRefund.Text = node.InnerText
                                            Case "BankAccountDtls"
                                                ' strvar1 and strvar2 are the next free row in the
                                                ' domestic and foreign bank grids. They start at
                                                ' zero for each BankAccountDtls element, so rows are
                                                ' written from the top of each grid and any rows
                                                ' already there are overwritten, not appended to.
                                                Dim tnode2 As Xml.XmlNode
                                                Dim strvar1 As Integer = 0
                                                Dim strvar2 As Integer = 0
                                                If node.HasChildNodes = True Then
                                                    For ctr0 As Int16 = 0 To node.ChildNodes.Count - 1
                                                        tnode2 = node.ChildNodes(ctr0)
                                                        Dim strAvoid1 As String = tnode2.Name.Replace(strVar, "")
                                                        Select Case strAvoid1
                                                            Case "BankDtlsFlag"
                                                                ' Only the first child of BankDtlsFlag is read;
                                                                ' exactly "N" shows "No" and any other text,
                                                                ' including lowercase "n", shows "Yes".
                                                                cboBankFlag.Text = If(tnode2.ChildNodes(0).InnerText = "N", "No", "Yes")
                                                            Case "PriBankDetails"
                                                                ' Reads IFSC, bank name and account number by
                                                                ' position, so PriBankDetails must have at least
                                                                ' three children in that order.
                                                                txtIFSC.Text = tnode2.ChildNodes(0).InnerText
                                                                txtBankName.Text = tnode2.ChildNodes(1).InnerText
                                                                txtBankAcNumber.Text = tnode2.ChildNodes(2).InnerText
                                                            ' Each AddtnlBankDetails element fills one grid row,
                                                            ' with its children matched by name into columns 0
                                                            ' to 2.
                                                            Case "AddtnlBankDetails"
                                                                Dim tNode3 As Xml.XmlNode
                                                                If tnode2.HasChildNodes = True Then
                                                                    For ctr1 As Int16 = 0 To tnode2.ChildNodes.Count - 1
                                                                        ' Keeps one spare empty row below the row being
                                                                        ' written. For example, with RowCount 1 and strvar1
                                                                        ' 0, the test 0 >= 0 raises RowCount to 2. Later
                                                                        ' children of the same element test 0 >= 1, which is
                                                                        ' false, so the grid grows only once per element.
                                                                        If strvar1 >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                                        tNode3 = tnode2.ChildNodes(ctr1)
                                                                        Dim strAvoid2 As String = tNode3.Name.Replace(strVar, "")
                                                                        Select Case strAvoid2
                                                                            Case "IFSCCode"
                                                                                sprSchBA_Sheet1.Cells(strvar1, 0).Text = tNode3.InnerText
                                                                            Case "BankName"
                                                                                sprSchBA_Sheet1.Cells(strvar1, 1).Text = tNode3.InnerText
                                                                            Case "BankAccountNo"
                                                                                sprSchBA_Sheet1.Cells(strvar1, 2).Text = tNode3.InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The row index advances only once the whole element
                                                                    ' has been read, so all of its children land in the
                                                                    ' same row.
                                                                    strvar1 += 1
                                                                End If
                                                            ' Each ForeignBankDetails element fills one row of
                                                            ' the foreign grid, using the same spare-row growth
                                                            ' rule as the domestic grid but with its own
                                                            ' counter.
                                                            Case "ForeignBankDetails"
                                                                If tnode2.HasChildNodes = True Then
                                                                    Dim tnode3 As Xml.XmlNode
                                                                    For ctr2 As Int16 = 0 To tnode2.ChildNodes.Count - 1
                                                                        If strvar2 >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1
                                                                        tnode3 = tnode2.ChildNodes(ctr2)
                                                                        Dim strAvoid2 As String = tnode3.Name.Replace(strVar, "")
                                                                        Select Case strAvoid2
                                                                            Case "SWIFTCode"
                                                                                sprBankForeign_Sheet1.Cells(strvar2, 0).Text = tnode3.InnerText
                                                                            Case "BankName"
                                                                                sprBankForeign_Sheet1.Cells(strvar2, 1).Text = tnode3.InnerText
                                                                            Case "CountryCode"
                                                                                ' Writes the text returned by
                                                                                ' TPITRMod1.GetCountryName for the code, followed by
                                                                                ' "-" and the trimmed code, so the cell holds both
                                                                                ' the name and the code.
                                                                                sprBankForeign_Sheet1.Cells(strvar2, 2).Text = TPITRMod1.GetCountryName(tnode3.InnerText) & "-" & Trim(tnode3.InnerText)
                                                                            Case "IBAN"
                                                                                sprBankForeign_Sheet1.Cells(strvar2, 3).Text = tnode3.InnerText
                                                                        End Select
                                                                    Next
                                                                    strvar2 += 1
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AssetOutsideIndiaFlg"
                            ' The match is case-sensitive: only "YES" or "NO" change the combo
                            ' box, and any other value leaves its previous text in place.
                            If tnode.InnerText = "YES" Then
                                cboYNOutsideIndia.Text = "Yes"
                            ElseIf tnode.InnerText = "NO" Then
                                cboYNOutsideIndia.Text = "No"
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same lookup as the Part B import: it returns quietly if the section is missing,
    ''' strips strVar from names, and matches only Declaration, Place and Date, ignoring other
    ''' children.
    ''' </summary>
    Private Sub ImportVerification(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim tnode1 As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If tnode1 Is Nothing Then Exit Sub
        If tnode1.HasChildNodes = True Then
            For Each tnode As Xml.XmlNode In tnode1.ChildNodes
                If Not tnode Is Nothing Then
                    Select Case tnode.Name.Replace(strVar, "")
                        Case "Declaration"
                            If tnode.HasChildNodes = True Then
                                ' Declaration children are matched by name, so their order does
                                ' not matter and an absent child leaves its text box as it was.
                                For ctr0 As Integer = 0 To tnode.ChildNodes.Count - 1
                                    Select Case tnode.ChildNodes(ctr0).Name.Replace(strVar, "")
                                        Case "AssesseeVerName"
                                            txtFullName.Text = tnode.ChildNodes(ctr0).InnerText
                                        Case "FatherName"
                                            txtFatherName.Text = tnode.ChildNodes(ctr0).InnerText
                                        Case "AssesseeVerPAN"
                                            txtVerfPAN.Text = tnode.ChildNodes(ctr0).InnerText
                                        Case "Capacity"
                                            txtDesignation.Text = tnode.ChildNodes(ctr0).InnerText
                                    End Select
                                Next
                            End If
                        Case "Place"
                            txtVerfPlace.Text = tnode.InnerText
                        Case "Date"
                            ' CDate parses the text using the current culture, and the result is
                            ' reformatted as dd/MM/yyyy for the masked box. Text that CDate cannot
                            ' parse throws, and the error is not caught here.
                            mskDate.Text = Format(CDate(tnode.InnerText), "dd/MM/yyyy")
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each of these handlers re-registers the tooltip text on the control when the pointer
    ''' arrives. SetToolTip replaces any earlier text, so calling it again does no harm.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    ''' <summary>
    ''' Unlike the others, this tooltip is registered on MouseHover, so it is set only after the
    ''' pointer has rested on the control, not when it first enters.
    ''' </summary>
    Private Sub PicNonEReturnAckno_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicSave, "Save [F3]")
    End Sub

    ''' <summary>
    ''' Passes the PAN text box, the strefilingPwd field and the masked date-of-birth text straight
    ''' to DITLogin, with no check of its own that they are filled in.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs)
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    ''' <summary>
    ''' When the user moves past the last cell, one row is inserted at index NonEmptyRowCount, just
    ''' below the last row that holds data. For example, if rows 0 to 2 hold data, the new row goes
    ''' in at index 3.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Splits a column 0 value of the form "left - right": the trimmed left part goes to column 1
    ''' and the right part replaces column 0. For example, "A - B" gives column 1 "A" and column 0
    ''' "B". Only the first two pieces are kept when there are more dashes. Once split, column 0 has
    ''' no dash left, so a second close-up does nothing.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp1(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Dim varCon1 As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            varCon1 = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(varCon1, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(varCon1, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This grid grows by adding a row at the end, whereas the foreign-income grid inserts one
    ''' below the last row that holds data.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then sprITR2SchdTR_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Totals are rebuilt from zero on every change instead of being adjusted, so edits and
    ''' deletions anywhere in the grid are always reflected. Rows past NonEmptyRowCount are not
    ''' read.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        For ctr As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            ' Column 3 adds up into the total tax, and column 4 adds up into the relief total. An
            ' empty cell has a Value of Nothing, which counts as zero in the addition.
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(ctr, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(ctr, 4).Value
            ' Column 4 is also sent to exactly one of two subtotals, depending on the column 5
            ' text. For example, rows with column 4 values 10 ("90") and 20 ("91") give 10 and 20,
            ' while the relief total is 30. Rows whose column 5 is any other text, including
            ' blank, count in the relief total but in neither subtotal.
            If sprITR2SchdTR_Sheet1.Cells(ctr, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(ctr, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(ctr, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(ctr, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(ctr, 4).Value)
            End If
        Next ctr
    End Sub

    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Dim varCon1 As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            varCon1 = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(varCon1, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(varCon1, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs on every key press and applies the same "left - right" split as the combo close-up, but
    ''' to the active row. It catches values that arrive without a close-up event, and it does
    ''' nothing once the dash has been removed.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs)
        Dim varCon1 As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            varCon1 = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(varCon1, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(varCon1, "-")(1))
        End If
    End Sub

End Class

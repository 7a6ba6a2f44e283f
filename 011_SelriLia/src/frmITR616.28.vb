' Copies values from one section of an XML document into this form's text boxes, combo boxes and
' two spreadsheet grids. The import finds the section's root element, walks its children, and
' strips the prefix in strVar from each element name so that it can match plain names. Most simple
' values are assigned directly. Some values are read by child position, and for those the form
' field strAY decides which layout applies. Additional and foreign bank accounts are each written
' one grid row per record, and the grid grows as rows fill.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the BankDtlsFlag value as "No" or "Yes"; ImportPartB_TTI sets its Text directly rather
    ''' than selecting an item.
    ''' </summary>
    Friend WithEvents cboBankFlag As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Sheet of the foreign bank grid. Each ForeignBankDetails element fills one row: code in
    ''' column 0, name in 1, country in 2, account number in 3.
    ''' </summary>
    Friend WithEvents sprBankForeign_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Fills the form from the section named by strVar &amp; RootNodeName and returns quietly if
    ''' that element is absent. XmlDoc and nsmgr are passed ByRef but only read, and nsmgr must
    ''' resolve any prefix that strVar adds to the XPath. No error handler is active, so if a
    ''' positional child read finds too few children, the exception goes to the caller and any
    ''' controls already filled keep their new values.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' On Error Resume Next
        Dim mNode As Xml.XmlNode
        Dim ndth As Xml.XmlNode
        Dim ndComp As Xml.XmlNode
        Dim ndPaid As Xml.XmlNode
        Dim ndRef As Xml.XmlNode
        Dim ndBank As Xml.XmlNode
        Dim idx As Integer
        Dim idx1 As Integer
        Dim idx2 As Integer
        Dim Idx3 As Integer
        Dim idxBank As Short
        ' The "//" axis searches the whole document, and SelectSingleNode keeps only the first
        ' matching element in document order.
        mNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If mNode Is Nothing Then Exit Sub
        If mNode.HasChildNodes Then
            For idx = 0 To mNode.ChildNodes.Count - 1
                ndth = mNode.ChildNodes(idx)
                If Not ndth Is Nothing Then
                    ' Removing strVar from the qualified name lets each Case list unprefixed
                    ' names. The Replace removes every occurrence, not only a leading prefix.
                    Select Case ndth.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If ndth.HasChildNodes Then
                                For idx1 = 0 To ndth.ChildNodes.Count - 1
                                    ndComp = ndth.ChildNodes(idx1)
                                    Select Case ndComp.Name.Replace(strVar, "")
                                        Case "TaxPayableOnDeemedTI"
                                            ' These four children are taken by position, not by
                                            ' name, so the element order in the document must
                                            ' match this assignment order.
                                            txtdeemedIncome.Text = ndComp.ChildNodes(0).InnerText
                                            txtDeemedSurcharge.Text = ndComp.ChildNodes(1).InnerText
                                            txtdeemedEducation.Text = ndComp.ChildNodes(2).InnerText
                                            txtdeemedTax.Text = ndComp.ChildNodes(3).InnerText
                                        Case "TaxPayableOnTI"

                                            txtNormalRateTax.Text = ndComp.ChildNodes(0).InnerText
                                            txtSplRateTax.Text = ndComp.ChildNodes(1).InnerText
                                            txtTaxPayableOnTotalIncome.Text = ndComp.ChildNodes(2).InnerText
                                            ' This is a string comparison, not a numeric one. For
                                            ' example, "2016-17" sorts below "2017-18" at its
                                            ' fourth character, so it takes the Else layout.
                                            ' "2018-19" sorts above "2017-18" and reads eight
                                            ' children, with three extra ones at positions 3 to 5.
                                            If strAY >= "2017-18" Then
                                                txtSur25.Text = ndComp.ChildNodes(3).InnerText
                                                txtSurcharge.Text = ndComp.ChildNodes(4).InnerText
                                                txtTotalSur.Text = ndComp.ChildNodes(5).InnerText
                                                txtEduCess.Text = ndComp.ChildNodes(6).InnerText
                                                txtGrossTaxLiability.Text = ndComp.ChildNodes(7).InnerText
                                            Else
                                                ' In the older layout, the children at positions 3
                                                ' to 5 map to three fields. Those fields sit at
                                                ' positions 4, 6 and 7 in the newer layout.
                                                txtSurcharge.Text = ndComp.ChildNodes(3).InnerText
                                                txtEduCess.Text = ndComp.ChildNodes(4).InnerText
                                                txtGrossTaxLiability.Text = ndComp.ChildNodes(5).InnerText
                                            End If
                                        Case "GrossTaxPayable"
                                            ' Single-value elements like this one take the full
                                            ' InnerText, which joins all descendant text if the
                                            ' element has children.
                                            txtGrossTaxPayable.Text = ndComp.InnerText
                                        Case "CredUs115JAATaxPaid"
                                            txtTaxPaid115JD.Text = ndComp.InnerText
                                        Case "TaxPayableAfterCredUs115JAA"
                                            txtTaxPayable115JD.Text = ndComp.InnerText
                                        Case "TaxRelief"
                                            ' Like the other grouped elements here, these children
                                            ' are read by position in fixed order.
                                            txtRelief90.Text = ndComp.ChildNodes(0).InnerText
                                            txtRelief91.Text = ndComp.ChildNodes(1).InnerText
                                            txtTotalRelief.Text = ndComp.ChildNodes(2).InnerText
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = ndComp.InnerText
                                        Case "IntrstPay"
                                            ' The three components come first, and their total is
                                            ' taken from the fourth child rather than computed
                                            ' here.
                                            txtInt234A.Text = ndComp.ChildNodes(0).InnerText
                                            txtInt234B.Text = ndComp.ChildNodes(1).InnerText
                                            txtInt234C.Text = ndComp.ChildNodes(2).InnerText
                                            txtTotalInterest.Text = ndComp.ChildNodes(3).InnerText
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = ndComp.InnerText

                                    End Select
                                Next
                            End If
                        Case "TaxPaid"
                            If ndth.HasChildNodes Then
                                For idx2 = 0 To ndth.ChildNodes.Count - 1
                                    ndPaid = ndth.ChildNodes(idx2)
                                    Select Case ndPaid.Name.Replace(strVar, "")
                                        ' The inner children of TaxesPaid are matched by name, so
                                        ' their order does not matter. Any child not listed is
                                        ' ignored.
                                        Case "TaxesPaid"

                                            If ndPaid.HasChildNodes Then


                                                For Idx3 = 0 To ndPaid.ChildNodes.Count - 1
                                                    If Not ndPaid.ChildNodes(Idx3) Is Nothing Then
                                                        Select Case ndPaid.ChildNodes(Idx3).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = ndPaid.ChildNodes(Idx3).InnerText
                                                            Case "TDS"
                                                                txtTDSPaid.Text = ndPaid.ChildNodes(Idx3).InnerText
                                                            Case "TCS"
                                                                txtTCSPaid.Text = ndPaid.ChildNodes(Idx3).InnerText
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = ndPaid.ChildNodes(Idx3).InnerText
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = ndPaid.ChildNodes(Idx3).InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' The field for this element is filled from the TaxPaid
                                        ' branch, not from ComputationOfTaxLiability.
                                        Case "BalTaxPayable"
                                            txtTaxPayable.Text = ndPaid.InnerText

                                    End Select
                                Next
                            End If
                        ' The Refund branch reuses idx2 as its loop variable. This is harmless
                        ' because the TaxPaid and Refund cases never run in the same iteration.
                        Case "Refund"
                            If ndth.HasChildNodes Then
                                For idx2 = 0 To ndth.ChildNodes.Count - 1
                                    ndRef = ndth.ChildNodes(idx2)
                                    ' Both row counters are declared inside the loop with an
                                    ' initializer, so they restart at 0 for every child of Refund.
                                    ' Within a single BankAccountDtls element, each
                                    ' AddtnlBankDetails or ForeignBankDetails record moves its
                                    ' counter down one grid row.
                                    Dim intval As Integer = 0
                                    Dim intForeign As Integer = 0
                                    Select Case ndRef.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = ndRef.InnerText
                                        Case "BankAccountDtls"
                                            If ndRef.HasChildNodes Then
                                                ' idxBank is a Short, so this loop relies on the
                                                ' account details having fewer than 32768 children.
                                                For idxBank = 0 To ndRef.ChildNodes.Count - 1
                                                    ndBank = ndRef.ChildNodes(idxBank)
                                                    Select Case ndBank.Name.Replace(strVar, "")
                                                        Case "BankDtlsFlag"
                                                            ' Only an exact "N" shows "No". Any other text,
                                                            ' including empty text, shows "Yes".
                                                            cboBankFlag.Text = If(ndBank.ChildNodes(0).InnerText = "N", "No", "Yes")
                                                        Case "PriBankDetails"
                                                            txtIFSC.Text = ndBank.ChildNodes(0).InnerText
                                                            txtBankName.Text = ndBank.ChildNodes(1).InnerText
                                                            txtBankAcNumber.Text = ndBank.ChildNodes(2).InnerText
                                                            ' Position 3 of PriBankDetails is read according to
                                                            ' strAY: for "2017-18" and later it goes to
                                                            ' txtCashDepo, otherwise to the account type.
                                                            If strAY >= "2017-18" Then
                                                                ' Val reads the leading numeric part of the text and
                                                                ' gives 0 for text that does not start with a
                                                                ' number. The Double result becomes a string when
                                                                ' assigned to Text.
                                                                txtCashDepo.Text = Val(ndBank.ChildNodes(3).InnerText)
                                                            Else
                                                                ' Any code other than "CUR", including an empty
                                                                ' value, is shown as "Savings".
                                                                If ndBank.ChildNodes(3).InnerText = "CUR" Then
                                                                    cboAccType.Text = "Current"
                                                                Else
                                                                    cboAccType.Text = "Savings"
                                                                End If
                                                            End If
                                                        Case "AddtnlBankDetails"
                                                            If ndBank.HasChildNodes Then
                                                                Dim idxAdd As Short
                                                                Dim ndth1 As XmlNode
                                                                Dim shtBk As SheetView
                                                                For idxAdd = 0 To ndBank.ChildNodes.Count - 1
                                                                    ' This check keeps one spare row below the row being
                                                                    ' written. For example, with RowCount 3 and intval
                                                                    ' 2, RowCount becomes 4, and the later children of
                                                                    ' the same record no longer meet the condition. As a
                                                                    ' result the grid grows at most once per record.
                                                                    If intval >= (sprSchBA_Sheet1.RowCount - 1) Then
                                                                        shtBk = sprSchBA_Sheet1
                                                                        shtBk.RowCount += 1
                                                                    End If

                                                                    ndth1 = ndBank.ChildNodes(idxAdd)
                                                                    ' Fields within a record are matched by name, so
                                                                    ' their order inside AddtnlBankDetails does not
                                                                    ' matter. Names not listed are skipped.
                                                                    Select Case ndth1.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(intval, 0).Text = ndth1.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(intval, 1).Text = ndth1.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(intval, 2).Text = ndth1.InnerText
                                                                        Case "BankAccountType"
                                                                            ' This uses the same "CUR" rule as the primary
                                                                            ' account: anything else shows "Savings".
                                                                            If ndth1.InnerText = "CUR" Then
                                                                                sprSchBA_Sheet1.Cells(intval, 3).Text = "Current"
                                                                            Else
                                                                                sprSchBA_Sheet1.Cells(intval, 3).Text = "Savings"
                                                                            End If
                                                                        Case "CashDeposited"
                                                                            sprSchBA_Sheet1.Cells(intval, 3).Text = Val(ndth1.InnerText)
                                                                    End Select
                                                                Next
                                                                ' The counter only advances when the record has
                                                                ' child nodes, so an empty AddtnlBankDetails uses no
                                                                ' grid row.
                                                                intval += 1
                                                            End If
                                                        Case "ForeignBankDetails"
                                                            If ndBank.HasChildNodes Then

                                                                Dim idxFor As Short
                                                                Dim ndth1 As XmlNode
                                                                Dim shtBk As SheetView
                                                                For idxFor = 0 To ndBank.ChildNodes.Count - 1
                                                                    ' This grows the grid the same way as the
                                                                    ' additional-account grid, keeping one row spare
                                                                    ' below the current foreign row.
                                                                    If intForeign >= (sprBankForeign_Sheet1.RowCount - 1) Then
                                                                        shtBk = sprBankForeign_Sheet1
                                                                        shtBk.RowCount += 1
                                                                    End If
                                                                    ndth1 = ndBank.ChildNodes(idxFor)
                                                                    Select Case ndth1.Name.Replace(strVar, "")
                                                                        Case "IBANSWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(intForeign, 0).Text = ndth1.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(intForeign, 1).Text = ndth1.InnerText
                                                                        Case "CountryCode"
                                                                            ' The cell shows the name returned by
                                                                            ' GetCountryName, a hyphen, and then the code with
                                                                            ' surrounding spaces removed. The untrimmed text is
                                                                            ' what gets passed to GetCountryName.
                                                                            sprBankForeign_Sheet1.Cells(intForeign, 2).Text = GetCountryName(ndth1.InnerText) & "-" & Trim(ndth1.InnerText)
                                                                        Case "BankAccountNo"
                                                                            sprBankForeign_Sheet1.Cells(intForeign, 3).Text = ndth1.InnerText
                                                                    End Select
                                                                Next
                                                                ' The foreign row counter is kept separate from
                                                                ' intval, so the two grids fill independently from
                                                                ' row 0.
                                                                intForeign += 1
                                                            End If

                                                        Case "BankAccounts"
                                                            ' BankAccounts is copied as text and is not checked
                                                            ' against the number of grid rows filled above.
                                                            txtNoofBankAcc.Text = ndBank.InnerText
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "AssetOutsideIndiaFlg"
                            ' Only the exact text "YES" selects "Yes"; every other value,
                            ' including a missing or empty one, selects "No".
                            If ndth.InnerText = "YES" Then
                                cboYNOutsideIndia.Text = "Yes"
                            Else
                                cboYNOutsideIndia.Text = "No"
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
